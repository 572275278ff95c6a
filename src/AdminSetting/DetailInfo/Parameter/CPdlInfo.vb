' Describes one PDL entry as three strings (type, version and controller text), and collects
' entries in a typed list built on CollectionBase. Both types are placed in the given XML
' namespace. The collection's Copy clones each entry through CPdlInfo.Copy, so the result shares
' no entries with the source. The collection's Equals compares the count and then each position
' with CPdlInfo.Equals. IndexOf, Contains and Remove instead go through the underlying IList and
' match entries by reference, not by field values.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Pdlinfoの情報
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.DetailInfo.Parameter")> _
    Public Class CPdlInfo
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' PDL種別
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myPdlType As String = ""
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' バージョン
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myVersion As String = ""
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' コントローラー情報
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myControllerInfo As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' PDL種別プロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Property PdlType() As String
            Get
                Return myPdlType
            End Get
            Set(ByVal Value As String)
                ' Stored verbatim. Nothing here restricts which PDL type names are valid.
                myPdlType = Value
            End Set
        End Property
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' バージョンプロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Property Version() As String
            Get
                Return myVersion
            End Get
            Set(ByVal Value As String)
                ' Version is opaque text, so "1.0" and "1.00" are different values to Equals
                ' because nothing parses them.
                myVersion = Value
            End Set
        End Property
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' コントローラー情報プロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Property ControllerInfo() As String
            Get
                Return myControllerInfo
            End Get
            Set(ByVal Value As String)
                myControllerInfo = Value
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Sub New()
        End Sub

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 複製処理
        ''' </summary>
        ''' <returns>複製したクラス</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Copy() As CPdlInfo
            ' All three fields are immutable strings, so the copy shares no mutable state with
            ' this entry.
            Dim myData As New CPdlInfo

            With myData
                .PdlType = PdlType
                .Version = Version
                .ControllerInfo = ControllerInfo
            End With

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
        Public Function Equals(ByVal objInfo As CPdlInfo) As Boolean
            ' Each check is ordinal and case-sensitive. objInfo must not be Nothing, and a Nothing
            ' field on this side throws NullReferenceException.
            If Not PdlType.Equals(objInfo.PdlType) Then
                Return False
            End If
            If Not Version.Equals(objInfo.Version) Then
                Return False
            End If
            If Not ControllerInfo.Equals(objInfo.ControllerInfo) Then
                Return False
            End If

            Return True
        End Function
    End Class

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' CPdlInfoリスト
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.DetailInfo.Parameter")> _
    Public Class CPdlInfoCollection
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
        Default Public Property Item(ByVal index As Integer) As CPdlInfo
            Get
                ' An index outside 0 to Count - 1 raises ArgumentOutOfRangeException from the
                ' underlying list.
                Return CType(List(index), CPdlInfo)
            End Get
            Set(ByVal value As CPdlInfo)
                ' Assigning Nothing is rejected with ArgumentNullException by CollectionBase's
                ' default validation.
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
        Public Function Add(ByVal value As CPdlInfo) As Integer
            ' Returns the zero-based position of the appended entry, which equals Count before the
            ' call, for example 0 on an empty list. Nothing is rejected with
            ' ArgumentNullException.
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
        Public Function IndexOf(ByVal value As CPdlInfo) As Integer
            ' Matches by reference through Object.Equals, because CPdlInfo's field-wise Equals
            ' takes a CPdlInfo and does not override the Object version. An equal-looking copy of
            ' an entry therefore gives -1.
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
        Public Sub Insert(ByVal index As Integer, ByVal value As CPdlInfo)
            ' index may equal Count to append at the end. Negative or larger values throw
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
        Public Sub Remove(ByVal value As CPdlInfo)
            ' Removes the first entry that is the same reference. When no entry matches,
            ' CollectionBase throws ArgumentException instead of ignoring the call.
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
        Public Function Contains(ByVal value As CPdlInfo) As Boolean
            ' Reference match as in IndexOf, so Contains(entry.Copy) returns False even though the
            ' fields agree.
            Return (List.Contains(value))
        End Function

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 複製処理
        ''' </summary>
        ''' <returns>複製したクラス</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Copy() As CPdlInfoCollection
            Dim myData As New CPdlInfoCollection

            ' With zero entries the loop body never runs and an empty collection is returned.
            For Cnt As Integer = 0 To Me.Count - 1
                ' Each entry is cloned and appended in the same order. Editing an entry in the
                ' copy afterwards does not touch this collection.
                myData.Add(Me.Item(Cnt).Copy)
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
        Public Function Equals(ByVal objInfo As CPdlInfoCollection) As Boolean
            ' Unlike the single-entry Equals, a Nothing argument yields False instead of an
            ' exception.
            If objInfo Is Nothing Then
                Return False
            End If
            ' A count mismatch ends the comparison early. Two empty collections pass this check
            ' and the loop below, and compare equal.
            If objInfo.Count <> Count Then
                Return False
            End If
            For Cnt As Integer = 0 To Me.Count - 1
                ' Compared position by position, so [A, B] and [B, A] holding the same two entries
                ' are unequal. The call runs on the other side's entry and uses CPdlInfo's
                ' field-wise comparison, so separate but identical entries match.
                If objInfo.Item(Cnt).Equals(Item(Cnt)) = False Then
                    Return False
                End If
            Next

            Return True
        End Function
    End Class
End Namespace
