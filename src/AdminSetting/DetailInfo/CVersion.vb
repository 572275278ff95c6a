' Pairs a version name with a version code, both plain text serialized under the XML type name
' Version. It offers a field-by-field Copy and Equals, which CVersionCollection calls on each
' element.
Namespace AdminSetting.DetailInfo
    ''' <summary>
    ''' データオブジェクト用クラス（Version機能情報）
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Version")> _
    Public Class CVersion
        ''' <summary>バージョン名称</summary>
        Private myName As String = ""
        ''' <summary>バージョンコード</summary>
        Private myCode As String = ""

#Region "パブリックプロパティ"
        ''' <summary>バージョン名称設定</summary>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal _value As String)
                myName = _value
            End Set
        End Property

        ''' <summary>バージョンコード設定</summary>
        Public Property Code() As String
            Get
                Return myCode
            End Get
            Set(ByVal _value As String)
                myCode = _value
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
        Public Function Copy() As CVersion
            Dim objInfo As New CVersion
            With objInfo
                ' Both values are strings, which cannot change, so the copy shares nothing
                ' changeable with the original.
                .Name = Name
                .Code = Code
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
        Public Function Equals(ByVal objInfo As CVersion) As Boolean
            ' objInfo must not be Nothing. Name is compared first, then Code, both ordinally and
            ' case-sensitively. This Equals takes a CVersion and does not override
            ' Object.Equals(Object), so the collection's IndexOf, Contains and Remove still match
            ' by reference.
            With objInfo
                If (Not Name.Equals(.Name)) Then Return False
                If (Not Code.Equals(.Code)) Then Return False
            End With
            Return True
        End Function
#End Region

    End Class
End Namespace
