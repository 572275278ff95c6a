' Holds a TSI configuration: an enabled switch, a box number, a setting for a missing specified
' box, a print-after-receive switch and a list of CTsiSetting entries. The constructor sets every
' string and creates the list, so Copy, Equals and the link checks can run on a new instance. Copy
' and Equals delegate the list to CTsiCollection. The IsLinkedTo* checks scan the list and return
' True at the first entry that points at the given target. IsPrintAfterReceived converts between
' the stored "On"/"Off" text and a Boolean.
Namespace AdminSetting.Permanent.Parameter

    Public Class CTsiConfiguration2

        '定数
        Private Const COMMON_ON As String = "On"
        ''' <summary>
        ''' "On" and "Off" are the only two values the IsPrintAfterReceived setter writes.
        ''' </summary>
        Private Const COMMON_OFF As String = "Off"

        ' Private Member
        Private myEnable As String
        Private myNotExistSpecifiedBox As String
        Private myBoxNo As String
        ''' <summary>
        ''' Ordered list of entries. It is created in the constructor and replaced by an independent
        ''' copy in Copy.
        ''' </summary>
        Private myTsiList As CTsiCollection

        ''' <summary>
        ''' Stored as "On"/"Off" text, unlike Enable, which defaults to "False".
        ''' </summary>
        Private myPrintAfterReceived As String
#Region "Property"

        ''' <summary>
        ''' Enable
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        ''' <summary>
        ''' Not Exist Box
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NotExistSpecifiedBox() As String
            Get
                Return myNotExistSpecifiedBox
            End Get
            Set(ByVal value As String)
                myNotExistSpecifiedBox = value
            End Set
        End Property

        ''' <summary>
        ''' BoxNo
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property BoxNo() As String
            Get
                Return myBoxNo
            End Get
            Set(ByVal value As String)
                myBoxNo = value
            End Set
        End Property

        ''' <summary>
        ''' Print After Receive
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PrintAfterReceived() As String
            Get
                Return myPrintAfterReceived
            End Get
            Set(ByVal value As String)
                myPrintAfterReceived = value
            End Set
        End Property

        ''' <summary>
        ''' TsiList 可変長
        ''' </summary>
        ''' <value></value>
        ''' <returns>value</returns>
        ''' <remarks></remarks>
        Public Property TsiList() As CTsiCollection
            Get
                Return myTsiList
            End Get
            Set(ByVal value As CTsiCollection)
                myTsiList = value
            End Set
        End Property
#End Region

#Region "Method"

        Public Sub New()

            'Constructor

            ' Private Member variable Initialize
            myEnable = "False"
            ' Every string starts non-Nothing, so the String.Equals calls in Equals can run on a
            ' new instance.
            myNotExistSpecifiedBox = ""
            myBoxNo = ""
            myPrintAfterReceived = ""
            ' A new, empty list. The link checks then return False, and Copy and Equals can call
            ' into it.
            myTsiList = New CTsiCollection

        End Sub
#End Region

#Region "Function"
        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTsiConfiguration2

            Dim objInfo As New CTsiConfiguration2()

            With objInfo
                .Enable = Me.Enable
                .NotExistSpecifiedBox = Me.NotExistSpecifiedBox
                .BoxNo = Me.BoxNo
                .PrintAfterReceived = Me.PrintAfterReceived
                ' The list is copied entry by entry through CTsiCollection.Copy, so the two
                ' configurations do not share entries.
                .TsiList = Me.TsiList.Copy()
            End With

            Return objInfo

        End Function
        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTsiConfiguration2) As Boolean

            ' Compares the four strings case-sensitively, then the list through
            ' CTsiCollection.Equals, which depends on order. It stops at the first difference.
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                ElseIf Not Me.NotExistSpecifiedBox.Equals(.NotExistSpecifiedBox) Then
                    Return False
                ElseIf Not Me.BoxNo.Equals(.BoxNo) Then
                    Return False
                ElseIf Not Me.PrintAfterReceived.Equals(.PrintAfterReceived) Then
                    Return False
                ElseIf Not Me.TsiList.Equals(.TsiList) Then
                    Return False
                End If
            End With

            Return True

        End Function
        ''' <summary>
        ''' IsLinkedToAbbr
        ''' </summary>
        ''' <param name="abbrNo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsLinkedToAbbr(ByVal abbrNo As String) As Boolean
            ' True if any entry has Destination "Abbr" and a matching AbbrNo. An empty list gives
            ' False.
            For Each item As CTsiSetting In Me.TsiList
                If (item.IsLinkedToAbbr(abbrNo)) Then
                    Return True
                End If
            Next

            Return False
        End Function
        ''' <summary>
        ''' IsLinkedToGroupAbbr
        ''' </summary>
        ''' <param name="groupAbbrNo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsLinkedToGroupAbbr(ByVal groupAbbrNo As String) As Boolean
            ' Same scan as above, matching entries whose Destination is "GroupAbbr" and whose
            ' GroupAbbrNo equals the argument.
            For Each item As CTsiSetting In Me.TsiList
                If (item.IsLinkedToGroupAbbr(groupAbbrNo)) Then
                    Return True
                End If
            Next

            Return False
        End Function

        ''' <summary>
        ''' IsLinkedToBox
        ''' </summary>
        ''' <param name="boxID"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsLinkedToBox(ByVal boxID As String) As Boolean
            ' Scans for an entry whose Destination is "Box" and whose BoxNo equals boxID. Entries
            ' for other destinations are skipped even when their BoxNo matches.
            For Each item As CTsiSetting In Me.TsiList
                If (item.IsLinkedToBox(boxID)) Then
                    Return True
                End If
            Next

            Return False
        End Function

#Region "For XmlSerializer"
        ''' <summary>
        ''' IsPrintAfterReceived
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsPrintAfterReceived() As Boolean
            Get
                ' Nothing or "" (as set in the constructor) reads as False.
                If (Me.myPrintAfterReceived Is Nothing OrElse myPrintAfterReceived.Length = 0) Then
                    Return False
                End If
                ' Only the exact text "On" reads as True. "on", "ON" and any other text read as
                ' False.
                If (Me.myPrintAfterReceived.Equals(COMMON_ON)) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal Value As Boolean)
                ' Always writes one of the two constants, so a value set here reads back
                ' unchanged.
                If (Value = True) Then
                    Me.myPrintAfterReceived = COMMON_ON
                Else
                    Me.myPrintAfterReceived = COMMON_OFF
                End If
            End Set
        End Property
#End Region

#End Region

    End Class

End Namespace
