' Keeps an ordered list of strings on CollectionBase, placed in the given XML namespace, with
' typed wrappers around the underlying IList. Copy adds the same strings to a new collection.
' Equals compares the count and then each position with ordinal, case-sensitive string equality.
' Because String overrides Object.Equals, IndexOf, Contains and Remove match by text, not by
' reference.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' ReportPrintinfoリスト
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.DetailInfo.Parameter")> _
    Public Class CReportPrintCollection
        Inherits System.Collections.CollectionBase


        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' デフォルトコンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Sub New()
        End Sub

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' プロパティ(Item)
        ''' </summary>
        ''' <param name="index"></param>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Default Public Property Item(ByVal index As Integer) As String
            Get
                ' The stored items are strings, so CStr hands them back unchanged. An index
                ' outside 0 to Count - 1 raises ArgumentOutOfRangeException.
                Return CStr(List(index))
            End Get
            Set(ByVal value As String)
                ' Assigning Nothing is rejected by CollectionBase with ArgumentNullException.
                List(index) = value
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 追加メソッド
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Add(ByVal value As String) As Integer
            ' Appends the string and returns its zero-based position. Duplicates are allowed, and
            ' Nothing is rejected with ArgumentNullException.
            Return (List.Add(value))
        End Function
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' インデックス取得メソッド
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns>インデックス</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function IndexOf(ByVal value As String) As Integer
            ' With duplicates, returns the first matching position, and -1 when the text is
            ' absent. Matching is case-sensitive, so "Report" does not find "report".
            Return (List.IndexOf(value))
        End Function

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 挿入メソッド
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Sub Insert(ByVal index As Integer, ByVal value As String)
            ' index may equal Count to append at the end. Other out-of-range values throw
            ' ArgumentOutOfRangeException.
            List.Insert(index, value)
        End Sub


        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 削除メソッド
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Sub Remove(ByVal value As String)
            ' Removes only the first occurrence of a duplicated string. A string not in the list
            ' makes CollectionBase throw ArgumentException.
            List.Remove(value)
        End Sub


        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' インデックス有無判定メソッド
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns>True:あり　False:なし</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Contains(ByVal value As String) As Boolean
            ' Text match, so a different string instance with the same characters counts as
            ' contained.
            Return (List.Contains(value))
        End Function

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 複製処理
        ''' </summary>
        ''' <returns>複製したクラス</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Copy() As CReportPrintCollection
            ' An empty source yields an empty copy, because the loop below never runs.
            Dim myData As New CReportPrintCollection

            For Cnt As Integer = 0 To Me.Count - 1
                ' Strings are immutable, so adding the same references gives an independent
                ' collection with the same order and the same duplicates.
                myData.Add(Me.Item(Cnt))
            Next

            Return myData
        End Function

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' オブジェクト情報比較処理
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=一致 ／ False=不一致</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CReportPrintCollection) As Boolean
            ' A Nothing argument yields False rather than an exception.
            If objInfo Is Nothing Then
                Return False
            End If
            ' Lists of different lengths are unequal at once. For example, ["A"] against ["A",
            ' "A"] fails here.
            If objInfo.Count <> Count Then
                Return False
            End If
            For Cnt As Integer = 0 To Me.Count - 1
                ' Order matters, so ["A", "B"] and ["B", "A"] are unequal. Each comparison is
                ' ordinal and case-sensitive, so "a" does not match "A".
                If objInfo.Item(Cnt).Equals(Item(Cnt)) = False Then
                    Return False
                End If
            Next

            ' Reached when the counts match and every position holds identical text, including the
            ' case of two empty collections.
            Return True
        End Function
    End Class
End Namespace
