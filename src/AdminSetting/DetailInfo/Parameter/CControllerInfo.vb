' Records one controller entry as three text values, Type, Name and Version, which the XML
' serializer writes under the given namespace. CControllerDetailCollection holds these entries and
' calls Copy and Equals on each element to copy or compare the whole list.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' データオブジェクト用クラス（Controller機能情報）
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.DetailInfo.Parameter")> _
    Public Class CControllerInfo

#Region "フィールド定義"
        ''' <summary>種別</summary>
        Dim myType As String = ""
        ''' <summary>名称</summary>
        Dim myName As String = ""
        ''' <summary>バージョン</summary>
        Dim myVersion As String = ""
#End Region

#Region "プロパティ定義"
        ''' <summary>種別設定</summary>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property

        ''' <summary>名称設定</summary>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal value As String)
                myName = value
            End Set
        End Property

        ''' <summary>バージョン設定</summary>
        Public Property Version() As String
            Get
                Return myVersion
            End Get
            Set(ByVal value As String)
                myVersion = value
            End Set
        End Property
#End Region

#Region "パブリックメソッド"
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns>コピーオブジェクト</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Copy() As CControllerInfo
            Dim objInfo As New CControllerInfo
            With objInfo
                ' Copies all three string references; strings cannot change, so the copy is
                ' independent of the original.
                .Type = Type
                .Name = Name
                .Version = Version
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
        Public Function Equals(ByVal objInfo As CControllerInfo) As Boolean
            ' objInfo must not be Nothing. Type, then Name, then Version are compared ordinally
            ' and case-sensitively, and the first mismatch returns False. This Equals does not
            ' override Object.Equals(Object), so the collection's IndexOf and Contains still match
            ' by reference.
            With objInfo
                If (Not Type.Equals(.Type)) Then Return False
                If (Not Name.Equals(.Name)) Then Return False
                If (Not Version.Equals(.Version)) Then Return False
            End With
            ' True only when all three values match exactly. A Version of "1.0" against "1.00"
            ' differs, because no numeric parsing takes place.
            Return True
        End Function
#End Region

    End Class
End Namespace
