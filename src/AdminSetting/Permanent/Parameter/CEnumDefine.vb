' Holds one subject entry (number, registered state, title and edit flag) and an ordered
' collection of them, both tagged as XML types so XmlSerializer can read and write them. The entry
' keeps its registered state as text in Entry, and IsEntry gives a Boolean view of the same field.
' EditFlag drives the state checks: IsEntryByFlag, IsEdited and IsError each test it against a
' fixed set of flags, and IsExist combines two of them. The collection deep-copies, compares
' element by element in order, and reports an error or an edit if any one element does.
Namespace AdminSetting.Permanent.Parameter
#Region "SubjectInfo"

    ''' <summary>
    ''' SubjectSetting
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlTypeAttribute("SubjectInfo")> _
    Public Class CSubjectSetting

#Region "define"
        'PrivateProperty
        Private mySubjectNo As String = ""
        ''' <summary>
        ''' Registered state stored as text. CStr(False) makes the default "False", which IsEntry
        ''' reads back as False; Entry is the serialized form and IsEntry is the typed view of this
        ''' same field.
        ''' </summary>
        Private myEntry As String = CStr(False)
        Private mySubjectTitle As String = ""
        ''' <summary>
        ''' Starts as NotRegistered, so a new entry counts as neither registered, edited nor in
        ''' error until a caller sets a flag.
        ''' </summary>
        Private myEditFlag As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag = DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.NotRegistered
#End Region

#Region "Property"
        ''' <summary>
        ''' SubjectNo
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SubjectNo() As String
            Get
                Return mySubjectNo
            End Get
            Set(ByVal Value As String)
                mySubjectNo = Value
            End Set
        End Property

        ''' <summary>
        ''' Entry
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Entry() As String
            Get
                Return myEntry
            End Get
            Set(ByVal Value As String)
                myEntry = Value
            End Set
        End Property

        ''' <summary>
        ''' SubjectTitle
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SubjectTitle() As String
            Get
                Return mySubjectTitle
            End Get
            Set(ByVal Value As String)
                mySubjectTitle = Value
            End Set
        End Property

        ''' <summary>
        ''' EditFlag
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EditFlag() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag)
                myEditFlag = Value
            End Set
        End Property
#End Region

#Region "Function"
        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSubjectSetting

            ' Strings are immutable, so assigning each property gives a copy that shares nothing
            ' mutable with this instance. EditFlag is copied even though Equals ignores it.
            Dim objInfo As New CSubjectSetting()

            With objInfo
                .SubjectNo = Me.SubjectNo
                .Entry = Me.Entry
                .SubjectTitle = Me.SubjectTitle
                .EditFlag = Me.EditFlag
            End With

            Return objInfo

        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSubjectSetting) As Boolean

            ' Stops at the first field that differs and uses case-sensitive ordinal String.Equals
            ' for the number and title. EditFlag is not compared, so entries differing only in
            ' edit state count as equal. Entry is compared through IsEntry, so "True" and "true"
            ' both parse to True and match.
            With objInfo
                If Not Me.SubjectNo.Equals(.SubjectNo) Then
                    Return False
                ElseIf Not Me.IsEntry.Equals(.IsEntry) Then
                    Return False
                ElseIf Not Me.SubjectTitle.Equals(.SubjectTitle) Then
                    Return False
                End If
            End With

            Return True

        End Function

        ''' <summary>
        ''' SetDefault
        ''' </summary>
        ''' <param name="_DoInit"></param>
        ''' <remarks></remarks>
        Public Sub SetDefault(ByVal _DoInit As Boolean)

            ' With _DoInit True the subject number and edit flag are also reset. With False the
            ' entry keeps its identity and flag, and only its content is cleared below.
            If _DoInit Then
                mySubjectNo = ""
                myEditFlag = DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.NotRegistered
            End If
            ' Both branches reset the registered state to "False" and the title to "", so entry
            ' content is always cleared.
            myEntry = CStr(False)
            mySubjectTitle = ""

        End Sub
        ''' <summary>
        ''' IsDefault
        ''' </summary>
        ''' <param name="strDefaultNo">デフォルト番号</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsDefault(ByVal strDefaultNo As String) As Boolean

            ' Both values must pass IsNumeric and are then compared as integers, so "007" and "7"
            ' match where a string compare would not. A non-numeric value on either side gives
            ' False.
            If (Not (IsNumeric(mySubjectNo))) Then
                Return False
            End If
            If (Not (IsNumeric(strDefaultNo))) Then
                Return False
            End If

            If (CInt(mySubjectNo) = CInt(strDefaultNo)) Then
                Return True
            End If

            Return False

        End Function

        ''' <summary>
        ''' IsEntryByFlag<br/>
        ''' 編集フラグを踏まえて登録判定を行う
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsEntryByFlag() As Boolean

            ' An entry counts as registered only when both hold: the flag is Modified, Appended or
            ' Registered, and IsEntry is True. Any other flag, Deleted included, gives False
            ' whatever Entry holds.
            Select Case Me.EditFlag
                Case DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.Modified _
                    , DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.Appended _
                    , DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.Registered
                    If (Me.IsEntry) Then
                        Return True
                    End If
                    Return False
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' IsEdited<br/>
        ''' 編集済みか
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsEdited() As Boolean
            ' Registered is not counted as edited here, while Deleted is. This set differs from
            ' the one in IsEntryByFlag.
            Select Case Me.EditFlag
                Case DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.Modified _
                    , DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.Appended _
                    , DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.Deleted
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' IsError<br/>
        ''' エラーがあるか
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsError() As Boolean
            ' Only the two error flags count. The entry's own fields are never checked.
            Select Case Me.EditFlag
                Case DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.OnError _
                    , DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select

        End Function

        ''' <summary>
        ''' IsExist<br/>
        ''' 編集フラグを踏まえていずれかで登録判定<br/>
        ''' 新規編集・更新中に登録、エラー時は登録済み扱い
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsExist() As Boolean
            ' An entry in error counts as existing even when Entry is "False". For example,
            ' EditFlag OnError with IsEntry False gives False Or True = True.
            Dim bRet As Boolean = (Me.IsEntryByFlag() Or Me.IsError())
            Return bRet
        End Function

#Region "For XmlSerializer"
        ''' <summary>
        ''' For XMLSerializer
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsEntry() As Boolean
            Get
                ' CBool parses the stored text without regard to case ("True", "false") and also
                ' accepts numbers, where "0" gives False and any other number gives True.
                Return CBool(myEntry)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr on a Boolean writes "True" or "False", so the field stays in a form the
                ' getter can parse.
                myEntry = CStr(Value)
            End Set
        End Property

#End Region

#End Region

        Public Sub ClearData()
            ' Clears only the title. Unlike SetDefault, it leaves the registered state, number and
            ' flag unchanged.
            SubjectTitle = ""
        End Sub
    End Class

    ''' <summary>
    ''' Subjectコレクション
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlTypeAttribute("SubjectInfoList")> _
    Public Class CSubjectSettingCollection
        Inherits System.Collections.CollectionBase

        Public Sub New()
        End Sub

        Default Public Property Item(ByVal index As Integer) As CSubjectSetting
            Get
                ' The list holds objects, so each read casts back to CSubjectSetting.
                Return CType(List.Item(index), CSubjectSetting)
            End Get
            Set(ByVal value As CSubjectSetting)
                List.Item(index) = value
            End Set
        End Property

        Public Function Add(ByVal value As CSubjectSetting) As Integer
            ' Returns the position at which the item was appended.
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CSubjectSetting) As Integer
            ' CollectionBase matches items with Object.Equals(Object). The Equals(CSubjectSetting)
            ' declared above is a separate method with a different signature, so IndexOf, Contains
            ' and Remove match by reference, not by field values.
            Return List.IndexOf(value)
        End Function

        ''' <summary>
        ''' Insert
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CSubjectSetting)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Remove
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CSubjectSetting)
            ' Removes the first element that is this same reference. A field-equal copy is not
            ' matched.
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' Contains
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CSubjectSetting) As Boolean
            ' Checks by reference, as IndexOf does. A Copy of a contained item gives False.
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Copy<br/>
        ''' コレクション内のデータを１件ずつディープコピーする
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSubjectSettingCollection

            ' Each element is copied through CSubjectSetting.Copy and appended in the same order,
            ' so edits to the result do not touch this collection's entries.
            Dim objSubjectCollection As New CSubjectSettingCollection()
            Dim iCnt As Integer
            For iCnt = 0 To Me.Count - 1
                objSubjectCollection.Add(Me.Item(iCnt).Copy())
            Next

            Return objSubjectCollection

        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSubjectSettingCollection) As Boolean

            ' Nothing or a different count gives False before any element is compared.
            If objInfo Is Nothing Then
                Return False
            End If

            If Not objInfo.Count = Me.Count Then
                Return False
            End If

            ' Order matters: [A, B] against [B, A] gives False even when the same entries are
            ' present. Each pair is compared with the typed Equals, so EditFlag is ignored.
            For i As Integer = 0 To Me.Count - 1
                If Not objInfo(i).Equals(Me(i)) Then
                    Return False
                End If
            Next

            Return True

        End Function

        ''' <summary>
        ''' IsError<br/>
        ''' エラーがあるか
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsError() As Boolean
            ' Returns True at the first element in error. An empty collection gives False.
            For i As Integer = 0 To Me.Count - 1
                If (Me(i).IsError()) Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' IsEdited<br/>
        ''' 編集済みか
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsEdited() As Boolean
            ' True as soon as any element is Modified, Appended or Deleted. An empty collection
            ' gives False.
            For i As Integer = 0 To Me.Count - 1
                If (Me(i).IsEdited()) Then
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

#End Region

End Namespace
