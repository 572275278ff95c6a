' Holds one TSI entry: an index, a destination kind, the TSI text, and a box number, email,
' abbreviated number and group abbreviated number. Destination picks which one of those target
' fields counts. The IsDestination* checks compare it with the four public constants. The
' IsLinkedTo* checks pair a destination check with a match on the field for that kind. All fields
' are strings, which keeps Copy and Equals simple field-by-field operations.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' TSI管理クラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CTsiSetting

#Region "define"
        ''' <summary>
        ''' The four destination kinds. The checks below compare them to Destination as exact,
        ''' case-sensitive text.
        ''' </summary>
        Public Const Destination_None As String = "None"
        Public Const Destination_Box As String = "Box"
        Public Const Destination_Abbr As String = "Abbr"
        Public Const Destination_GroupAbbr As String = "GroupAbbr"

        ''' <summary>
        ''' Every field starts as "", so Copy and Equals can run before any value is set.
        ''' </summary>
        Private myIndex As String = ""
        Private myDestination As String = ""
        Private myTsiInfo As String = ""
        Private myBoxNo As String = ""
        Private myEmail As String = ""
        Private myAbbrNo As String = ""
        Private myGroupAbbrNo As String = ""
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
        ''' Destination
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Destination() As String
            Get
                Return myDestination
            End Get
            Set(ByVal Value As String)
                myDestination = Value
            End Set
        End Property

        ''' <summary>
        ''' TsiInfo
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TsiInfo() As String
            Get
                Return myTsiInfo
            End Get
            Set(ByVal Value As String)
                myTsiInfo = Value
            End Set
        End Property

        ''' <summary>
        ''' Box No
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property BoxNo() As String
            Get
                Return myBoxNo
            End Get
            Set(ByVal Value As String)
                myBoxNo = Value
            End Set
        End Property

        ''' <summary>
        ''' Email
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Email() As String
            Get
                Return myEmail
            End Get
            Set(ByVal Value As String)
                myEmail = Value
            End Set
        End Property

        ''' <summary>
        ''' Abbreviated No
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AbbrNo() As String
            Get
                Return myAbbrNo
            End Get
            Set(ByVal Value As String)
                myAbbrNo = Value
            End Set
        End Property

        ''' <summary>
        ''' Group Abbreviated No
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property GroupAbbrNo() As String
            Get
                Return myGroupAbbrNo
            End Get
            Set(ByVal Value As String)
                myGroupAbbrNo = Value
            End Set
        End Property

#End Region

#Region "Function"
        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTsiSetting
            ' All seven string fields are copied, including target fields that the current
            ' Destination does not use.
            Dim objInfo As New CTsiSetting()
            With objInfo
                .Index = Me.Index
                .Destination = Me.Destination
                .TsiInfo = Me.TsiInfo
                .BoxNo = Me.BoxNo
                .Email = Me.Email
                .AbbrNo = Me.AbbrNo
                .GroupAbbrNo = Me.GroupAbbrNo
            End With
            Return objInfo
        End Function
        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTsiSetting) As Boolean
            ' All seven fields are compared case-sensitively, even targets unused by the current
            ' Destination. Two entries pointing at the same box can therefore differ through a
            ' leftover AbbrNo.
            With objInfo
                If Not Me.Index.Equals(.Index) Then
                    Return False
                ElseIf Not Me.Destination.Equals(.Destination) Then
                    Return False
                ElseIf Not Me.TsiInfo.Equals(.TsiInfo) Then
                    Return False
                ElseIf Not Me.BoxNo.Equals(.BoxNo) Then
                    Return False
                ElseIf Not Me.Email.Equals(.Email) Then
                    Return False
                ElseIf Not Me.AbbrNo.Equals(.AbbrNo) Then
                    Return False
                ElseIf Not Me.GroupAbbrNo.Equals(.GroupAbbrNo) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' IsDestinationAbbr
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsDestinationAbbr() As Boolean
            ' Destination can be set to Nothing through the property, and that case reads as "not
            ' Abbr".
            If Me.Destination Is Nothing Then
                Return False
            End If

            ' The constant is the receiver, so the comparison is ordinal and case-sensitive:
            ' "abbr" does not match.
            If Destination_Abbr.Equals(Me.Destination) Then
                Return True
            End If

            Return False
        End Function

        ''' <summary>
        ''' IsDestinationBox
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsDestinationBox() As Boolean
            If Me.Destination Is Nothing Then
                Return False
            End If

            If Destination_Box.Equals(Me.Destination) Then
                Return True
            End If

            Return False
        End Function

        ''' <summary>
        ''' IsDestinationGroupAbbr
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsDestinationGroupAbbr() As Boolean
            If Me.Destination Is Nothing Then
                Return False
            End If

            If Destination_GroupAbbr.Equals(Me.Destination) Then
                Return True
            End If

            Return False
        End Function

        ''' <summary>
        ''' IsDestinationNone
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsDestinationNone() As Boolean
            ' Nothing gives False here, so Nothing counts as neither "None" nor any other kind.
            ' Only the exact text "None" gives True.
            If Me.Destination Is Nothing Then
                Return False
            End If

            If Destination_None.Equals(Me.Destination) Then
                Return True
            End If

            Return False
        End Function
        ''' <summary>
        ''' IsLinkedToAbbr
        ''' </summary>
        ''' <param name="targetAbbrNo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsLinkedToAbbr(ByVal targetAbbrNo As String) As Boolean
            ' The destination must be "Abbr" before AbbrNo is looked at. With Destination "Box"
            ' and AbbrNo "12", a target "12" still gives False.
            If Not IsDestinationAbbr() Then
                Return False
            End If

            ' Exact text match: target "12" matches AbbrNo "12" but not "012".
            If (targetAbbrNo.Equals(Me.AbbrNo)) Then
                Return True
            End If

            Return False
        End Function

        ''' <summary>
        ''' IsLinkedToGroupAbbr
        ''' </summary>
        ''' <param name="targetGroupAbbrNo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsLinkedToGroupAbbr(ByVal targetGroupAbbrNo As String) As Boolean
            ' GroupAbbrNo counts only while Destination is "GroupAbbr".
            If Not IsDestinationGroupAbbr() Then
                Return False
            End If

            If (targetGroupAbbrNo.Equals(Me.GroupAbbrNo)) Then
                Return True
            End If

            Return False
        End Function

        ''' <summary>
        ''' IsLinkedToBox
        ''' </summary>
        ''' <param name="BoxID"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsLinkedToBox(ByVal BoxID As String) As Boolean
            ' BoxNo counts only while Destination is "Box". For example, Destination "Box" with
            ' BoxNo "3" and BoxID "3" gives True.
            If Not IsDestinationBox() Then
                Return False
            End If

            ' Plain case-sensitive string match, so a box given as "03" does not match a BoxNo of
            ' "3".
            If (BoxID.Equals(Me.BoxNo)) Then
                Return True
            End If

            Return False
        End Function
#End Region

    End Class
End Namespace
