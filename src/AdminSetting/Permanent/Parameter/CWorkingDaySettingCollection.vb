' Models per-day working settings (year, month and day held as text, plus an enable flag) and a
' CollectionBase list of them with range and month queries. The GetStart and GetEnd functions read
' the first and last entries as numbers, so they describe a range only when the list is kept in
' chronological order. With an empty list they return fixed defaults. GetMonthlySetting filters by
' exact text match on year and month and returns copies, leaving the source list untouched.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' 稼動日数設定
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType("WorkingDay")> _
    <Serializable()> _
    Public Class CWorkingDay

#Region " Member "
        '-------------------------------------------------------------------------
        ' メンバー
        '-------------------------------------------------------------------------

        ''' <summary>年</summary>
        Private myYear As String
        ''' <summary>月</summary>
        Private myMonth As String
        ''' <summary>日</summary>
        Private myDay As String
        ''' <summary>有効/無効</summary>
        Private myEnable As String
#End Region

#Region " Constractor "
        '-------------------------------------------------------------------------
        ' コンストラクタ
        '-------------------------------------------------------------------------
        ''' <summary>
        ''' デフォルトコンストラクタ（各メンバを初期値で初期化する）
        ''' </summary>
        Public Sub New()
            ' The date parts start at "0" so Convert.ToInt32 in the collection's range functions
            ' succeeds on a default entry. Enable starts at vbFalseString ("False"), so IsEnable
            ' reads False.
            myYear = "0"
            myMonth = "0"
            myDay = "0"
            myEnable = vbFalseString
        End Sub
#End Region

#Region " Property "
        '-------------------------------------------------------------------------
        ' 公開プロパティ
        '-------------------------------------------------------------------------
        ''' <summary>年</summary>
        Public Property Year() As String
            Get
                Return myYear
            End Get
            Set(ByVal value As String)
                myYear = value
            End Set
        End Property
        ''' <summary>月</summary>
        Public Property Month() As String
            Get
                Return myMonth
            End Get
            Set(ByVal value As String)
                myMonth = value
            End Set
        End Property
        ''' <summary>日</summary>
        Public Property Day() As String
            Get
                Return myDay
            End Get
            Set(ByVal value As String)
                myDay = value
            End Set
        End Property
        ''' <summary>有効/無効</summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property
#End Region

#Region " Function "
        '-------------------------------------------------------------------------
        ' 公開関数
        '-------------------------------------------------------------------------
        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CWorkingDay
            ' Only strings are assigned, so the new entry is independent of this one.
            Dim instance As New CWorkingDay
            With instance
                .Year = Me.Year
                .Month = Me.Month
                .Day = Me.Day
                .Enable = Me.Enable
            End With

            Return instance
        End Function

        ''' <summary>
        ''' Year, month and day are compared as ordinal strings, so "3" and "03" differ.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWorkingDay) As Boolean
            With objInfo
                If Year.Equals(.Year) = False Then Return False
                If Month.Equals(.Month) = False Then Return False
                If Day.Equals(.Day) = False Then Return False
                ' Enable is compared through IsEnable, so two Enable texts that convert to the
                ' same Boolean count as equal. Text that cannot be converted raises
                ' InvalidCastException.
                If IsEnable.Equals(.IsEnable) = False Then Return False
            End With

            Return True
        End Function

#End Region

#Region " Parameter "
        '-------------------------------------------------------------------------
        ' パラメータ
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' 有効/無効
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Converts the stored text with Visual Basic's implicit string-to-Boolean
                ' conversion, so the default "False" reads False.
                Return myEnable
            End Get
            Set(ByVal value As Boolean)
                ' Stores the Boolean's text form, "True" or "False".
                myEnable = value
            End Set
        End Property
#End Region

    End Class

    ''' <summary>
    ''' 稼動日数設定リスト
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType("WorkingDaySettingList")> _
    <Serializable()> _
    Public Class CWorkingDaySettingCollection
        Inherits CollectionBase


#Region " Property "
        '-------------------------------------------------------------------------
        ' 公開プロパティ
        '-------------------------------------------------------------------------
        ''' <summary>
        ''' 稼動日数設定情報へのアクセスを提供します
        ''' </summary>
        ''' <param name="index"></param>
        Default Public Property Item(ByVal index As Integer) As CWorkingDay
            Get
                Return CType(MyBase.List(index), CWorkingDay)
            End Get
            Set(ByVal value As CWorkingDay)
                MyBase.List(index) = value
            End Set
        End Property

#End Region

#Region " Function "
        '-------------------------------------------------------------------------
        ' 公開関数
        '-------------------------------------------------------------------------

        Public Function Add(ByVal value As CWorkingDay) As Integer
            Return (MyBase.List.Add(value))
        End Function

        ''' <summary>
        ''' CWorkingDay declares Equals as an overload, not an override, so IndexOf, Contains and
        ''' Remove match entries by reference.
        ''' </summary>
        Public Function IndexOf(ByVal value As CWorkingDay) As Integer
            Return (MyBase.List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CWorkingDay)
            MyBase.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CWorkingDay)
            MyBase.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CWorkingDay) As Boolean
            Return (MyBase.List.Contains(value))
        End Function

        ''' <summary>
        ''' Each entry is duplicated through CWorkingDay.Copy, so the new list can be edited without
        ''' affecting this one.
        ''' </summary>
        Public Function Copy() As CWorkingDaySettingCollection
            Dim returnvalue As New CWorkingDaySettingCollection

            For index = 0 To Me.Count - 1
                returnvalue.Add(Me.Item(index).Copy)
            Next

            Return returnvalue
        End Function

        ''' <summary>
        ''' Compares Count first and then the entries at equal positions, so the same days in a
        ''' different order are unequal. An objInfo of Nothing returns False.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWorkingDaySettingCollection) As Boolean
            'Is it the same?
            If objInfo Is Nothing Then Return False
            If Not (objInfo.Count = Me.Count) Then Return False

            'Compare data that existed
            With objInfo
                For ii As Integer = 0 To Me.Count - 1
                    If Not (.Item(ii).Equals(Me.Item(ii))) Then Return False
                Next
            End With

            Return True
        End Function

        ''' <summary>
        ''' Returns 1990 only for an empty list. Otherwise returns the first entry's Year converted
        ''' with Convert.ToInt32, which raises FormatException for non-numeric text.
        ''' </summary>
        Public Function GetStartYear() As Integer
            Dim year As Integer = 1990

            If Me.Count = 0 Then
                Return year
            Else
                Return Convert.ToInt32(Me.Item(0).Year)
            End If
        End Function

        ''' <summary>
        ''' Mirrors GetStartYear using the last entry, and returns 2089 when the list is empty. The
        ''' two values span the data only if entries are sorted by date.
        ''' </summary>
        Public Function GetEndYear() As Integer
            Dim year As Integer = 2089

            If Me.Count = 0 Then
                Return year
            Else
                Return Convert.ToInt32(Me.Item(Me.Count - 1).Year)
            End If
        End Function

        ''' <summary>
        ''' Reads the first entry's Month on its own, not the earliest month of any year. An empty
        ''' list gives 1.
        ''' </summary>
        Public Function GetStartMonth() As Integer
            Dim month As Integer = 1

            If Me.Count = 0 Then
                Return month
            Else
                Return Convert.ToInt32(Me.Item(0).Month)
            End If
        End Function

        ''' <summary>
        ''' Returns the last entry's Month, or 12 when the list is empty. On an empty list the four
        ''' functions together give years 1990 to 2089 and months 1 to 12.
        ''' </summary>
        Public Function GetEndMonth() As Integer
            Dim month As Integer = 12

            If Me.Count = 0 Then
                Return month
            Else
                Return Convert.ToInt32(Me.Item(Me.Count - 1).Month)
            End If
        End Function

        ''' <summary>
        ''' Builds a new list of copies of every entry whose Year and Month text equal the year and
        ''' month arguments converted with ToString.
        ''' </summary>
        Public Function GetMonthlySetting(ByVal year As Integer, ByVal month As Integer) As CWorkingDaySettingCollection
            Dim returnValue As New CWorkingDaySettingCollection
            Dim yearStr = year.ToString
            Dim monthStr = month.ToString

            For i = 0 To Me.Count - 1
                ' The match is on text, so month 3 becomes "3" and matches only entries stored as
                ' "3", not "03". Matching entries keep their original order, and no match gives an
                ' empty list, not Nothing.
                If Me.Item(i).Year.Equals(yearStr) AndAlso Me.Item(i).Month.Equals(monthStr) Then
                    returnValue.Add(Me.Item(i).Copy())
                End If
            Next

            Return returnValue
        End Function

#End Region

    End Class
End Namespace
