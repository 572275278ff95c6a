' Holds the mail-send authentication choice as settings: a mode string, a POP-before-SMTP setting
' string, and a nested CSmtpAuthSetting object. Copy and Equals walk the three fields in order and
' hand the nested object to its own Copy and Equals.
Namespace AdminSetting.Network.Parameter

    Public Class CMailSendAuthentication
        ''' <summary>
        ''' Starts at SendMode_Off. The setter accepts any text, not only the four SendMode
        ''' constants.
        ''' </summary>
        Private myType As String = SendMode_Off
        Public Const SendMode_Off As String = "Off"
        Public Const SendMode_PopBeforeSmtp As String = "PopBeforeSmtp"
        Public Const SendMode_SmtpAuthentication As String = "SmtpAuthentication"
        Public Const SendMode_Both As String = "Both"
        Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property
        Private myPopBeforeSmtpSetting As String = ""
        Property PopBeforeSmtpSetting() As String
            Get
                Return myPopBeforeSmtpSetting
            End Get
            Set(ByVal value As String)
                myPopBeforeSmtpSetting = value
            End Set
        End Property
        ''' <summary>
        ''' Created eagerly because Copy and Equals call into it without a Nothing check.
        ''' </summary>
        Private mySmtpAuthSetting As CSmtpAuthSetting = New CSmtpAuthSetting
        Property SmtpAuthSetting() As CSmtpAuthSetting
            Get
                Return mySmtpAuthSetting
            End Get
            Set(ByVal value As CSmtpAuthSetting)
                mySmtpAuthSetting = value
            End Set
        End Property


        Public Sub New()
        End Sub

        ''' <summary>
        ''' The two strings are assigned directly. The nested setting is duplicated through its own
        ''' Copy.
        ''' </summary>
        Public Function Copy() As CMailSendAuthentication
            Dim ret As New CMailSendAuthentication
            With ret
                .Type = Me.Type
                .PopBeforeSmtpSetting = Me.PopBeforeSmtpSetting
                .SmtpAuthSetting = Me.SmtpAuthSetting.Copy
            End With
            Return ret

        End Function

        ''' <summary>
        ''' Compares the strings with ordinal, case-sensitive String.Equals, then delegates to the
        ''' nested setting. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailSendAuthentication) As Boolean
            With objInfo
                If Me.Type.Equals(.Type) = False Then Return False
                If Me.PopBeforeSmtpSetting.Equals(.PopBeforeSmtpSetting) = False Then Return False
                If Me.SmtpAuthSetting.Equals(.SmtpAuthSetting) = False Then Return False
            End With
            Return True

        End Function
    End Class
End Namespace
