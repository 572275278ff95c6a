' Holds the S/MIME security settings: five on/off switches, a signature mode, an encryption
' algorithm and a nested verification-strength object. The switches are stored as the text
' "On"/"Off" for XML, and the Is* properties give Boolean views over the same fields. Copy clones
' the nested object through its own Copy and assigns the strings directly. Equals compares all
' eight members in the same order as Copy.
Namespace AdminSetting.Network
    <System.Xml.Serialization.XmlType("Smime")> _
    Public Class CSmimeSetting

#Region " コンストラクタ "

        ''' <summary>
        ''' On/Off switches default to "Off"; IsCondition and the other Is* properties treat every
        ''' value except exactly "Off" as on.
        ''' </summary>
        Private myCondition As String = "Off"
        Public Property Condition() As String
            Get
                Return myCondition
            End Get
            Set(ByVal Value As String)
                myCondition = Value
            End Set
        End Property

        Private myEnable As String = "Off"
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' The three allowed Signature values; the default is NotSign.
        ''' </summary>
        Public Const Signature_NotSign As String = "NotSign"
        Public Const Signature_Sign As String = "Sign"
        Public Const Signature_SelectWhenSending As String = "SelectWhenSending"

        Private mySignature As String = Signature_NotSign
        Public Property Signature() As String
            Get
                Return mySignature
            End Get
            Set(ByVal Value As String)
                mySignature = Value
            End Set
        End Property

        ''' <summary>
        ''' The eight allowed Encryption values; the field below defaults to 3DES.
        ''' </summary>
        Public Const Encryption_RC2_40 As String = "RC2_40"
        Public Const Encryption_RC2_64 As String = "RC2_64"
        Public Const Encryption_RC2_128 As String = "RC2_128"
        Public Const Encryption_DES As String = "DES"
        Public Const Encryption_3DES As String = "3DES"
        Public Const Encryption_AES_128 As String = "AES_128"
        Public Const Encryption_AES_192 As String = "AES_192"
        Public Const Encryption_AES_256 As String = "AES_256"

        Private myEncryption As String = Encryption_3DES
        Public Property Encryption() As String
            Get
                Return myEncryption
            End Get
            Set(ByVal Value As String)
                myEncryption = Value
            End Set
        End Property

        Private myUntrustedMail As String = "Off"
        Public Property UntrustedMail() As String
            Get
                Return myUntrustedMail
            End Get
            Set(ByVal Value As String)
                myUntrustedMail = Value
            End Set
        End Property

        Private myAutomaticObtain As String = "Off"
        Public Property AutomaticObtain() As String
            Get
                Return myAutomaticObtain
            End Get
            Set(ByVal Value As String)
                myAutomaticObtain = Value
            End Set
        End Property

        Private myPrintInfomation As String = "Off"
        Public Property PrintInfomation() As String
            Get
                Return myPrintInfomation
            End Get
            Set(ByVal Value As String)
                myPrintInfomation = Value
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


#End Region

#Region " メソッド "

        Public Function Copy() As CSmimeSetting
            Dim buf As CSmimeSetting = New CSmimeSetting
            With buf
                .Condition = Me.Condition
                .Enable = Me.Enable
                .Signature = Me.Signature
                .Encryption = Me.Encryption
                .UntrustedMail = Me.UntrustedMail
                .AutomaticObtain = Me.AutomaticObtain
                .PrintInfomation = Me.PrintInfomation
                ' The nested object is cloned so the copy does not share it with this instance.
                .VerificationStrength = Me.VerificationStrength.Copy
            End With
            Return buf
        End Function

        Overloads Function Equals(ByVal objInfo As CSmimeSetting) As Boolean
            With objInfo
                ' Case-sensitive comparison, stopping at the first difference; objInfo and each
                ' compared value must be non-Nothing.
                If Me.Condition.Equals(.Condition) = False Then Return False
                If Me.Enable.Equals(.Enable) = False Then Return False
                If Me.Signature.Equals(.Signature) = False Then Return False
                If Me.Encryption.Equals(.Encryption) = False Then Return False
                If Me.UntrustedMail.Equals(.UntrustedMail) = False Then Return False
                If Me.AutomaticObtain.Equals(.AutomaticObtain) = False Then Return False
                If Me.PrintInfomation.Equals(.PrintInfomation) = False Then Return False
                If Me.VerificationStrength.Equals(.VerificationStrength) = False Then Return False
            End With
            Return True
        End Function

#End Region

#Region " 追加プロパティ "

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsCondition() As Boolean
            Get
                ' Only the exact text "Off" reads as False. "", "on" or "True" read as True, and
                ' Nothing does too, because VB's string = treats Nothing like "". This is the
                ' reverse of the NTP getters, which require "On". The setter always writes one of
                ' the two canonical values.
                If myCondition = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    myCondition = "On"
                Else
                    myCondition = "Off"
                End If
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Same rule: any value other than exactly "Off" reads as enabled.
                If myEnable = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    myEnable = "On"
                Else
                    myEnable = "Off"
                End If
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsUntrustedMail() As Boolean
            Get
                ' Same rule as IsCondition for the untrusted-mail switch.
                If myUntrustedMail = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    myUntrustedMail = "On"
                Else
                    myUntrustedMail = "Off"
                End If
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAutomaticObtain() As Boolean
            Get
                ' Same rule as IsCondition for automatic certificate obtaining.
                If myAutomaticObtain = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    myAutomaticObtain = "On"
                Else
                    myAutomaticObtain = "Off"
                End If
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPrintInfomation() As Boolean
            Get
                ' Same rule as IsCondition for the print-information switch.
                If myPrintInfomation = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    myPrintInfomation = "On"
                Else
                    myPrintInfomation = "Off"
                End If
            End Set
        End Property

#End Region


    End Class

End Namespace
