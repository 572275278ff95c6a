' Holds the administrator's device authentication choice as XML-serializable settings: a method
' string (card, biometric or none), card and biometric sub-settings, a printer-job-store switch
' and a load device name. The Is* predicates compare DeviceAuthMethod and CardAuthSetting.CardType
' with the public string constants. AuthDataType and AuthDataCardType2 run those predicates in a
' fixed order to turn the strings into one AuthDataTypeEnum value. Every card-type predicate first
' requires IsCard, so a card type is reported only while the method is "CardAuth". Copy builds a
' separate instance, copying the sub-settings through their own Copy, and Equals compares the
' fields one by one.
Option Strict On
Option Explicit On

Namespace AdminSetting.Permanent

    ''' <summary>
    ''' XmlType sets the serialized type name to "AuthDevice", so XmlSerializer output and input use
    ''' that name rather than the class name; renaming the class leaves the XML unchanged, but
    ''' editing this string does not.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="AuthDevice")> _
    Public Class CAuthDeviceSetting
        ''' <summary>
        ''' Starts empty, so a new instance is neither card nor biometric: IsCard, IsBiometric and
        ''' every card-type predicate return False until a method string is assigned.
        ''' </summary>
        Private myDeviceAuthMethod As String = ""                                '箱カード認証方法
        '                           ⇒"CardAuth":カード認証
        '                             "BiometricAuth":生態認証
        '                             "None":認証なし

        Private myCardAuthSetting As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CCardAuthSetting
        ''' <summary>
        ''' Also created at construction; Copy and Equals call into it without a null check, so
        ''' assigning Nothing through the property makes both throw.
        ''' </summary>
        Private myBiometricAuthSetting As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CBiometricAuthSetting
        ''' <summary>
        ''' The default "On" makes IsPrinterJobStoreMode read True on a new instance; this string,
        ''' not the Boolean view, is what XML serialization keeps.
        ''' </summary>
        Private myPrinterJobStoreMode As String = "On"
        ''' <summary>
        ''' Free-form name that no predicate in this class reads; it defaults to empty and is
        ''' carried over by Copy.
        ''' </summary>
        Private myLoadAuthDeviceName As String = ""

#Region "定数"

#Region "認証方法修飾子"
        ''' <summary>
        ''' DeviceAuthMethod values tested by IsCard, IsCardAuth and IsBiometric; the match is exact
        ''' and case-sensitive, so "cardauth" counts as no known method.
        ''' </summary>
        Public Const DeviceAuthMethod_CardAuth As String = "CardAuth"            ' カード認証
        Public Const DeviceAuthMethod_BiometricAuth As String = "BiometricAuth"  ' 生態認証
        Public Const DeviceAuthMethod_None As String = "None"                    ' 認証なし
#End Region

#Region "カード認証種別"
        ''' <summary>
        ''' Each card-type constant is matched against CardAuthSetting.CardType by exactly one
        ''' predicate, using ordinal, case-sensitive String.Equals.
        ''' </summary>
        Public Const CardType_Felica As String = "Felica"                        ' felica
        Public Const CardType_Mifare As String = "Mifare"                        ' mifare
        Public Const CardType_Hid As String = "Hid"                              ' HID
        Public Const CardType_MifarePid As String = "MifarePid"                  ' MifarePid
        Public Const CardType_LegicPid As String = "LegicPid"                    ' LegicPid
        Public Const CardType_Ssfc As String = "Ssfc"                            ' SSFC
        Public Const CardType_FcfGeneral As String = "FcfGeneral"                ' FCF
        Public Const CardType_FcfCampus As String = "FcfCampus"                  ' FCF(Campus)
        Public Const CardType_HidIClass As String = "HidIClass"                  ' HID iClass


#End Region

#End Region

        ''' <summary>
        ''' 認証方法
        ''' </summary>
        Public Property DeviceAuthMethod() As String
            Get
                Return myDeviceAuthMethod
            End Get
            Set(ByVal value As String)
                myDeviceAuthMethod = value
            End Set
        End Property

        ''' <summary>
        ''' カード認証設定
        ''' </summary>
        Public Property CardAuthSetting() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CCardAuthSetting
            Get
                Return myCardAuthSetting
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CCardAuthSetting)
                myCardAuthSetting = value
            End Set
        End Property

        ''' <summary>
        ''' 生態認証設定
        ''' </summary>
        Public Property BiometricAuthSetting() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CBiometricAuthSetting
            Get
                Return myBiometricAuthSetting
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter.CBiometricAuthSetting)
                myBiometricAuthSetting = value
            End Set
        End Property

        ''' <summary>
        ''' 印刷ジョブの保存
        ''' </summary>
        Public Property PrinterJobStoreMode() As String
            Get
                Return myPrinterJobStoreMode
            End Get
            Set(ByVal value As String)
                myPrinterJobStoreMode = value
            End Set
        End Property


        Public Property LoadAuthDeviceName() As String
            Get
                Return myLoadAuthDeviceName
            End Get
            Set(ByVal value As String)
                myLoadAuthDeviceName = value
            End Set
        End Property


        '------------------------------------------------------------
        ' CAuthDeviceSetting
        ' 機能：初期化
        ' 返り値を設定
        '（返り値,INTEGER, SUB)
        '   [セット値/機能]
        ' 備考：
        '------------------------------------------------------------
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Fills all five fields of a new instance. The two sub-settings are duplicated through
        ''' their own Copy rather than having their references assigned, while the strings are
        ''' assigned directly because .NET strings are immutable. Neither sub-setting may be Nothing
        ''' here, or the Copy call throws.
        ''' </summary>
        Public Function Copy() As CAuthDeviceSetting
            Dim temp As New CAuthDeviceSetting
            With temp
                .DeviceAuthMethod = Me.DeviceAuthMethod
                .CardAuthSetting = Me.CardAuthSetting.Copy
                .BiometricAuthSetting = Me.BiometricAuthSetting.Copy

                .PrinterJobStoreMode = Me.PrinterJobStoreMode

                .LoadAuthDeviceName = Me.LoadAuthDeviceName

            End With

            Return temp
        End Function

        ''' <summary>
        ''' Compares four fields in order and returns False at the first difference.
        ''' LoadAuthDeviceName is not compared, so two settings that differ only in it count as
        ''' equal. Strings are compared with ordinal String.Equals, so "On" differs from "on".
        ''' objInfo and this object's string fields must not be Nothing, since both are dereferenced
        ''' directly.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CAuthDeviceSetting) As Boolean

            With objInfo
                If Me.DeviceAuthMethod.Equals(.DeviceAuthMethod) = False Then Return False
                If Me.CardAuthSetting.Equals(.CardAuthSetting) = False Then Return False
                If Me.BiometricAuthSetting.Equals(.BiometricAuthSetting) = False Then Return False

                '・印刷ジョブの保存
                If Me.PrinterJobStoreMode.Equals(.PrinterJobStoreMode) = False Then Return False
            End With
            Return True
        End Function
        ''' <summary>
        ''' 本体カード認証時のみ
        ''' 印刷ジョブの保存
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPrinterJobStoreMode() As Boolean
            Get
                ' Only the exact string "On" reads as True; "Off", "on", an empty string or
                ' Nothing all read as False.
                If myPrinterJobStoreMode = "On" Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter writes only "On" or "Off", so after any write PrinterJobStoreMode
                ' holds one of those two strings. Because this property is XmlIgnore, only
                ' PrinterJobStoreMode reaches the XML, and this Boolean is a view over it.
                If value = False Then
                    myPrinterJobStoreMode = "Off"
                Else
                    myPrinterJobStoreMode = "On"
                End If
            End Set
        End Property


        ''' <summary>
        ''' The explicit values fix the numbering, with None at 11 rather than 0. A variable of this
        ''' type that was never assigned reads as 0, which is Biometric, not None.
        ''' </summary>
        Enum AuthDataTypeEnum
            Biometric = 0
            Felica = 1
            Mifare = 2
            Hid = 3
            MifarePid = 4
            LegicPid = 5
            Ssfc = 6
            FcfGeneral = 7
            FcfCampus = 8
            HidIClass = 9
            FelicaPrivate = 10  '「保存用」とあるcensus暗号化機能有効時のフェリカカードタイプ
            None = 11
        End Enum

        '------------------------------------------------------------
        ' AuthDataType 
        ' 機能：カード認証種別の設定を返す
        ' 返り値を設定
        '（返り値)
        '   [セット値/機能]
        ' 備考：
        '------------------------------------------------------------
        Public ReadOnly Property AuthDataType() As AuthDataTypeEnum
            Get
                ' The first match wins, so this order decides the result if more than one test is
                ' true. All but FelicaPrivate use this class's own checks, which require the
                ' matching DeviceAuthMethod. FelicaPrivate asks CardAuthSetting directly and does
                ' not pass through IsCard here.
                If Me.IsBiometric() Then
                    ' For "BiometricAuth" this returns Biometric at the first test, whatever
                    ' CardType holds, since every card predicate needs "CardAuth".
                    Return AuthDataTypeEnum.Biometric
                ElseIf Me.IsFelica() Then
                    Return AuthDataTypeEnum.Felica
                ElseIf Me.IsMifare() Then
                    ' Example: DeviceAuthMethod "CardAuth" with CardType "Mifare" fails
                    ' IsBiometric and IsFelica, then IsMifare is True and the getter returns
                    ' Mifare (2).
                    Return AuthDataTypeEnum.Mifare
                ElseIf Me.IsHid() Then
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
                ElseIf IsHidIClass() Then
                    Return AuthDataTypeEnum.HidIClass
                ElseIf CardAuthSetting.IsFelicaPrivate Then
                    Return AuthDataTypeEnum.FelicaPrivate
                Else
                    ' None is returned only when every test above, including the FelicaPrivate
                    ' one, is false.
                    Return AuthDataTypeEnum.None
                End If
            End Get
        End Property

        ''' <summary>
        ''' カード拡張時の認証種別設定を返します
        ''' </summary>
        ''' <returns>カード拡張が適用されている場合に有効です。カード拡張が適用されていな場合は、None を返します</returns>
        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property AuthDataCardType2() As AuthDataTypeEnum
            Get
                ' Unlike AuthDataType, this tests card before biometric. The order cannot change
                ' the result, because the two tests need different DeviceAuthMethod strings.
                If IsCard() Then
                    ' When card authentication is on but CanUseCardType2 is False, this If is
                    ' skipped and control reaches the final Return None.
                    If CardAuthSetting.CanUseCardType2 Then
                        ' Uses the same order as AuthDataType's card checks but reads the
                        ' second-card flags; FelicaPrivate2 is tested last, so any other flagged
                        ' second type wins over it.
                        If CardAuthSetting.IsFelica2 Then
                            Return AuthDataTypeEnum.Felica
                        ElseIf CardAuthSetting.IsMifare2 Then
                            Return AuthDataTypeEnum.Mifare
                        ElseIf CardAuthSetting.IsHid2 Then
                            Return AuthDataTypeEnum.Hid
                        ElseIf CardAuthSetting.IsMifarePid2 Then
                            Return AuthDataTypeEnum.MifarePid
                        ElseIf CardAuthSetting.IsLegicPid2 Then
                            Return AuthDataTypeEnum.LegicPid
                        ElseIf CardAuthSetting.IsSsfc2 Then
                            Return AuthDataTypeEnum.Ssfc
                        ElseIf CardAuthSetting.IsFcfGeneral2 Then
                            Return AuthDataTypeEnum.FcfGeneral
                        ElseIf CardAuthSetting.IsFcfCampus2 Then
                            Return AuthDataTypeEnum.FcfCampus
                        ElseIf CardAuthSetting.IsHidIClass2 Then
                            Return AuthDataTypeEnum.HidIClass
                        ElseIf CardAuthSetting.IsFelicaPrivate2 Then '「保存用」とあるcensus暗号化機能有効時のフェリカカードタイプ
                            Return AuthDataTypeEnum.FelicaPrivate
                        Else
                            Return AuthDataTypeEnum.None
                        End If
                    End If
                ElseIf IsBiometric() Then
                    ' A biometric setting is also reported as Biometric here, so AuthDataType and
                    ' AuthDataCardType2 agree for biometric authentication.
                    Return AuthDataTypeEnum.Biometric
                End If
                ' Reached for "None", empty, Nothing or unknown methods, and for card
                ' authentication without the second-type extension.
                Return AuthDataTypeEnum.None
            End Get
        End Property

#Region "生態認証"
        ''' <summary>
        ''' The Nothing and empty checks give the same False that the final comparison would give,
        ''' because the constant is the receiver and String.Equals(Nothing) is False; removing them
        ''' would not change the result.
        ''' </summary>
        Public Function IsBiometric() As Boolean
            If (DeviceAuthMethod Is Nothing) Then
                Return False
            ElseIf "".Equals(DeviceAuthMethod) Then
                Return False
            ElseIf DeviceAuthMethod_BiometricAuth.Equals(DeviceAuthMethod) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証種別:Felica"
        ''' <summary>
        ''' All the card-type predicates below follow these steps: require card authentication, then
        ''' require a non-empty CardType equal to this predicate's constant. For example, "CardAuth"
        ''' with "Felica" gives True, while the same CardType under "BiometricAuth" stops at the
        ''' first test with False. The constants are distinct, so at most one predicate is True for
        ''' a given CardType.
        ''' </summary>
        Public Function IsFelica() As Boolean
            If IsCard() = False Then
                Return False
            ElseIf CardAuthSetting Is Nothing Then
                Return False
            ElseIf (CardAuthSetting.CardType Is Nothing) Then
                Return False
            ElseIf "".Equals(CardAuthSetting.CardType) Then
                Return False
            ElseIf CardType_Felica.Equals(CardAuthSetting.CardType) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証種別:Mifare"
        ''' <summary>
        ''' The exact comparison keeps "Mifare" and "MifarePid" apart: CardType "MifarePid" makes
        ''' this False and IsMifarePid True.
        ''' </summary>
        Public Function IsMifare() As Boolean
            If IsCard() = False Then
                Return False
            ElseIf CardAuthSetting Is Nothing Then
                Return False
            ElseIf (CardAuthSetting.CardType Is Nothing) Then
                Return False
            ElseIf "".Equals(CardAuthSetting.CardType) Then
                Return False
            ElseIf CardType_Mifare.Equals(CardAuthSetting.CardType) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証種別:HID"
        ''' <summary>
        ''' CardType "HidIClass" does not satisfy this predicate; only IsHidIClass accepts it.
        ''' </summary>
        Public Function IsHid() As Boolean
            If IsCard() = False Then
                Return False
            ElseIf CardAuthSetting Is Nothing Then
                Return False
            ElseIf (CardAuthSetting.CardType Is Nothing) Then
                Return False
            ElseIf "".Equals(CardAuthSetting.CardType) Then
                Return False
            ElseIf CardType_Hid.Equals(CardAuthSetting.CardType) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証種別:MifarePid"
        Public Function IsMifarePid() As Boolean
            If IsCard() = False Then
                Return False
            ElseIf CardAuthSetting Is Nothing Then
                Return False
            ElseIf (CardAuthSetting.CardType Is Nothing) Then
                Return False
            ElseIf "".Equals(CardAuthSetting.CardType) Then
                Return False
            ElseIf CardType_MifarePid.Equals(CardAuthSetting.CardType) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証種別:LegicPid"
        Public Function IsLegicPid() As Boolean
            If IsCard() = False Then
                Return False
            ElseIf CardAuthSetting Is Nothing Then
                Return False
            ElseIf (CardAuthSetting.CardType Is Nothing) Then
                Return False
            ElseIf "".Equals(CardAuthSetting.CardType) Then
                Return False
            ElseIf CardType_LegicPid.Equals(CardAuthSetting.CardType) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証種別:Ssfc"
        Public Function IsSsfc() As Boolean
            If IsCard() = False Then
                Return False
            ElseIf CardAuthSetting Is Nothing Then
                Return False
            ElseIf (CardAuthSetting.CardType Is Nothing) Then
                Return False
            ElseIf "".Equals(CardAuthSetting.CardType) Then
                Return False
            ElseIf CardType_Ssfc.Equals(CardAuthSetting.CardType) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証種別:FcfGeneral"
        ''' <summary>
        ''' "FcfGeneral" and "FcfCampus" are separate values; each satisfies only its own predicate.
        ''' </summary>
        Public Function IsFcfGeneral() As Boolean
            If IsCard() = False Then
                Return False
            ElseIf CardAuthSetting Is Nothing Then
                Return False
            ElseIf (CardAuthSetting.CardType Is Nothing) Then
                Return False
            ElseIf "".Equals(CardAuthSetting.CardType) Then
                Return False
            ElseIf CardType_FcfGeneral.Equals(CardAuthSetting.CardType) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証種別:FcfCampus"
        Public Function IsFcfCampus() As Boolean
            If IsCard() = False Then
                Return False
            ElseIf CardAuthSetting Is Nothing Then
                Return False
            ElseIf (CardAuthSetting.CardType Is Nothing) Then
                Return False
            ElseIf "".Equals(CardAuthSetting.CardType) Then
                Return False
            ElseIf CardType_FcfCampus.Equals(CardAuthSetting.CardType) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証種別：HidIClass"
        ''' <summary>
        ''' AuthDataType tests this last among the card types, just before the FelicaPrivate check.
        ''' </summary>
        Public Function IsHidIClass() As Boolean
            If IsCard() = False Then
                Return False
            ElseIf (CardAuthSetting.CardType Is Nothing) Then
                Return False
            ElseIf "".Equals(CardAuthSetting.CardType) Then
                Return False
            ElseIf CardType_HidIClass.Equals(CardAuthSetting.CardType) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

#Region "認証方法:Card"
        ''' <summary>
        ''' IsCard gates every card-type predicate and the card branch of AuthDataCardType2; it is
        ''' True only for the exact string "CardAuth".
        ''' </summary>
        Public Function IsCard() As Boolean
            If (DeviceAuthMethod Is Nothing) Then
                Return False
            ElseIf "".Equals(DeviceAuthMethod) Then
                Return False
            ElseIf DeviceAuthMethod_CardAuth.Equals(DeviceAuthMethod) Then
                Return True
            Else
                Return False
            End If
        End Function
#End Region

        ''' <summary>
        ''' Gives the same answer as IsCard for Nothing, empty and exact "CardAuth" values, because
        ''' Select Case treats Nothing as an empty string and does not throw. Its string match
        ''' follows the project's Option Compare setting, whereas IsCard always uses ordinal
        ''' String.Equals.
        ''' </summary>
        Public Function IsCardAuth() As Boolean
            Select Case DeviceAuthMethod
                Case DeviceAuthMethod_CardAuth
                    Return True
                Case Else
                    Return False
            End Select
        End Function
    End Class
End Namespace
