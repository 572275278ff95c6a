Namespace UserAuth.Parameter

    ''' <summary>
    ''' Only DeviceAuthMethod, AuthNo, AuthDataSize, AuthData, CardType and BiometricAuthDeviceType
    ''' go to XML. The per-card AuthData* properties are XmlIgnore and exist only in memory.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CUserAuthData
        ''' <summary>
        ''' Read through its property by IsBiometric, IsCard and IsCardAuth, and through those by
        ''' every card check, both Au checks and the AuthDataType getter. String.Equals is ordinal
        ''' and case-sensitive, so a stored "cardauth" counts as neither card nor biometric.
        ''' </summary>
        Private myDeviceAuthMethod As String 'Device authentication method.
        Private myAuthNo As String 'Index.<byte of number>
        Private myAuthDataSize As String 'Size of authentication information.<byte of number>
        Private myAuthData As String 'Authentication information.<3n byte of hexadecimal(Setting "0" after if own by small number.)>
        ''' <summary>
        ''' Consulted only once IsCard is True, so under biometric auth any value here is ignored by
        ''' the Is* checks and by AuthDataType. The AuthDataType setter overwrites it on every
        ''' member, storing "" for Biometric and None.
        ''' </summary>
        Private myCardType As String 'Card Type
        ''' <summary>
        ''' Read only by IsAu101 and IsAu102, and only while IsBiometric is True. The AuthDataType
        ''' setter never writes it, so an earlier device type survives a switch to card auth and
        ''' back.
        ''' </summary>
        Private myBiometricAuthDeviceType As String 'Biometric Auth Device Type
        ''' <summary>
        ''' These twelve fields back the per-card properties. No code in this class reads them
        ''' except their own getters, so changing CardType or DeviceAuthMethod leaves them as they
        ''' were.
        ''' </summary>
        Private myAuthDataBio As String
        Private myAuthDataBioMatch As String
        Private myAuthDataMifare As String
        Private myAuthDataFelica As String
        Private myAuthDataFcfGeneric As String
        Private myAuthDataFcfCampus As String
        Private myAuthDataSsfc As String
        Private myAuthDataMifarePid As String
        Private myAuthDataLegicPid As String
        Private myAuthDataHidIClass As String
        Private myAuthDataHid As String
        Private myAuthDataFelicaPrivate As String

#Region "Method"
        Public Const DeviceAuthMethod_CardAuth As String = "CardAuth"
        Public Const DeviceAuthMethod_BiometricAuth As String = "BiometricAuth"
        ''' <summary>
        ''' No check in this class tests for this value, and the AuthDataType setter never writes
        ''' it. An object holding it gives False from IsCard, IsBiometric and IsCardAuth, and
        ''' AuthDataType reads None.
        ''' </summary>
        Public Const DeviceAuthMethod_Unidentified As String = "Unidentified"
#End Region

        ''' <summary>
        ''' These hold the same strings as DeviceAuthMethod_BiometricAuth and
        ''' DeviceAuthMethod_CardAuth, so either name matches the stored method.
        ''' </summary>
        Public Const METHOD_BIO As String = "BiometricAuth"
        ''' <summary>
        ''' The checks in this class compare only against the DeviceAuthMethod_* constants and never
        ''' read these two, so their text must stay identical for callers that use these names to
        ''' match.
        ''' </summary>
        Public Const METHOD_CARD As String = "CardAuth"
        ''' <summary>
        ''' CardType values, matched exactly by the Is* checks except IsFelicaPrivate.
        ''' </summary>
        Public Const CARD_FELICA As String = "Felica"
        ''' <summary>
        ''' Every card check except IsFelicaPrivate uses whole-string Equals, so values that share a
        ''' prefix stay apart. "Felica" does not match "FelicaPrivate", "Mifare" does not match
        ''' "MifarePid", and "Hid" does not match "HidIClass".
        ''' </summary>
        Public Const CARD_MIFARE As String = "Mifare"
        Public Const CARD_HID As String = "Hid"
        Public Const CARD_MIFAREPID As String = "MifarePid"
        Public Const CARD_LEGICPID As String = "LegicPid"
        Public Const CARD_SSFC As String = "Ssfc"
        Public Const CARD_FCFGENERAL As String = "FcfGeneral"
        Public Const CARD_FCFCAMPUS As String = "FcfCampus"
        Public Const CARD_HIDICLASS As String = "HidIClass"
        ''' <summary>
        ''' IsFelicaPrivate uppercases both sides, so a stored "felicaprivate" is also accepted. The
        ''' AuthDataType setter always writes this exact spelling.
        ''' </summary>
        Public Const CARD_FELICAPRIVATE As String = "FelicaPrivate"

        ''' <summary>
        ''' BiometricAuthDeviceType values, read only by IsAu101 and IsAu102.
        ''' </summary>
        Public Const BIO_AU101 As String = "Au101"
        ''' <summary>
        ''' Neither value affects AuthDataType, which returns Biometric for any device type,
        ''' including "".
        ''' </summary>
        Public Const BIO_AU102 As String = "Au102"

#Region "Constructor"
        ''' <summary>
        ''' Set the initial value of object.
        ''' </summary>
        ''' <remarks>
        ''' </remarks>
        Public Sub New()

            ' AuthDataSize starts as "0" while the other serialized fields start empty. The
            ' per-card AuthData* fields stay Nothing.
            Me.myDeviceAuthMethod = ""
            Me.myAuthNo = ""
            ' Because AuthDataSize starts as "0", a new object does not Equal one whose
            ' AuthDataSize was set to "", even when every other field matches.
            Me.myAuthDataSize = "0"
            Me.myAuthData = ""
            Me.myCardType = ""
            ' All six compared fields start non-Nothing, so Equals on a freshly built object
            ' cannot throw until a setter stores Nothing.
            Me.myBiometricAuthDeviceType = ""
        End Sub
#End Region

#Region "Copy"

        ''' <summary>
        ''' Make a copy of object.
        ''' </summary>
        ''' <returns>Returns CUserAuthData object.</returns>
        ''' <remarks>
        ''' </remarks>
        Public Function Copy() As CUserAuthData

            ' Only the six serialized fields are copied, and Equals compares only those six.
            ' Values in the AuthData* properties are not carried over.
            Dim obj As New CUserAuthData

            ' The new object starts from the constructor defaults, and all six fields are then
            ' overwritten through the setters. Since DeviceAuthMethod and CardType are both
            ' copied, the copy's AuthDataType matches the source's.
            With obj
                .DeviceAuthMethod = Me.DeviceAuthMethod
                .AuthNo = Me.AuthNo
                .AuthDataSize = Me.AuthDataSize
                .AuthData = Me.AuthData
                .CardType = Me.CardType
                ' A Nothing field is copied as Nothing. All earlier fields then match, so Equals
                ' between the copy and the source reaches that field and throws, whichever side
                ' calls it.
                .BiometricAuthDeviceType = Me.BiometricAuthDeviceType

            End With
            'Return Value
            Return obj

        End Function

#End Region

#Region "Equals"

        ''' <summary>
        ''' Compare two objects
        ''' </summary>
        ''' <param name="objInfo">CUserAuthData object</param>
        ''' <returns>Returns true if value of parameter is same for both of them, otherwise false.</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CUserAuthData) As Boolean

            ' Fields are compared exactly, in declaration order. objInfo must not be Nothing. A
            ' Nothing field in this object throws NullReferenceException, while a Nothing field in
            ' objInfo just gives False.
            Dim wInfo As CUserAuthData = objInfo

            ' String.Equals(String) is ordinal and case-sensitive, so "Mifare" against "mifare"
            ' gives False here, although IsFelicaPrivate ignores case. Each test runs only if
            ' every earlier field matched, so the first difference decides the result and later
            ' fields are not read.
            If (Not Me.DeviceAuthMethod.Equals(wInfo.DeviceAuthMethod)) Then
                Equals = False
            ElseIf (Not Me.AuthNo.Equals(wInfo.AuthNo)) Then
                Equals = False
            ElseIf (Not Me.AuthDataSize.Equals(wInfo.AuthDataSize)) Then
                Equals = False
            ElseIf (Not Me.AuthData.Equals(wInfo.AuthData)) Then
                Equals = False
            ElseIf (Not Me.CardType.Equals(wInfo.CardType)) Then
                Equals = False
            ElseIf (Not Me.BiometricAuthDeviceType.Equals(wInfo.BiometricAuthDeviceType)) Then
                Equals = False
            Else
                wInfo = Nothing
                ' True needs all six fields to match. For example, two objects built by the
                ' constructor and never changed compare equal.
                Equals = True
            End If
        End Function

#End Region

        Public Function IsCardAuth() As Boolean
            ' Gives the same answer as IsCard. A Nothing method falls to Case Else because VB
            ' compares Nothing as an empty string.
            Select Case Me.DeviceAuthMethod
                Case CUserAuthData.DeviceAuthMethod_CardAuth
                    Return True
                Case Else
                    ' Any other text reaches this branch, for example "BiometricAuth",
                    ' "Unidentified" or "".
                    Return False
            End Select
        End Function

#Region "AuthDataType"

        ''' <summary>
        ''' This is derived from DeviceAuthMethod and CardType and is not serialized. The getter
        ''' returns None when the method is empty or unknown, or when it is card auth with an
        ''' unmatched card type.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataType() As AuthDataTypeEnum
            Get
                ' Biometric is tested first, so CardType is ignored for biometric data. The card
                ' checks use exact, non-overlapping values, except IsFelicaPrivate, which ignores
                ' case.
                If Me.IsBiometric() Then
                    ' Trace: method "BiometricAuth" with CardType "Mifare" returns Biometric here,
                    ' and the leftover CardType is never read.
                    Return AuthDataTypeEnum.Biometric
                ElseIf Me.IsFelica() Then
                    Return AuthDataTypeEnum.Felica
                ElseIf Me.IsMifare() Then
                    Return AuthDataTypeEnum.Mifare
                ElseIf Me.IsHid() Then
                    ' With CardType "HidIClass", IsHid is False because Equals compares the whole
                    ' string, so the chain continues on to IsHidiClass.
                    Return AuthDataTypeEnum.Hid
                ElseIf Me.IsMifarePid() Then
                    Return AuthDataTypeEnum.MifarePid
                ElseIf Me.IsLegicPid() Then
                    Return AuthDataTypeEnum.LegicPid
                ElseIf Me.IsSsfc() Then
                    Return AuthDataTypeEnum.Ssfc
                ElseIf Me.IsFcfGeneral() Then
                    Return AuthDataTypeEnum.FcfGeneral
                ElseIf Me.IsFcfCampus() Then
                    Return AuthDataTypeEnum.FcfCampus
                ElseIf Me.IsHidiClass() Then
                    ' Trace for "CardAuth" with "HidIClass": the biometric check and the eight
                    ' card checks before this one all give False, and then this branch returns
                    ' HidIClass. Each card check calls IsCard again, so a full miss runs IsCard
                    ' ten times.
                    Return AuthDataTypeEnum.HidIClass
                ElseIf Me.IsFelicaPrivate() Then
                    ' FelicaPrivate is tested last. No earlier check accepts a FelicaPrivate value
                    ' in any letter case, so its case-insensitive test is never shadowed by
                    ' IsFelica.
                    Return AuthDataTypeEnum.FelicaPrivate
                Else
                    ' Reached for an empty or Nothing method, for "Unidentified", and for a method
                    ' that differs only in case, such as "cardauth". It is also reached for card
                    ' auth with a CardType that no check accepts, such as "Legic".
                    Return AuthDataTypeEnum.None
                End If
            End Get
            Set(ByVal Value As AuthDataTypeEnum)
                ' Every case writes both fields, so a previous card type never survives a change.
                ' AuthNo, the data fields and BiometricAuthDeviceType are left unchanged. For
                ' example, Mifare gives "CardAuth" and "Mifare", and None clears both to "".
                Select Case Value
                    ' Reading AuthDataType right after setting any member gives that member back,
                    ' because each case writes exactly the values its getter check accepts. A
                    ' number outside the enum, such as CType(99, AuthDataTypeEnum), matches no
                    ' Case and leaves both fields as they were.
                    Case CUserAuthData.AuthDataTypeEnum.Biometric
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_BiometricAuth
                        ' BiometricAuthDeviceType is kept, so IsAu101 or IsAu102 can return True
                        ' again as soon as the method is back to biometric.
                        Me.CardType = ""
                    Case CUserAuthData.AuthDataTypeEnum.Felica
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_FELICA
                    Case CUserAuthData.AuthDataTypeEnum.Mifare
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_MIFARE
                    Case CUserAuthData.AuthDataTypeEnum.Hid
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_HID
                    Case CUserAuthData.AuthDataTypeEnum.MifarePid
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_MIFAREPID
                    Case CUserAuthData.AuthDataTypeEnum.LegicPid
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_LEGICPID
                    Case CUserAuthData.AuthDataTypeEnum.Ssfc
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_SSFC
                    Case CUserAuthData.AuthDataTypeEnum.FcfGeneral
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_FCFGENERAL
                    Case CUserAuthData.AuthDataTypeEnum.FcfCampus
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_FCFCAMPUS
                    Case CUserAuthData.AuthDataTypeEnum.HidIClass
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_HIDICLASS
                    Case CUserAuthData.AuthDataTypeEnum.FelicaPrivate
                        Me.DeviceAuthMethod = CUserAuthData.DeviceAuthMethod_CardAuth
                        Me.CardType = CUserAuthData.CARD_FELICAPRIVATE
                    Case CUserAuthData.AuthDataTypeEnum.None
                        ' Empty strings, not Nothing, are stored here, so Equals called on this
                        ' object still cannot throw because of these two fields.
                        Me.DeviceAuthMethod = ""
                        Me.CardType = ""
                End Select
            End Set
        End Property

        Public Function IsBiometric() As Boolean
            ' The Nothing test runs first, so Equals is never called on a Nothing reference.
            If Me.DeviceAuthMethod Is Nothing OrElse Me.DeviceAuthMethod.Equals("") Then
                ' An empty method is treated the same as Nothing. The comparison below is ordinal,
                ' so "biometricauth" also gives False.
                IsBiometric = False
            ElseIf Me.DeviceAuthMethod.Equals(CUserAuthData.DeviceAuthMethod_BiometricAuth) Then
                IsBiometric = True
            Else
                IsBiometric = False
            End If
        End Function

        Public Function IsCard() As Boolean
            ' All ten card checks call this first, and AuthDataType calls those checks, so
            ' changing what this accepts changes all of them at once.
            If Me.DeviceAuthMethod Is Nothing OrElse Me.DeviceAuthMethod.Equals("") Then
                IsCard = False
            ElseIf Me.DeviceAuthMethod.Equals(CUserAuthData.DeviceAuthMethod_CardAuth) Then
                IsCard = True
            Else
                IsCard = False
            End If
        End Function

        Public Function IsFelica() As Boolean
            ' Each card check requires card auth first, so a CardType left over under biometric
            ' auth is not reported as a card.
            If IsCard() = False Then
                IsFelica = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsFelica = False
            ElseIf Me.CardType.Equals(CUserAuthData.CARD_FELICA) Then
                IsFelica = True
            Else
                IsFelica = False
            End If
        End Function

        Public Function IsMifare() As Boolean
            If IsCard() = False Then
                IsMifare = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsMifare = False
            ElseIf Me.CardType.Equals(CUserAuthData.CARD_MIFARE) Then
                IsMifare = True
            Else
                IsMifare = False
            End If
        End Function

        Public Function IsHid() As Boolean
            If IsCard() = False Then
                IsHid = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsHid = False
            ElseIf Me.CardType.Equals(CUserAuthData.CARD_HID) Then
                IsHid = True
            Else
                IsHid = False
            End If
        End Function

        Public Function IsMifarePid() As Boolean
            If IsCard() = False Then
                IsMifarePid = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsMifarePid = False
            ElseIf Me.CardType.Equals(CUserAuthData.CARD_MIFAREPID) Then
                IsMifarePid = True
            Else
                IsMifarePid = False
            End If
        End Function

        Public Function IsLegicPid() As Boolean
            If IsCard() = False Then
                IsLegicPid = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsLegicPid = False
            ElseIf Me.CardType.Equals(CUserAuthData.CARD_LEGICPID) Then
                IsLegicPid = True
            Else
                IsLegicPid = False
            End If
        End Function

        Public Function IsSsfc() As Boolean
            If IsCard() = False Then
                IsSsfc = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsSsfc = False
            ElseIf Me.CardType.Equals(CUserAuthData.CARD_SSFC) Then
                IsSsfc = True
            Else
                IsSsfc = False
            End If
        End Function

        Public Function IsFcfGeneral() As Boolean
            ' Matches CARD_FCFGENERAL only. The AuthDataFcfGeneric property is not read by this
            ' check and is not written by the AuthDataType setter.
            If IsCard() = False Then
                IsFcfGeneral = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsFcfGeneral = False
            ElseIf Me.CardType.Equals(CUserAuthData.CARD_FCFGENERAL) Then
                IsFcfGeneral = True
            Else
                IsFcfGeneral = False
            End If
        End Function

        Public Function IsFcfCampus() As Boolean
            If IsCard() = False Then
                IsFcfCampus = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsFcfCampus = False
            ElseIf Me.CardType.Equals(CUserAuthData.CARD_FCFCAMPUS) Then
                IsFcfCampus = True
            Else
                IsFcfCampus = False
            End If
        End Function

        Public Function IsAu101() As Boolean
            ' The Au checks require biometric auth, so a device type stored under card auth reads
            ' as neither.
            If Me.IsBiometric() = False Then
                IsAu101 = False
            ElseIf Me.BiometricAuthDeviceType Is Nothing OrElse Me.BiometricAuthDeviceType.Equals("") Then
                IsAu101 = False
            ElseIf Me.BiometricAuthDeviceType.Equals(CUserAuthData.BIO_AU101) Then
                IsAu101 = True
            Else
                IsAu101 = False
            End If
        End Function

        Public Function IsAu102() As Boolean
            ' With method "BiometricAuth" and device type "", both IsAu101 and IsAu102 return
            ' False while AuthDataType still reads Biometric.
            If Me.IsBiometric() = False Then
                IsAu102 = False
            ElseIf Me.BiometricAuthDeviceType Is Nothing OrElse Me.BiometricAuthDeviceType.Equals("") Then
                IsAu102 = False
            ElseIf Me.BiometricAuthDeviceType.Equals(CUserAuthData.BIO_AU102) Then
                IsAu102 = True
            Else
                IsAu102 = False
            End If
        End Function

        Public Function IsHidiClass() As Boolean
            ' The gate runs first, so a "HidIClass" value left behind after DeviceAuthMethod is
            ' set directly to biometric gives False here.
            If IsCard() = False Then
                IsHidiClass = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsHidiClass = False
            ElseIf Me.CardType.Equals(CUserAuthData.CARD_HIDICLASS) Then
                IsHidiClass = True
            Else
                IsHidiClass = False
            End If
        End Function

        Public Function IsFelicaPrivate() As Boolean
            If IsCard() = False Then
                IsFelicaPrivate = False
            ElseIf Me.CardType Is Nothing OrElse Me.CardType.Equals("") Then
                IsFelicaPrivate = False
            ElseIf Me.CardType.ToUpper.Equals(CUserAuthData.CARD_FELICAPRIVATE.ToUpper) Then
                IsFelicaPrivate = True
            Else
                IsFelicaPrivate = False
            End If
        End Function

#End Region

#Region "Properties"

        ''' <summary>
        ''' The setter stores any string, including Nothing, with no check against the
        ''' DeviceAuthMethod_* constants. A value outside them makes the object read as neither card
        ''' nor biometric.
        ''' </summary>
        Public Property DeviceAuthMethod() As String
            Get
                Return myDeviceAuthMethod
            End Get
            Set(ByVal Value As String)
                myDeviceAuthMethod = Value
            End Set
        End Property

        Public Property AuthNo() As String
            Get
                Return myAuthNo
            End Get
            Set(ByVal Value As String)
                myAuthNo = Value
            End Set
        End Property

        ''' <summary>
        ''' Kept as text, and this class never parses it or compares it with the length of AuthData,
        ''' so it does not keep the two in step.
        ''' </summary>
        Public Property AuthDataSize() As String
            Get
                Return myAuthDataSize
            End Get
            Set(ByVal Value As String)
                myAuthDataSize = Value
            End Set
        End Property

        Public Property AuthData() As String
            Get
                Return myAuthData
            End Get
            Set(ByVal Value As String)
                myAuthData = Value
            End Set
        End Property

        ''' <summary>
        ''' Setting CardType alone does not change DeviceAuthMethod, so "Mifare" stored here while
        ''' the method is "" still reads as AuthDataType None. The AuthDataType setter writes both
        ''' fields together.
        ''' </summary>
        Public Property CardType() As String
            Get
                Return myCardType
            End Get
            Set(ByVal Value As String)
                myCardType = Value
            End Set
        End Property

        ''' <summary>
        ''' Setting this does not switch the method, so IsAu101 and IsAu102 stay False until
        ''' DeviceAuthMethod is biometric.
        ''' </summary>
        Public Property BiometricAuthDeviceType() As String
            Get
                Return myBiometricAuthDeviceType
            End Get
            Set(ByVal Value As String)
                myBiometricAuthDeviceType = Value
            End Set
        End Property

        ''' <summary>
        ''' Not serialized, copied or compared.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataBio() As String
            Get
                ' Returns Nothing until set, because the constructor initializes none of the
                ' per-card fields.
                Return myAuthDataBio
            End Get
            Set(ByVal Value As String)
                myAuthDataBio = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataBioMatch() As String
            Get
                Return myAuthDataBioMatch
            End Get
            Set(ByVal Value As String)
                myAuthDataBioMatch = Value
            End Set
        End Property

        ''' <summary>
        ''' Switching AuthDataType from Mifare to Felica leaves this value in place, because nothing
        ''' in this class clears per-card data on a type change.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataMifare() As String
            Get
                Return myAuthDataMifare
            End Get
            Set(ByVal Value As String)
                myAuthDataMifare = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataFelica() As String
            Get
                Return myAuthDataFelica
            End Get
            Set(ByVal Value As String)
                myAuthDataFelica = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataFcfGeneric() As String
            Get
                Return myAuthDataFcfGeneric
            End Get
            Set(ByVal Value As String)
                myAuthDataFcfGeneric = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataFcfCampus() As String
            Get
                Return myAuthDataFcfCampus
            End Get
            Set(ByVal Value As String)
                myAuthDataFcfCampus = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataSsfc() As String
            Get
                Return myAuthDataSsfc
            End Get
            Set(ByVal Value As String)
                myAuthDataSsfc = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataMifarePid() As String
            Get
                Return myAuthDataMifarePid
            End Get
            Set(ByVal Value As String)
                myAuthDataMifarePid = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataLegicPid() As String
            Get
                Return myAuthDataLegicPid
            End Get
            Set(ByVal Value As String)
                myAuthDataLegicPid = Value
            End Set
        End Property

        ''' <summary>
        ''' Linked to CARD_HIDICLASS only by name: IsHidiClass reads CardType and never this value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataHidIClass() As String
            Get
                Return myAuthDataHidIClass
            End Get
            Set(ByVal Value As String)
                myAuthDataHidIClass = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataHid() As String
            Get
                Return myAuthDataHid
            End Get
            Set(ByVal Value As String)
                myAuthDataHid = Value
            End Set
        End Property

        ''' <summary>
        ''' The enum member, the card constant and this property all use FelicaPrivate, but no code
        ''' here links them, since AuthDataType reads only DeviceAuthMethod and CardType.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property AuthDataFelicaPrivate() As String
            Get
                Return myAuthDataFelicaPrivate
            End Get
            Set(ByVal Value As String)
                myAuthDataFelicaPrivate = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Members are numbered from 0, so Biometric is 0 and None is 3. An unassigned variable of
        ''' this type reads as Biometric, and adding a member in the middle renumbers every member
        ''' after it.
        ''' </summary>
        Public Enum AuthDataTypeEnum
            ''' <summary>
            ''' A variable of this type left at its default holds Biometric. Passing it to the
            ''' AuthDataType setter therefore switches the object to biometric auth and clears
            ''' CardType.
            ''' </summary>
            Biometric
            Felica
            Mifare
            None
            ''' <summary>
            ''' Converting to Integer gives Hid = 4 and FelicaPrivate = 11, so any code that stores
            ''' these numbers depends on this exact order.
            ''' </summary>
            Hid
            MifarePid
            LegicPid
            Ssfc
            FcfGeneral
            FcfCampus
            HidIClass
            FelicaPrivate
        End Enum
    End Class
End Namespace
