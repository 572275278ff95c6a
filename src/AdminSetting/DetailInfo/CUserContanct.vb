' Holds four free-text contact settings, serialized under the XML type name UserContact. Copy
' produces an independent duplicate and Equals compares all four fields. No field is interpreted;
' each keeps whatever text is set, starting from an empty string.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo
    ''' <summary>
    ''' データオブジェクト用クラス（Contact機能情報）
    ''' </summary>
    <XmlType(TypeName:="UserContact")> _
    Public Class CUserContanct
        ''' <summary>
        ''' All four fields start empty rather than Nothing, so Equals can call String.Equals on a
        ''' fresh instance.
        ''' </summary>
        Dim myContact As String = ""
        Dim myName As String = ""
        Dim myLocation As String = ""
        Dim myInternalNumber As String = ""

        ''' <summary>連絡先情報</summary>
        Public Property Contact() As String
            Get
                Return myContact
            End Get
            Set(ByVal _value As String)
                myContact = _value
            End Set
        End Property

        ''' <summary>名前設定</summary>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal _value As String)
                myName = _value
            End Set
        End Property

        ''' <summary>設置場所設定</summary>
        Public Property Location() As String
            Get
                Return myLocation
            End Get
            Set(ByVal _value As String)
                myLocation = _value
            End Set
        End Property

        ''' <summary>内線番号設定</summary>
        Public Property InternalNumber() As String
            Get
                Return myInternalNumber
            End Get
            Set(ByVal _value As String)
                myInternalNumber = _value
            End Set
        End Property

#Region "パブリックメソッド"
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns>コピーオブジェクト</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Copy() As CUserContanct
            Dim objInfo As New CUserContanct
            With objInfo
                ' Strings cannot change, so copying their references gives the copy fully
                ' independent values.
                .Contact = Contact
                .Name = Name
                .Location = Location
                .InternalNumber = InternalNumber
            End With
            Return objInfo
        End Function

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' イコールチェック
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True:同じ   False:異なる</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CUserContanct) As Boolean
            ' objInfo must not be Nothing. A Nothing value on this side throws when its Equals is
            ' called, while one on the objInfo side compares unequal.
            With objInfo
                ' Comparison is ordinal and case-sensitive: a Location of "Floor 2" against "floor
                ' 2" returns False.
                If (Not Contact.Equals(.Contact)) Then Return False
                If (Not Name.Equals(.Name)) Then Return False
                If (Not Location.Equals(.Location)) Then Return False
                If (Not InternalNumber.Equals(.InternalNumber)) Then Return False
            End With
            ' True only when all four fields match exactly.
            Return True
        End Function
#End Region

    End Class
End Namespace
