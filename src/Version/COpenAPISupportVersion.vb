' Pairs an implementation version with a protocol version for one supported OpenAPI entry, and is
' the element type held by COpenAPISupportVersionList. The constructor fills both fields with new
' empty objects. Copy and Equals rely on this, since they call through each property without a
' null check.
Imports System.Xml.Serialization

Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace Version
    ''' <summary>OpenAPI情報クラス</summary>
    <XmlType([Namespace] := "DataObjectV42.Device.Version")> _
    Public Class COpenAPISupportVersion
        'インプリバージョン情報
        Private myImplementVersion As CCommonImplementVersion
        'プロトコルバージョン情報
        Private myProtocolVersion As CCommonVersion

        ''' <summary>インプリバージョン</summary>
        Public Property ImplementVersion() As CCommonImplementVersion
            Get
                Return myImplementVersion
            End Get
            Set(ByVal value As CCommonImplementVersion)
                myImplementVersion = value
            End Set
        End Property

        ''' <summary>プロトコルバージョン</summary>
        Public Property ProtocolVersion() As CCommonVersion
            Get
                Return myProtocolVersion
            End Get
            Set(ByVal value As CCommonVersion)
                myProtocolVersion = value
            End Set
        End Property

        ''' <summary>コンストラクタ</summary>
        Public Sub New()
            'インプリバージョン情報
            myImplementVersion = New CCommonImplementVersion()
            'プロトコルバージョン情報
            myProtocolVersion = New CCommonVersion()
        End Sub

        ''' <summary>インスタンスを複製する</summary>
        Public Function Copy() As COpenAPISupportVersion
            Dim tmpCopy As New COpenAPISupportVersion
            With tmpCopy
                ' Both parts go through their own Copy, so list copies that call this method get
                ' each part's copy rather than the same references.
                .ImplementVersion = ImplementVersion.Copy()
                .ProtocolVersion = ProtocolVersion.Copy()
            End With
            Return tmpCopy
        End Function

        ''' <summary>パラメータがインスタンスの情報と等しいかどうかを返す</summary>
        Public Function Equals(ByVal objInfo As COpenAPISupportVersion) As Boolean
            ' This overload takes a COpenAPISupportVersion and is the one the list's Equals
            ' reaches. Collection lookups that go through Object.Equals do not use it. objInfo
            ' must not be Nothing.
            With objInfo
                If Not ImplementVersion.Equals(.ImplementVersion) Then Return False
                If Not ProtocolVersion.Equals(.ProtocolVersion) Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
