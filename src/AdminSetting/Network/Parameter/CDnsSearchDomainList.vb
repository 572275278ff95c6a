' Keeps the ordered CDnsSearchDomain entries that CDns serializes as DnsSearchDomainList. The
' typed members cast to and from the CollectionBase inner List. Copy rebuilds the list from each
' entry's Copy, and Equals compares entries by position through CDnsSearchDomain.Equals. No size
' limit is applied here; CDns declares DnsSearchDomainList_MaxItems as 8.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="DnsSearchDomainList")> _
    Public Class CDnsSearchDomainList
        Inherits CollectionBase

        ''' <summary>
        ''' indexデフォルトプロパティ
        ''' </summary>
        ''' <value>新規設定値</value>
        ''' <returns>指定インデックスの検索ドメイン情報</returns>
        ''' <remarks>指定インデックスの検索ドメイン情報を取得、設定</remarks>
        Default Public Property Item(ByVal index As Integer) As CDnsSearchDomain
            Get
                Return CType(List.Item(index), CDnsSearchDomain)
            End Get
            Set(ByVal Value As CDnsSearchDomain)
                List.Item(index) = Value
            End Set
        End Property

        ' Addメソッド
        Public Function Add(ByVal value As CDnsSearchDomain) As Integer
            Return List.Add(value)
        End Function

        ' IndexOfメソッド
        Public Function IndexOf(ByVal value As CDnsSearchDomain) As Integer
            Return List.IndexOf(value)
        End Function

        ' Insertメソッド
        Public Sub Insert(ByVal index As Integer, ByVal value As CDnsSearchDomain)
            List.Insert(index, value)
        End Sub

        ' Removeメソッド
        Public Sub Remove(ByVal value As CDnsSearchDomain)
            List.Remove(value)
        End Sub

        '存在チェック
        Public Function Contains(ByVal value As CDnsSearchDomain) As Boolean
            Return List.Contains(value)
        End Function


        ''' <summary>
        ''' Adds a copy of each entry in order, so the result has the same count and sequence but no
        ''' shared entry objects.
        ''' </summary>
        Public Function Copy() As CDnsSearchDomainList
            Dim dst As New CDnsSearchDomainList
            For idx As Integer = 0 To Count - 1
                dst.Add(Me.Item(idx).Copy())
            Next
            Return dst
        End Function

        ''' <summary>
        ''' Nothing or a different count returns False. Otherwise each index is compared with
        ''' CDnsSearchDomain.Equals, so the same domains in a different order are unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDnsSearchDomainList) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Me.Count Then Return False

            For idx As Integer = 0 To Count - 1
                If objInfo.Item(idx).Equals(Me.Item(idx)) = False Then
                    Return False
                End If
            Next
            Return True

        End Function

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks>初期化</remarks>
        Public Sub New()

        End Sub
    End Class
End Namespace
