' Keeps an ordered list of CDnsServer entries, serialized as Ipv6ServerList, which CDns uses for
' its IPv6 DNS servers. The typed members forward to CollectionBase's inner List. Copy and Equals
' work item by item through CDnsServer's own Copy and Equals. The list places no cap on its size
' itself, while CDns declares DnsIpv6DNSServerList_MaxItems as 3.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="Ipv6ServerList")> _
    Public Class CDNSIpv6ServerList
        Inherits CollectionBase

#Region "IndexerMethod"

        ''' <summary>
        ''' indexデフォルトプロパティ
        ''' </summary>
        ''' <value>新規設定値</value>
        ''' <returns>指定インデックスのサーバー情報</returns>
        ''' <remarks>指定インデックスのサーバー情報を取得、設定</remarks>
        <XmlElement(ElementName:="Server")> _
        Default Public Property Item(ByVal index As Integer) As CDnsServer
            Get
                Return CType(List.Item(index), CDnsServer)
            End Get
            Set(ByVal Value As CDnsServer)
                List.Item(index) = Value
            End Set
        End Property

        ' Addメソッド
        Public Function Add(ByVal value As CDnsServer) As Integer
            Return List.Add(value)
        End Function

        ' IndexOfメソッド
        Public Function IndexOf(ByVal value As CDnsServer) As Integer
            Return List.IndexOf(value)
        End Function

        ' Insertメソッド
        Public Sub Insert(ByVal index As Integer, ByVal value As CDnsServer)
            List.Insert(index, value)
        End Sub

        ' Removeメソッド
        Public Sub Remove(ByVal value As CDnsServer)
            List.Remove(value)
        End Sub

        '存在チェック
        Public Function Contains(ByVal value As CDnsServer) As Boolean
            Return List.Contains(value)
        End Function

#End Region

#Region "copy"
        ''' <summary>
        ''' Each server is duplicated through CDnsServer.Copy, so the new list shares no entries
        ''' with this one.
        ''' </summary>
        Public Function Copy() As CDNSIpv6ServerList
            Dim dst As New CDNSIpv6ServerList
            For idx As Integer = 0 To Count - 1
                dst.Add(Me.Item(idx).Copy())
            Next
            Return dst
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        ''' Nothing or a count mismatch returns False at once. Otherwise entries must match pairwise
        ''' at the same index, so reordering the same servers makes the lists unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDNSIpv6ServerList) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Me.Count Then Return False

            For idx As Integer = 0 To Count - 1
                If objInfo.Item(idx).Equals(Me.Item(idx)) = False Then
                    Return False
                End If
            Next
            Return True

        End Function
#End Region

#Region "Constructor"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks>初期化</remarks>
        Public Sub New()

        End Sub

#End Region

    End Class
End Namespace
