' Models numbered subject-or-body text entries and a typed list of them. Each entry carries an
' access flag stored as "True"/"False" text and an edit state from CEnumDefine.EEditFlag. The edit
' state drives IsEntryByFlag, IsEdited, IsError and IsExist on an entry, and the list's IsError
' and IsEdited report whether any entry is in such a state. The list's Copy clones entry by entry.
' The list's Equals compares entries by position and ignores edit state, so two lists that differ
' only in EditFlag compare equal.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' アドレス帳 件名、本文 件名 or 本文
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType(TypeName:="ContentInfo")> Public Class CContentSetting
        ''' <summary>ファイル番号 (MAX:30)</summary>
        Private myContentNo As String
        ''' <summary>アクセス制限(使用可:ON/不可:OFF)</summary>
        Private myEntry As String
        ''' <summary>本文</summary>
        Private myContent As String
        ''' <summary>
        ''' Edit state of the entry; Copy carries it over, but Equals ignores it.
        ''' </summary>
        Private myEditFlag As CEnumDefine.EEditFlag

        ''' <summary>ファイル番号 (MAX:30)</summary>
        Public Property ContentNo() As String
            Set(ByVal value As String)
                Me.myContentNo = value
            End Set
            Get
                Return myContentNo
            End Get
        End Property

        ''' <summary>アクセス制限(使用可:ON/不可:OFF)</summary>
        Public Property Entry() As String
            Set(ByVal value As String)
                Me.myEntry = value
            End Set
            Get
                Return myEntry
            End Get
        End Property

        ''' <summary>本文</summary>
        Public Property Content() As String
            Set(ByVal value As String)
                Me.myContent = value
            End Set
            Get
                Return myContent
            End Get
        End Property

        ''' <summary>編集方法設定</summary>
        Public Property EditFlag() As CEnumDefine.EEditFlag
            Set(ByVal value As CEnumDefine.EEditFlag)
                Me.myEditFlag = value
            End Set
            Get
                Return myEditFlag
            End Get
        End Property

        ''' <summary>
        ''' A new entry has no number, its access flag off and the NotRegistered state.
        ''' </summary>
        Public Sub New()
            Me.myContentNo = ""
            Me.myEntry = CStr(False)
            Me.myContent = ""
            Me.myEditFlag = CEnumDefine.EEditFlag.NotRegistered
        End Sub

        Public Function Copy() As CContentSetting
            Dim mySelf As New CContentSetting
            With mySelf
                .ContentNo = Me.ContentNo
                .Entry = Me.Entry
                .Content = Me.Content
                .EditFlag = Me.EditFlag
            End With
            Copy = mySelf
        End Function

        ''' <summary>
        ''' Compares number and body as ordinal strings but the access flag through IsEntry, so
        ''' "True" and "true" match; EditFlag is not compared. objInfo, ContentNo and Content must
        ''' be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CContentSetting) As Boolean
            With objInfo
                If (Me.ContentNo.Equals(.ContentNo) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.IsEntry.Equals(.IsEntry) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Content.Equals(.Content) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With
            Equals = True
        End Function

        ''' <summary>
        ''' Always clears the access flag and body. Only when _DoInit is True does it also clear the
        ''' number and reset the edit state, so passing False keeps the entry's number and status.
        ''' </summary>
        Public Sub SetDefault(ByVal _DoInit As Boolean)
            If (_DoInit = True) Then
                Me.myContentNo = ""
                Me.myEditFlag = CEnumDefine.EEditFlag.NotRegistered
            End If
            Me.myEntry = CStr(False)
            Me.myContent = ""
        End Sub

        ''' <summary>
        ''' Compares as integers, so "03" and "3" both become 3 and match; if either side is not
        ''' numeric the result is False rather than an error.
        ''' </summary>
        Public Function IsDefault(ByVal strDefaultNo As String) As Boolean
            If (Not IsNumeric(Me.myContentNo)) Then
                Return False    '非数値はデフォルト判定できない
            End If
            If (Not IsNumeric(strDefaultNo)) Then
                Return False
            End If

            If (CInt(Me.myContentNo) = CInt(strDefaultNo)) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' True only when the state is Modified, Appended or Registered and the access flag reads
        ''' True. Deleted, NotRegistered and error states return False without reading the flag.
        ''' </summary>
        Public Function IsEntryByFlag() As Boolean
            Select Case Me.myEditFlag
                Case CEnumDefine.EEditFlag.Modified, CEnumDefine.EEditFlag.Appended, CEnumDefine.EEditFlag.Registered
                    If IsEntry = True Then
                        Return True
                    Else
                        Return False
                    End If
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Registered alone does not count as edited, but Deleted does.
        ''' </summary>
        Public Function IsEdited() As Boolean
            Select Case Me.myEditFlag
                Case CEnumDefine.EEditFlag.Modified, CEnumDefine.EEditFlag.Appended, CEnumDefine.EEditFlag.Deleted
                    Return True
                Case Else
                    Return False
            End Select
        End Function
        Public Function IsError() As Boolean
            Select Case Me.myEditFlag
                Case CEnumDefine.EEditFlag.OnError, CEnumDefine.EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select

        End Function

        Public Function IsExist() As Boolean
            ' Or evaluates both calls. An entry exists when it is live with its flag on, or in an
            ' error state; so a Deleted entry does not exist but is still IsEdited.
            Return IsEntryByFlag() Or IsError()
        End Function

#Region " Boolean変換処理 "

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property IsEntry() As Boolean
            Get
                ' CBool reads "True"/"False" in any case; text it cannot parse, such as "On",
                ' raises InvalidCastException.
                If (CBool(Me.myEntry) = True) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If (value = True) Then
                    Me.myEntry = True.ToString
                Else
                    Me.myEntry = False.ToString
                End If
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Clears only the body; number, access flag and edit state are kept.
        ''' </summary>
        Public Sub ClearData()
            Me.Content = ""
        End Sub
    End Class

    ''' <summary>
    ''' 件名or本文情報設定
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType(TypeName:="ContentInfoList")> _
    Public Class CContentSettingCollection
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Casts the stored object back to CContentSetting; an index outside 0 to Count-1 raises
        ''' ArgumentOutOfRangeException from the underlying list.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) _
                                                  As CContentSetting
            Get
                Return CType(List(index), CContentSetting)
            End Get

            Set(ByVal Value As CContentSetting)
                List(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the zero-based position at which the entry was appended.
        ''' </summary>
        Public Function Add(ByVal value As CContentSetting) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' The underlying list matches with Object.Equals, which the typed Equals does not
        ''' override. So IndexOf, Contains and Remove find only the same instance, not an equal
        ''' copy.
        ''' </summary>
        Public Function IndexOf(ByVal value As CContentSetting) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value _
                                             As CContentSetting)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CContentSetting)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CContentSetting) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Deep copy: each entry is cloned with its own Copy, so editing the result never changes
        ''' this list's entries.
        ''' </summary>
        Public Function Copy() As CContentSettingCollection
            Dim mySelf As CContentSettingCollection
            mySelf = New CContentSettingCollection()

            Dim i As Integer
            For i = 0 To Count - 1
                mySelf.Add(Me.Item(i).Copy())
            Next
            Return (mySelf)
        End Function

        ''' <summary>
        ''' Pairs entries by position and compares each pair with the typed Equals, so the same
        ''' entries in another order compare unequal; Nothing gives False. No entry may be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CContentSettingCollection) As Boolean
            If (objInfo Is Nothing) Then
                Equals = False
                Exit Function
            End If
            If (objInfo.Count <> Me.Count) Then
                Equals = False
                Exit Function
            End If

            Dim i As Integer
            For i = 0 To Count - 1
                If (objInfo.Item(i).Equals(Item(i)) = False) Then
                    Equals = False
                    Exit Function
                End If
            Next

            Equals = True
        End Function

        ''' <summary>
        ''' True as soon as any entry is OnError or OnErrorDuplicate; an empty list gives False.
        ''' </summary>
        Public Function IsError() As Boolean
            Dim i As Integer
            For i = 0 To Count - 1
                If (Me.Item(i).IsError) Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' True if any entry is Modified, Appended or Deleted; an empty list gives False.
        ''' </summary>
        Public Function IsEdited() As Boolean
            Dim i As Integer
            For i = 0 To Count - 1
                If (Me.Item(i).IsEdited) Then
                    Return True
                End If
            Next
            Return False
        End Function
    End Class
End Namespace
