' Holds one function code together with a status text, and answers whether that status is the
' enabled value. Status strings and three function codes are offered as public constants for
' callers to assign and compare against. Copy and Equals cover both properties.
' CFunctionStatusList builds its list-wide Copy and Equals on these two methods.
Namespace AdminInfo.EnableFunctionInfo

    ' ==============================================================================================
    '    CFunctionStatus
    ' ==============================================================================================
    <System.Xml.Serialization.XmlType("FunctionStatus")> _
    Public Class CFunctionStatus

        Private myFunctionCode As String = ""
        ''' <summary>
        ''' A new object starts in the Unidentifed status until Status is assigned, so IsEnable is
        ''' False by default.
        ''' </summary>
        Private myStatus As String = Status_Unidentifed

        Public Const Status_WaitReboot As String = "WaitReboot"
        Public Const Status_Enable As String = "Enable"
        Public Const Status_Disable As String = "Disable"
        Public Const Status_NotSupported As String = "NotSupported"
        Public Const Status_Unidentifed As String = "Unidentifed"

        Public Const FunctionCode_FEK1 As String = "LK-101"
        Public Const FunctionCode_FEK2 As String = "LK-102"
        Public Const FunctionCode_FEK3 As String = "LK-103"

#Region "Property"

        '---------------------------------------------------------------
        ' @\:p
        '---------------------------------------------------------------
        Public Function Copy() As CFunctionStatus
            ' Both properties are strings, which are immutable, so copying them makes the new
            ' object independent of this one.
            Dim objInfo As CFunctionStatus = New CFunctionStatus()
            With objInfo
                .FunctionCode = FunctionCode
                .Status = Status
            End With
            Return objInfo
        End Function

        '---------------------------------------------------------------
        ' @\:1[gi>$ZR[hg
        '---------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CFunctionStatus) As Boolean
            ' objInfo must not be Nothing. Both comparisons are ordinal and case-sensitive, so
            ' "enable" and "Enable" count as different statuses.
            With objInfo
                If Not (FunctionCode.Equals(.FunctionCode)) Then Return False
                If Not Status.Equals(.Status) Then Return False
            End With
            Return True
        End Function

#End Region

        Public ReadOnly Property IsEnable() As Boolean
            Get
                ' True only for the exact text of Status_Enable. WaitReboot, Disable,
                ' NotSupported, Unidentifed, Nothing or any other text gives False.
                If Me.Status Is Nothing Then
                    Return False
                ElseIf Status_Enable.Equals(Me.Status) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public Property FunctionCode() As String
            Get
                Return myFunctionCode
            End Get
            Set(ByVal Value As String)
                myFunctionCode = Value
            End Set
        End Property

        Public Property Status() As String
            Get
                Return myStatus
            End Get
            Set(ByVal Value As String)
                myStatus = Value
            End Set
        End Property

    End Class
End Namespace
