' Holds the OpenAPI connection settings: enable flag, port, credentials, SSL mode and SSL port,
' plus a nested verification-strength object. All values are serializable strings except the
' nested object. Copy clones the nested object through its own Copy and assigns the strings
' directly. Equals compares all eight members and stops at the first difference.
Namespace AdminSetting.Network
    <System.Xml.Serialization.XmlType("OpenApi")> _
    Public Class COpenAPISetting

        ''' <summary>
        ''' Stored as the text "False" by default; this class offers no Boolean view of it.
        ''' </summary>
        Private myOpenApiEnable As String = "False"
        Public Property OpenApiEnable() As String
            Get
                Return myOpenApiEnable
            End Get
            Set(ByVal Value As String)
                myOpenApiEnable = Value
            End Set
        End Property

        Private myPortNo As String = ""
        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal Value As String)
                myPortNo = Value
            End Set
        End Property

        Private myUserName As String = ""
        Public Property UserName() As String
            Get
                Return myUserName
            End Get
            Set(ByVal Value As String)
                myUserName = Value
            End Set
        End Property

        Private myPassword As String = ""
        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property


        ''' <summary>
        ''' Kept separately from OpenApiSsl below; both are copied and both take part in Equals.
        ''' </summary>
        Private mySsl As String = ""
        Public Property Ssl() As String
            Get
                Return mySsl
            End Get
            Set(ByVal Value As String)
                mySsl = Value
            End Set
        End Property


        ''' <summary>
        ''' Created up front so Copy and Equals can call into it without a Nothing check.
        ''' </summary>
        Private myVerificationStrength As Parameter.CVerificationStrength = New Parameter.CVerificationStrength
        ''' <summary>確認強度</summary>
        Public Property VerificationStrength() As Parameter.CVerificationStrength
            Get
                Return myVerificationStrength
            End Get
            Set(ByVal Value As Parameter.CVerificationStrength)
                myVerificationStrength = Value
            End Set
        End Property

        ''' <summary>
        ''' Meant to hold one of the three OpenApiSsl_ constants, which are Off, SslOnly and
        ''' SslBoth; the default is Off.
        ''' </summary>
        Private myOpenApiSsl As String = OpenApiSsl_Off
        Public Property OpenApiSsl() As String
            Get
                Return myOpenApiSsl
            End Get
            Set(ByVal Value As String)
                myOpenApiSsl = Value
            End Set
        End Property

        Private mySslPortNo As String = ""
        Public Property SslPortNo() As String
            Get
                Return mySslPortNo
            End Get
            Set(ByVal Value As String)
                mySslPortNo = Value
            End Set
        End Property

        Public Const OpenApiSsl_Off As String = "Off"
        Public Const OpenApiSsl_SslOnly As String = "SslOnly"
        Public Const OpenApiSsl_SslBoth As String = "SslBoth"

        Public Function Copy() As COpenAPISetting
            Dim buf As COpenAPISetting = New COpenAPISetting
            With buf
                .OpenApiEnable = Me.OpenApiEnable
                .PortNo = Me.PortNo
                .UserName = Me.UserName
                .Password = Me.Password
                .Ssl = Me.Ssl
                ' The nested object is cloned so the copy does not share it; every other member is
                ' a string.
                .VerificationStrength = Me.VerificationStrength.Copy
                .OpenApiSsl = Me.OpenApiSsl
                .SslPortNo = Me.SslPortNo
            End With
            Return buf
        End Function

        Overloads Function Equals(ByVal objInfo As COpenAPISetting) As Boolean
            With objInfo
                ' Covers the same eight members as Copy, in a different order, which does not
                ' change the result. Password is compared like every other field, with
                ' case-sensitive text comparison; objInfo must not be Nothing.
                If Me.OpenApiEnable.Equals(.OpenApiEnable) = False Then Return False
                If Me.PortNo.Equals(.PortNo) = False Then Return False
                If Me.UserName.Equals(.UserName) = False Then Return False
                If Me.Password.Equals(.Password) = False Then Return False
                If Me.VerificationStrength.Equals(.VerificationStrength) = False Then Return False
                If Me.OpenApiSsl.Equals(.OpenApiSsl) = False Then Return False
                If Me.Ssl.Equals(.Ssl) = False Then Return False
                If Me.SslPortNo.Equals(.SslPortNo) = False Then Return False
            End With
            Return True
        End Function


    End Class
End Namespace
