' Keeps the ordered CDnsServer entries that CDns holds as its IPv4 DNS server list, serialized as
' ServerList. Members forward to the CollectionBase inner List, casting to CDnsServer on read.
' Copy clones each entry and Equals compares entries by position through CDnsServer.Equals. Add
' and Insert accept any number of entries; CDns declares the maximum of 8 in
' DnsDNSServerList_MaxItems.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="ServerList")> _
    Public Class CDNSServerList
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
        ''' Deep copy: each entry's Copy is added in the same order, so indexes in the result match
        ''' this list.
        ''' </summary>
        Public Function Copy() As CDNSServerList
            Dim dst As New CDNSServerList
            For idx As Integer = 0 To Count - 1
                dst.Add(Me.Item(idx).Copy())
            Next
            Return dst
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        ''' Example: lists holding servers [s1, s2] and [s1, s2, s3] fail the count check before any
        ''' entry is compared, while [s1, s2] and [s2, s1] fail at index 0.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDNSServerList) As Boolean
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
