' A string-only collection built on CollectionBase, where each member passes through the inherited
' List. Copy rebuilds a new list in the same order, and Equals does an order-sensitive,
' element-by-element comparison.
Namespace Address.Parameter
    <System.Xml.Serialization.XmlType("BoxJobIDList")> _
    Public Class CBoxJobIDList
        Inherits CollectionBase
        ''' <summary>[構築] インスタンスを構築します</summary>
        Public Sub New()
        End Sub

        ''' <summary>[取得/設定] インデックスを指定して値をセットする。</summary>
        ''' <param name="index">対象インデックス</param>
        Default Public Property Item(ByVal index As Integer) As String
            Get
                ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException from the
                ' underlying list.
                Return CType(Me.List(index), String)
            End Get
            Set(ByVal Value As String)
                Me.List(index) = Value
            End Set
        End Property

        ''' <summary>[追加] 値を追加する。</summary>
        ''' <param name="value">追加する値</param>
        Public Function Add(ByVal value As String) As Integer
            ' Returns the index at which the value was appended; for example, adding to a list of
            ' 2 returns 2.
            Return Me.List.Add(value)
        End Function

        ''' <summary>[取得] 値を指定してインデックスを取得する。</summary>
        ''' <param name="value">取得対象の値</param>
        Public Function IndexOf(ByVal value As String) As Integer
            Return Me.List.IndexOf(value)
        End Function

        ''' <summary>[インサート]特定位置へインサート</summary>
        ''' <param name="index">場所</param>
        ''' <param name="value">値</param>
        Public Sub Insert(ByVal index As Integer, ByVal value As String)
            Me.List.Insert(index, value)
        End Sub

        ''' <summary>[削除] 値を指定してオブジェクト参照を削除する。</summary>
        ''' <param name="value">削除対象の値</param>
        Public Sub Remove(ByVal value As String)
            ' Only the first matching occurrence is removed. CollectionBase throws
            ' ArgumentException when the value is not present.
            Me.List.Remove(value)
        End Sub

        ''' <summary>[調査] 値を指定して存否を確認する。</summary>
        ''' <param name="value">確認対象の値</param>
        Public Function Contains(ByVal value As String) As Boolean
            Return Me.List.Contains(value)
        End Function

        ''' <summary>[複製] インスタンスのコピー生成</summary>
        Public Function Copy() As CBoxJobIDList
            Dim objInfo As New CBoxJobIDList
            Dim idx As Integer
            For idx = 0 To Count - 1
                ' Strings are immutable, so appending the same references yields an independent
                ' list.
                objInfo.Add(Me(idx))
            Next
            Return objInfo
        End Function
        ''' <summary>[比較] インスタンスが一致するか検証する</summary>
        Public Overloads Function Equals(ByVal objInfo As CBoxJobIDList) As Boolean
            ' Nothing and a list of different length are both rejected before any element is
            ' compared.
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False
            Dim idx As Integer
            For idx = 0 To Count - 1
                ' Order matters: ["A","B"] and ["B","A"] are unequal. A Nothing element in objInfo
                ' throws here.
                If Not objInfo(idx).Equals(Me(idx)) Then
                    Return False
                End If
            Next
            Return True
        End Function
    End Class
End Namespace
