' Holds the list of supported OpenAPI versions. The constructor starts with an empty list, and
' Copy and Equals hand the work to the list's own Copy and Equals.
Imports System.Xml.Serialization

Namespace Version
    ''' <summary>OpenAPIバージョン情報クラス</summary>
    <XmlType([Namespace] := "DataObjectV42.Device.Version")> _
    Public Class COpenAPIVersionInf
        'OpenAPIバージョン一覧
        Private mySupportVersion As COpenAPISupportVersionList

        ''' <summary>OpenAPIバージョン一覧</summary>
        Public Property SupportVersion() As COpenAPISupportVersionList
            Get
                Return mySupportVersion
            End Get
            Set(ByVal value As COpenAPISupportVersionList)
                mySupportVersion = value
            End Set
        End Property

        ''' <summary>コンストラクタ</summary>
        Public Sub New()
            'OpenAPIバージョン一覧
            mySupportVersion = New COpenAPISupportVersionList()
        End Sub

        ''' <summary>インスタンスを複製する</summary>
        Public Function Copy() As COpenAPIVersionInf
            Dim tmpCopy As New COpenAPIVersionInf
            With tmpCopy
                ' The copy gets a new list of copied entries, not the same list.
                .SupportVersion = SupportVersion.Copy()
            End With
            Return tmpCopy
        End Function

        ''' <summary>パラメータがインスタンスの情報と等しいかどうかを返す</summary>
        Public Function Equals(ByVal objInfo As COpenAPIVersionInf) As Boolean
            With objInfo
                ' objInfo itself must not be Nothing, but a Nothing list on it gives False through
                ' the list's own check.
                If Not SupportVersion.Equals(.SupportVersion) Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
