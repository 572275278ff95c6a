' Holds one suffix entry (an index, the suffix text and an edit flag) and an ordered collection of
' such entries, both tagged with XML type names so XmlSerializer can read and write them. The
' entry's edit flag alone decides IsEdited and IsError. The collection reports True from either
' check when any element does. Copy and Equals work field by field on the entry and element by
' element on the collection. This keeps an edited copy apart from the stored set, and the two can
' be compared afterwards.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Suffix管理クラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlTypeAttribute("SuffixInfo")> _
    Public Class CSuffixSetting
#Region "define"
        ''' <summary>
        ''' Index is held as text and is compared as text, so "1" and "01" are different indexes.
        ''' </summary>
        Private myIndex As String = ""
        Private mySuffix As String = ""
        ''' <summary>
        ''' Starts as NotRegistered, which counts as neither edited nor in error.
        ''' </summary>
        Private myEditFlag As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag = DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.NotRegistered
#End Region

#Region "Property"
        ''' <summary>
        ''' Index
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' Suffix
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Suffix() As String
            Get
                Return mySuffix
            End Get
            Set(ByVal Value As String)
                mySuffix = Value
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
        Public Function Copy() As CSuffixSetting
            ' Copies all three fields, the edit flag included. Strings are immutable, so the copy
            ' is independent of this instance.
            Dim objInfo As New CSuffixSetting()
            With objInfo
                .Index = Me.Index
                .Suffix = Me.Suffix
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
        Public Function Equals(ByVal objInfo As CSuffixSetting) As Boolean
            ' Compares Index and Suffix with case-sensitive ordinal String.Equals. EditFlag is
            ' left out, so an entry marked Modified equals an unmarked copy with the same text.
            With objInfo
                If Not Me.Index.Equals(.Index) Then
                    Return False
                ElseIf Not Me.Suffix.Equals(.Suffix) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' IsEdited<br/>
        ''' 編集済みか
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsEdited() As Boolean
            ' Modified, Appended and Deleted count as edited. NotRegistered, Registered and the
            ' error flags do not.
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
            ' Only OnError and OnErrorDuplicate count. The suffix text itself is not validated
            ' here.
            Select Case Me.EditFlag
                Case DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.OnError _
                    , DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select
        End Function
#End Region

        Public Sub ClearData()
            ' Clears only the suffix text. Index and EditFlag stay, so the entry keeps its
            ' position and edit state.
            Suffix = ""
        End Sub
    End Class

    ''' <summary>
    ''' Suffixコレクション
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlTypeAttribute("SuffixInfoList")> _
    Public Class CSuffixSettingCollection
        Inherits System.Collections.CollectionBase
        ''' <summary>
        ''' Constructor
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Item
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public Property Item(ByVal index As Integer) As CSuffixSetting
            Get
                ' The underlying list stores objects, so each read casts back to CSuffixSetting.
                Return CType(List.Item(index), CSuffixSetting)
            End Get
            Set(ByVal Value As CSuffixSetting)
                List.Item(index) = Value
            End Set
        End Property
        ''' <summary>
        ''' Add
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CSuffixSetting) As Integer
            ' Returns the index at which the item was appended.
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CSuffixSetting) As Integer
            ' CollectionBase uses Object.Equals(Object), which this class does not override, so
            ' lookups match by reference. The field-wise Equals(CSuffixSetting) is not used here.
            Return List.IndexOf(value)
        End Function

        ''' <summary>
        ''' Insert
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CSuffixSetting)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Remove
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CSuffixSetting)
            ' Removes by reference, so only the very instance held in the list is matched.
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' Contains
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CSuffixSetting) As Boolean
            ' Reference check, as IndexOf does. A copied or newly built entry with equal fields
            ' gives False.
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Copy<br/>
        ''' コレクション内のデータを１件ずつディープコピーする
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSuffixSettingCollection
            ' Deep copy: each element goes through CSuffixSetting.Copy and is appended in its
            ' original order.
            Dim objSuffixCollection As New CSuffixSettingCollection()
            Dim iCnt As Integer
            For iCnt = 0 To Me.Count - 1
                objSuffixCollection.Add(Me.Item(iCnt).Copy())
            Next
            Return objSuffixCollection
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSuffixSettingCollection) As Boolean
            ' Nothing, or a count mismatch, gives False without looking at any element.
            If objInfo Is Nothing Then
                Return False
            End If

            If Not objInfo.Count = Me.Count Then
                Return False
            End If

            ' Pairs elements by position, so a reordered list is unequal. Each pair uses the typed
            ' Equals, which ignores EditFlag.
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
            ' True if any element carries an error flag. An empty collection gives False.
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
            ' True if any element is Modified, Appended or Deleted. An empty collection gives
            ' False.
            For i As Integer = 0 To Me.Count - 1
                If (Me(i).IsEdited()) Then
                    Return True
                End If
            Next
            Return False
        End Function
    End Class
End Namespace
