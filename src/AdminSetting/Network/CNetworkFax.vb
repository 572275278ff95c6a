' Groups the SMTP send settings and SMTP receive settings for network fax into one serializable
' object. Copy clones each part, and Equals compares each part by delegating to that part's own
' Equals.
Namespace AdminSetting.Network
    <System.Xml.Serialization.XmlType("NetworkFax")> _
    Public Class CNetworkFax
#Region " コンストラクタ "

        Private mySmtpSend As Parameter.CSmtpSend = New Parameter.CSmtpSend
        ''' <summary>SMTP送信設定</summary>
        Public Property SmtpSend() As Parameter.CSmtpSend
            Get
                Return mySmtpSend
            End Get
            Set(ByVal Value As Parameter.CSmtpSend)
                mySmtpSend = Value
            End Set
        End Property

        Private mySmtpReceive As Parameter.CSmtpReceive = New Parameter.CSmtpReceive
        ''' <summary>SMTP受信設定</summary>
        Public Property SmtpReceive() As Parameter.CSmtpReceive
            Get
                Return mySmtpReceive
            End Get
            Set(ByVal Value As Parameter.CSmtpReceive)
                mySmtpReceive = Value
            End Set
        End Property

#End Region

#Region " メソッド "

        Public Function Copy() As CNetworkFax
            Dim buf As CNetworkFax = New CNetworkFax
            With buf
                ' Each part is cloned through its own Copy, so later edits to the clone do not
                ' reach this instance.
                .SmtpSend = Me.SmtpSend.Copy
                .SmtpReceive = Me.SmtpReceive.Copy
            End With
            Return buf
        End Function

        Overloads Function Equals(ByVal objInfo As CNetworkFax) As Boolean
            With objInfo
                ' Returns False at the first part that differs; objInfo and both parts must be
                ' non-Nothing.
                If Me.SmtpSend.Equals(.SmtpSend) = False Then Return False
                If Me.SmtpReceive.Equals(.SmtpReceive) = False Then Return False
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
