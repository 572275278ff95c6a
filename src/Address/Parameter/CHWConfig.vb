' Defines XML-serializable settings objects. They cover FTP and IP-address fax endpoints, an
' Internet fax target and capability, header and footer stamping, horizontal shift, image
' adjustment, print positioning, trimming and side selection. Values are held as strings or as
' nested objects in private fields behind plain properties, which is the shape XmlSerializer reads
' and writes. Several classes add XmlIgnore Boolean views that convert the stored text with CBool
' and CStr. Every class has a Copy that builds a new instance and calls Copy on nested objects,
' and a typed Equals that compares field by field and returns False at the first difference. Most
' classes add SetDefault to reset values in place, and three add GetKeyString, which joins
' selected fields with CRLF into one text.
Imports System.Text
Imports System.Xml
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Common.Parameter

Namespace Address.Parameter

	''' <summary>
	''' XmlType gives the serialized type the name FtpServerMode. All eight values are strings,
	''' including the port and the three flags, so the XML carries them as text such as "21" and
	''' "False".
	''' </summary>
	<System.Xml.Serialization.XmlType(TypeName:="FtpServerMode")> _
	Public Class CFtpServerMode
		Private myUser As String = ""
		Private myPassword As String = ""
		Private myFolder As String = ""
		Private myAddress As String = ""
		''' <summary>
		''' Port starts as "21", and SetDefault writes the same text, so the two places must be
		''' changed together.
		''' </summary>
		Private myPortNo As String = "21"
		''' <summary>
		''' Flags hold the text CStr gives for a Boolean, "False" or "True", which IsProxy,
		''' IsAnonymous and IsPassive parse back with CBool.
		''' </summary>
		Private myProxy As String = CStr(False)
		Private myAnonymous As String = CStr(False)
		Private myPassive As String = CStr(False)

        Public Property User As String
            Get
                Return myUser
            End Get
            Set(value As String)
                myUser = value
            End Set
        End Property
        Public Property Password As String
            Get
                Return myPassword
            End Get
            Set(value As String)
                myPassword = value
            End Set
        End Property
        Public Property Folder As String
            Get
                Return myFolder
            End Get
            Set(value As String)
                myFolder = value
            End Set
        End Property
        Public Property Address As String
            Get
                Return myAddress
            End Get
            Set(value As String)
                myAddress = value
            End Set
        End Property
        Public Property PortNo As String
            Get
                Return myPortNo
            End Get
            Set(value As String)
                myPortNo = value
            End Set
        End Property
        Public Property Proxy As String
            Get
                Return myProxy
            End Get
            Set(value As String)
                myProxy = value
            End Set
        End Property
        Public Property Anonymous As String
            Get
                Return myAnonymous
            End Get
            Set(value As String)
                myAnonymous = value
            End Set
        End Property
        Public Property Passive As String
            Get
                Return myPassive
            End Get
            Set(value As String)
                myPassive = value
            End Set
        End Property

        ''' <summary>
        ''' Assigns every field through its property into a fresh instance. Strings are immutable,
        ''' so sharing them gives an independent copy. A field added to the class must also be added
        ''' here, to Equals, to SetDefault and, if it belongs in the key, to GetKeyString.
        ''' </summary>
        Public Function Copy() As CFtpServerMode
            Dim Temp As New CFtpServerMode
            With Temp
                .User = Me.User
                .Password = Me.Password
                .Folder = Me.Folder
                .Address = Me.Address
                .PortNo = Me.PortNo
                .Proxy = Me.Proxy
                .Anonymous = Me.Anonymous
                .Passive = Me.Passive
            End With

            Return Temp
        End Function

        ''' <summary>
        ''' Overloads, not Overrides: this is chosen only when the argument is typed CFtpServerMode.
        ''' Calls through Object, List.Contains or dictionary lookups still use reference equality,
        ''' and GetHashCode is unchanged. objInfo must not be Nothing, and neither may the text
        ''' fields on this side, or the member access throws NullReferenceException.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFtpServerMode) As Boolean
            With objInfo
                ' Text fields compare ordinally and case-sensitively, so a folder "Data" does not
                ' match "data".
                If Not Me.User.Equals(.User) Then
                    Return False
                End If
                If Not Me.Password.Equals(.Password) Then
                    Return False
                End If
                If Not Me.Folder.Equals(.Folder) Then
                    Return False
                End If
                If Not Me.Address.Equals(.Address) Then
                    Return False
                End If
                If Not Me.PortNo.Equals(.PortNo) Then
                    Return False
                End If
                ' Flags compare by parsed value, not by text. "true" and "True" both parse to True
                ' and match here, but text CBool cannot read, such as an empty string, throws
                ' InvalidCastException.
                If Not Me.IsProxy.Equals(.IsProxy) Then
                    Return False
                End If
                If Not Me.IsAnonymous.Equals(.IsAnonymous) Then
                    Return False
                End If
                If Not Me.IsPassive.Equals(.IsPassive) Then
                    Return False
                End If
            End With

            Return True
        End Function

        ''' <summary>
        ''' Hidden from XML so the flag is serialized once, through Proxy. The getter parses the
        ''' stored text with CBool, and the setter stores CStr(value), which normalises it to "True"
        ''' or "False".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsProxy As Boolean
            Get
                Return CBool(myProxy)
            End Get
            Set(value As Boolean)
                myProxy = CStr(value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAnonymous As Boolean
            Get
                Return CBool(myAnonymous)
            End Get
            Set(value As Boolean)
                myAnonymous = CStr(value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPassive As Boolean
            Get
                Return CBool(myPassive)
            End Get
            Set(value As Boolean)
                myPassive = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' Resets in place to the same values as the field initializers, so any holder of this
        ''' instance sees the reset.
        ''' </summary>
        Public Sub SetDefault()
            myUser = ""
            myPassword = ""
            myFolder = ""
            myAddress = ""
            myPortNo = "21"
            myProxy = CStr(False)
            myAnonymous = CStr(False)
            myPassive = CStr(False)
        End Sub

        ''' <summary>
        ''' Builds a key from all eight fields in the order address, port, folder, user, password,
        ''' proxy, anonymous, passive, each followed by CRLF. With address "srv", port "21" and the
        ''' rest at defaults, the lines are "srv", "21", three empty lines, then "False" three
        ''' times, each ending in CRLF.
        ''' </summary>
        Public Function GetKeyString() As String
            Dim sb As New StringBuilder

            sb.Append(myAddress)
            sb.Append(vbCrLf)
            sb.Append(myPortNo)
            sb.Append(vbCrLf)
            sb.Append(myFolder)
            sb.Append(vbCrLf)
            sb.Append(myUser)
            sb.Append(vbCrLf)
            ' The password is part of the key text, so two entries that differ only in password
            ' give different keys.
            sb.Append(myPassword)
            sb.Append(vbCrLf)
            ' Flags are appended as stored text, so "true" and "True" give different keys here
            ' even though Equals treats them as the same.
            sb.Append(myProxy)
            sb.Append(vbCrLf)
            sb.Append(myAnonymous)
            sb.Append(vbCrLf)
            sb.Append(myPassive)
            sb.Append(vbCrLf)

            Return sb.ToString
        End Function
    End Class


    '/===============================================================================================

    <System.Xml.Serialization.XmlType(TypeName:="HeaderFooter")> _
    Public Class CHeaderFooter
        ''' <summary>
        ''' Starts empty, while the five other fields start as new nested objects, so Copy and
        ''' Equals can call into them on a fresh instance.
        ''' </summary>
        Private myStringCharacter As String = ""
        Private myDistributionNumber As New CDistributionNumber
        Private myDateTime As New CDateTime
        Private myUserTrackName As New CUserTrackName
        Private mySerialNumber As New CSerialNumber
        Private myJobNumber As New CJobNumber

        Public Property StringCharacter As String
            Get
                Return myStringCharacter
            End Get
            Set(value As String)
                myStringCharacter = value
            End Set
        End Property
        Public Property DistributionNumber As CDistributionNumber
            Get
                Return myDistributionNumber
            End Get
            Set(value As CDistributionNumber)
                myDistributionNumber = value
            End Set
        End Property
        Public Property DateTime As CDateTime
            Get
                Return myDateTime
            End Get
            Set(value As CDateTime)
                myDateTime = value
            End Set
        End Property
        Public Property UserTrackName As CUserTrackName
            Get
                Return myUserTrackName
            End Get
            Set(value As CUserTrackName)
                myUserTrackName = value
            End Set
        End Property
        Public Property SerialNumber As CSerialNumber
            Get
                Return mySerialNumber
            End Get
            Set(value As CSerialNumber)
                mySerialNumber = value
            End Set
        End Property
        Public Property JobNumber As CJobNumber
            Get
                Return myJobNumber
            End Get
            Set(value As CJobNumber)
                myJobNumber = value
            End Set
        End Property
        ''' <summary>
        ''' The text field is shared, since strings are immutable. Each nested object is replaced by
        ''' what its own Copy returns, not by the same reference, so the copy does not hold the
        ''' source's nested instances.
        ''' </summary>
        Public Function Copy() As CHeaderFooter
            Dim Temp As New CHeaderFooter
            With Temp
                .StringCharacter = StringCharacter
                .DistributionNumber = DistributionNumber.Copy()
                .DateTime = DateTime.Copy()
                .UserTrackName = UserTrackName.Copy()
                .SerialNumber = SerialNumber.Copy()
                .JobNumber = JobNumber.Copy()
            End With

            Return Temp
        End Function
        ''' <summary>
        ''' Compares StringCharacter ordinally, then delegates to each nested object's Equals in
        ''' declaration order, returning False at the first mismatch. objInfo and every nested
        ''' member on this side must be non-Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHeaderFooter) As Boolean
            With objInfo
                If Not Me.StringCharacter.Equals(.StringCharacter) Then
                    Return False
                End If
                If Not Me.DistributionNumber.Equals(.DistributionNumber) Then
                    Return False
                End If
                If Not Me.DateTime.Equals(.DateTime) Then
                    Return False
                End If
                If Not Me.UserTrackName.Equals(.UserTrackName) Then
                    Return False
                End If
                If Not Me.SerialNumber.Equals(.SerialNumber) Then
                    Return False
                End If
                If Not Me.JobNumber.Equals(.JobNumber) Then
                    Return False
                End If
            End With

            Return True
        End Function

    End Class

    '/===============================================================================================
    Public Class CHeaderFooterStamp
        ''' <summary>
        ''' Enable starts as "" rather than "Off". IsEnable reads both as False, but Equals treats
        ''' them as different until SetDefault or the IsEnable setter writes "Off".
        ''' </summary>
        Private myEnable As String = ""
        Private myHeaderFooterID As String = ""
        Private myOnly1stPage As String = ""
        Private myColor As String = ""
        Private myCharacterSize As String = ""

        ''' <summary>
        ''' Enable is meant to hold one of these two texts. IsEnable maps them to a Boolean, and
        ''' only "On" counts as enabled.
        ''' </summary>
        Public Const ComOnOffEnabledOff As String = "Off"
        Public Const ComOnOffEnabledOn As String = "On"

        ''' <summary>
        ''' Texts intended for CharacterSize. The setter takes any string, and nothing in this class
        ''' checks the value against these.
        ''' </summary>
        Public Const ComCharacterSizePoint6 As String = "Point6"
        Public Const ComCharacterSizePoint8 As String = "Point8"
        Public Const ComCharacterSizePoint10 As String = "Point10"
        Public Const ComCharacterSizePoint12 As String = "Point12"
        Public Const ComCharacterSizePoint14 As String = "Point14"
        Public Const ComCharacterSizePoint18 As String = "Point18"

        ''' <summary>
        ''' The four nested objects start non-Nothing so Copy and Equals can call straight into
        ''' them.
        ''' </summary>
        Private myDistributionNumberInf As New CDistributionNumberInf
        Private myDateTimeInf As New CDateTimeInf

        Private myHeader As New CHeaderFooter
        Private myFooter As New CHeaderFooter

        Public Property Enable As String
            Get
                Return myEnable
            End Get
            Set(value As String)
                myEnable = value
            End Set
        End Property
        Public Property HeaderFooterID As String
            Get
                Return myHeaderFooterID
            End Get
            Set(value As String)
                myHeaderFooterID = value
            End Set
        End Property
        Public Property Only1stPage As String
            Get
                Return myOnly1stPage
            End Get
            Set(value As String)
                myOnly1stPage = value
            End Set
        End Property
        Public Property Color As String
            Get
                Return myColor
            End Get
            Set(value As String)
                myColor = value
            End Set
        End Property
        Public Property CharacterSize As String
            Get
                Return myCharacterSize
            End Get
            Set(value As String)
                myCharacterSize = value
            End Set
        End Property
        Public Property DistributionNumberInf As CDistributionNumberInf
            Get
                Return myDistributionNumberInf
            End Get
            Set(value As CDistributionNumberInf)
                myDistributionNumberInf = value
            End Set
        End Property
        Public Property DateTimeInf As CDateTimeInf
            Get
                Return myDateTimeInf
            End Get
            Set(value As CDateTimeInf)
                myDateTimeInf = value
            End Set
        End Property
        Public Property Header As CHeaderFooter
            Get
                Return myHeader
            End Get
            Set(value As CHeaderFooter)
                myHeader = value
            End Set
        End Property
        Public Property Footer As CHeaderFooter
            Get
                Return myFooter
            End Get
            Set(value As CHeaderFooter)
                myFooter = value
            End Set
        End Property
        ''' <summary>
        ''' Copies the five text settings and replaces the four nested objects with their Copy
        ''' results, so the copy's Header and Footer are not the source's instances.
        ''' </summary>
        Public Function Copy() As CHeaderFooterStamp
            Dim Temp As New CHeaderFooterStamp
            With Temp
                .Enable = Enable
                .HeaderFooterID = HeaderFooterID
                .Only1stPage = Only1stPage
                .Color = Color
                .CharacterSize = CharacterSize
                .DistributionNumberInf = DistributionNumberInf.Copy()
                .DateTimeInf = DateTimeInf.Copy()
                .Header = Header.Copy()
                .Footer = Footer.Copy()
            End With

            Return Temp
        End Function
        ''' <summary>
        ''' Text fields compare ordinally, so Enable "" and "Off" differ here even though IsEnable
        ''' is False for both. The nested comparisons run last, each through its own type's Equals.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHeaderFooterStamp) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                If Not Me.HeaderFooterID.Equals(.HeaderFooterID) Then
                    Return False
                End If
                If Not Me.Only1stPage.Equals(.Only1stPage) Then
                    Return False
                End If
                If Not Me.Color.Equals(.Color) Then
                    Return False
                End If
                If Not Me.CharacterSize.Equals(.CharacterSize) Then
                    Return False
                End If
                If Not Me.DistributionNumberInf.Equals(.DistributionNumberInf) Then
                    Return False
                End If
                If Not Me.DateTimeInf.Equals(.DateTimeInf) Then
                    Return False
                End If
                If Not Me.Header.Equals(.Header) Then
                    Return False
                End If
                If Not Me.Footer.Equals(.Footer) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' Not serialized. Only the exact text "On" reads as True; "on", "" and "True" all read as
        ''' False. The setter writes "Off" for False and "On" for True, which normalises whatever
        ''' text was there.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable As Boolean
            Get
                If (myEnable = ComOnOffEnabledOn) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If (value = False) Then
                    myEnable = ComOnOffEnabledOff
                Else
                    myEnable = ComOnOffEnabledOn
                End If
            End Set
        End Property
        ''' <summary>
        ''' Resets only Enable to "Off". ID, first-page flag, colour, size and all nested objects
        ''' keep their current values.
        ''' </summary>
        Public Sub SetDefault()
            myEnable = ComOnOffEnabledOff
        End Sub
    End Class
    '/===============================================================================================

    <System.Xml.Serialization.XmlType(TypeName:="Horizontal")> _
    Public Class CHorizontal
        ''' <summary>
        ''' Here Enable is Boolean text read by CBool, unlike the On/Off text in CHeaderFooterStamp,
        ''' so it starts as "False".
        ''' </summary>
        Private myEnable As String = CStr(False)
        Private myDirection As String = ""
        Private myValue As String = ""

        ''' <summary>
        ''' Texts intended for Direction. The setter does not check them.
        ''' </summary>
        Public Const ComHorizontalDirectionLeft As String = "Left"
        Public Const ComHorizontalDirectionRight As String = "Right"

        Public Property Enable As String
            Get
                Return myEnable
            End Get
            Set(value As String)
                myEnable = value
            End Set
        End Property
        Public Property Direction As String
            Get
                Return myDirection
            End Get
            Set(value As String)
                myDirection = value
            End Set
        End Property
        Public Property Value As String
            Get
                Return myValue
            End Get
            Set(value As String)
                myValue = value
            End Set
        End Property

        ''' <summary>
        ''' All three fields are strings, so assigning them gives an independent copy.
        ''' </summary>
        Public Function Copy() As CHorizontal
            Dim Temp As New CHorizontal
            With Temp
                .Enable = Enable
                .Direction = Direction
                .Value = Value
            End With

            Return Temp
        End Function
        ''' <summary>
        ''' Enable compares by parsed Boolean and Direction by exact text. Value compares as a
        ''' number when both sides are numeric, otherwise as exact text. objInfo must not be
        ''' Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHorizontal) As Boolean
            With objInfo
                If Not IsEnable.Equals(.IsEnable) Then
                    Return False
                End If
                If Not Direction.Equals(.Direction) Then
                    Return False
                End If

                ' And evaluates both IsNumeric calls, without short-circuit. IsNumeric and CDbl
                ' both follow the current culture's number format, so the decimal separator that
                ' counts as numeric depends on the machine's culture.
                If (IsNumeric(Value) = True _
                    And IsNumeric(.Value) = True) Then

                    Dim tmpValue1 As Double = CDbl(Value)
                    Dim tmpValue2 As Double = CDbl(.Value)

                    ' Both numbers are rendered with Double.ToString before comparing. "1.50" and
                    ' "1.5" both give "1.5" and match, and "+3" matches "3", while "1.5" against
                    ' "" takes the text branch below and differs.
                    If Not (tmpValue1.ToString.Equals(tmpValue2.ToString)) Then
                        Return False
                    End If

                Else
                    ' Text branch, used when either side is not numeric. An empty Value equals
                    ' only another empty Value, and the match is case-sensitive.
                    If Not Value.Equals(.Value) Then
                        Return False
                    End If
                End If

            End With

            Return True
        End Function

        ''' <summary>
        ''' Same values as the field initializers, applied in place.
        ''' </summary>
        Public Sub SetDefault()
            myEnable = CStr(False)
            myDirection = ""
            myValue = ""
        End Sub
        ''' <summary>
        ''' Equals calls this getter on both sides. CBool throws InvalidCastException when Enable
        ''' holds text that is neither a Boolean word nor a number, such as "", and reads "1" as
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable As Boolean
            Get
                Return CBool(myEnable)
            End Get
            Set(value As Boolean)
                myEnable = CStr(value)
            End Set
        End Property
    End Class
    '/===============================================================================================
    <System.Xml.Serialization.XmlType(TypeName:="IfaxCapability")> _
    Public Class CIfaxCapability
        Private myCapability As New CCapability

        ''' <summary>
        ''' Sole setting. It starts as a new instance so Copy, Equals and SetDefault can call it
        ''' directly.
        ''' </summary>
        Public Property Capability As CCapability
            Get
                Return myCapability
            End Get
            Set(value As CCapability)
                myCapability = value
            End Set
        End Property

        ''' <summary>
        ''' Replaces Capability with what its own Copy returns rather than sharing the reference.
        ''' </summary>
        Public Function Copy() As CIfaxCapability
            Dim Temp As New CIfaxCapability
            With Temp
                .Capability = Capability.Copy()
            End With

            Return Temp
        End Function

        ''' <summary>
        ''' Delegates entirely to the nested Capability's Equals. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIfaxCapability) As Boolean
            With objInfo
                If Not Capability.Equals(.Capability) Then
                    Return False
                End If
            End With

            Return True
        End Function
        ''' <summary>
        ''' Resets the existing Capability in place instead of creating a new one, so any reference
        ''' to it obtained earlier is reset too.
        ''' </summary>
        Public Sub SetDefault()
            myCapability.SetDefault()
        End Sub


    End Class

    ' /===============================================================================================
    <System.Xml.Serialization.XmlType(TypeName:="IfaxMode")> _
    Public Class CIfaxMode
        Private myToInfo As String = ""
        ''' <summary>
        ''' ToInfo is serialized as an element named To, not ToInfo.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="To")> _
        Public Property ToInfo As String
            Get
                Return myToInfo
            End Get
            Set(value As String)
                myToInfo = value
            End Set
        End Property

        Public Function Copy() As CIfaxMode
            Dim Temp As New CIfaxMode
            With Temp
                .ToInfo = ToInfo
            End With

            Return Temp
        End Function
        ''' <summary>
        ''' Ordinal, case-sensitive comparison of the single text. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIfaxMode) As Boolean
            With objInfo
                If Not Me.ToInfo.Equals(.ToInfo) Then
                    Return False
                End If
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myToInfo = ""
        End Sub

        ''' <summary>
        ''' The key is the single destination text plus CRLF. ToInfo "dest" gives "dest" followed by
        ''' CRLF, and an empty ToInfo gives CRLF alone.
        ''' </summary>
        Public Function GetKeyString() As String
            Dim Temp As String = ""

            Temp = myToInfo & vbCrLf

            Return Temp
        End Function
    End Class

    ' /===============================================================================================

    <System.Xml.Serialization.XmlType(TypeName:="ImageAdjust")> _
    Public Class CImageAdjust
        ''' <summary>
        ''' Numeric adjustments are signed integer texts that default to "0". AutoExpo is Boolean
        ''' text parsed by IsAutoExpo.
        ''' </summary>
        Private myAutoExpo As String = CStr(False)
        Private myBrightness As String = "0"
        Private myContrast As String = "0"
        Private mySaturation As String = "0"
        Private myRed As String = "0"
        Private myGreen As String = "0"
        Private myBlue As String = "0"
        Private myHue As String = "0"
        Private myDensity As String = "0"
        Private myMonochromeDensity As String = "0"
        ''' <summary>
        ''' The initializer uses a Const declared further down. Consts are compile-time values, so
        ''' declaration order does not matter.
        ''' </summary>
        Private myGroundAdjustmentMode As String = GROUNDADJUSTMENTMODE_BACKGROUNDREMOVAL
        Private myBackGroundDensity As String = "0"
        Private mySharpness As String = "0"
        ''' <summary>
        ''' Only nested object here. It starts non-Nothing and is reset in place by SetDefault.
        ''' </summary>
        Private myBalance As New CBalance
        ''' <summary>
        ''' Defaults to "Tone" here and in SetDefault, and there is no constant for it, so both
        ''' places must change together.
        ''' </summary>
        Private myCreateMode As String = "Tone"

        ''' <summary>
        ''' Named texts "-9" through "9" for Density. The properties accept any string, and no code
        ''' in this class checks a value against these.
        ''' </summary>
        Public Const Density_D9 As String = "-9"
        Public Const Density_D8 As String = "-8"
        Public Const Density_D7 As String = "-7"
        Public Const Density_D6 As String = "-6"
        Public Const Density_D5 As String = "-5"
        Public Const Density_D4 As String = "-4"
        Public Const Density_D3 As String = "-3"
        Public Const Density_D2 As String = "-2"
        Public Const Density_D1 As String = "-1"
        Public Const Density_N As String = "0"
        Public Const Density_L1 As String = "1"
        Public Const Density_L2 As String = "2"
        Public Const Density_L3 As String = "3"
        Public Const Density_L4 As String = "4"
        Public Const Density_L5 As String = "5"
        Public Const Density_L6 As String = "6"
        Public Const Density_L7 As String = "7"
        Public Const Density_L8 As String = "8"
        Public Const Density_L9 As String = "9"

        ''' <summary>
        ''' Background density uses the same "-9" to "9" texts under separate names. Nothing here
        ''' checks BackGroundDensity against them.
        ''' </summary>
        Public Const BackDensity_Reserve_M9 As String = "-9"
        Public Const BackDensity_Reserve_M8 As String = "-8"
        Public Const BackDensity_Reserve_M7 As String = "-7"
        Public Const BackDensity_Reserve_M6 As String = "-6"
        Public Const BackDensity_Reserve_M5 As String = "-5"
        Public Const BackDensity_D4 As String = "-4"
        Public Const BackDensity_D3 As String = "-3"
        Public Const BackDensity_D2 As String = "-2"
        Public Const BackDensity_D1 As String = "-1"
        Public Const BackDensity_N As String = "0"
        Public Const BackDensity_L1 As String = "1"
        Public Const BackDensity_L2 As String = "2"
        Public Const BackDensity_L3 As String = "3"
        Public Const BackDensity_L4 As String = "4"
        Public Const BackDensity_L5 As String = "5"
        Public Const BackDensity_L6 As String = "6"
        Public Const BackDensity_Reserve_P7 As String = "7"
        Public Const BackDensity_Reserve_P8 As String = "8"
        Public Const BackDensity_Reserve_P9 As String = "9"

        ''' <summary>
        ''' Brightness texts covering the same "-9" to "9" range, again not enforced by the setter.
        ''' </summary>
        Public Const Brightness_M9 As String = "-9"
        Public Const Brightness_M8 As String = "-8"
        Public Const Brightness_M7 As String = "-7"
        Public Const Brightness_M6 As String = "-6"
        Public Const Brightness_M5 As String = "-5"
        Public Const Brightness_M4 As String = "-4"
        Public Const Brightness_M3 As String = "-3"
        Public Const Brightness_M2 As String = "-2"
        Public Const Brightness_M1 As String = "-1"
        Public Const Brightness_0 As String = "0"
        Public Const Brightness_P1 As String = "1"
        Public Const Brightness_P2 As String = "2"
        Public Const Brightness_P3 As String = "3"
        Public Const Brightness_P4 As String = "4"
        Public Const Brightness_P5 As String = "5"
        Public Const Brightness_P6 As String = "6"
        Public Const Brightness_P7 As String = "7"
        Public Const Brightness_P8 As String = "8"
        Public Const Brightness_P9 As String = "9"

        ''' <summary>
        ''' The two GroundAdjustmentMode texts named in this class. The first is the default used by
        ''' the field initializer and by SetDefault.
        ''' </summary>
        Public Const GROUNDADJUSTMENTMODE_BACKGROUNDREMOVAL As String = "BackgroundRemoval"
        Public Const GROUNDADJUSTMENTMODE_COLORGROUNDREMOVAL As String = "ColorGroundRemoval"

        Public Property AutoExpo As String
            Get
                Return myAutoExpo
            End Get
            Set(value As String)
                myAutoExpo = value
            End Set
        End Property
        Public Property Brightness As String
            Get
                Return myBrightness
            End Get
            Set(value As String)
                myBrightness = value
            End Set
        End Property
        Public Property Contrast As String
            Get
                Return myContrast
            End Get
            Set(value As String)
                myContrast = value
            End Set
        End Property
        Public Property Saturation As String
            Get
                Return mySaturation
            End Get
            Set(value As String)
                mySaturation = value
            End Set
        End Property
        Public Property Red As String
            Get
                Return myRed
            End Get
            Set(value As String)
                myRed = value
            End Set
        End Property
        Public Property Green As String
            Get
                Return myGreen
            End Get
            Set(value As String)
                myGreen = value
            End Set
        End Property
        Public Property Blue As String
            Get
                Return myBlue
            End Get
            Set(value As String)
                myBlue = value
            End Set
        End Property
        Public Property Hue As String
            Get
                Return myHue
            End Get
            Set(value As String)
                myHue = value
            End Set
        End Property
        Public Property Density As String
            Get
                Return myDensity
            End Get
            Set(value As String)
                myDensity = value
            End Set
        End Property
        Public Property MonochromeDensity As String
            Get
                Return myMonochromeDensity
            End Get
            Set(value As String)
                myMonochromeDensity = value
            End Set
        End Property
        Public Property GroundAdjustmentMode As String
            Get
                Return myGroundAdjustmentMode
            End Get
            Set(value As String)
                myGroundAdjustmentMode = value
            End Set
        End Property
        Public Property BackGroundDensity As String
            Get
                Return myBackGroundDensity
            End Get
            Set(value As String)
                myBackGroundDensity = value
            End Set
        End Property
        Public Property Sharpness As String
            Get
                Return mySharpness
            End Get
            Set(value As String)
                mySharpness = value
            End Set
        End Property
        Public Property Balance As CBalance
            Get
                Return myBalance
            End Get
            Set(value As CBalance)
                myBalance = value
            End Set
        End Property
        Public Property CreateMode As String
            Get
                Return myCreateMode
            End Get
            Set(value As String)
                myCreateMode = value
            End Set
        End Property
        ''' <summary>
        ''' Every field except Balance is a string and is assigned directly. Balance.Copy is a call
        ''' without parentheses, so the copy gets its own Balance object.
        ''' </summary>
        Public Function Copy() As CImageAdjust
            Dim Temp As New CImageAdjust
            With Temp
                .AutoExpo = AutoExpo
                .Brightness = Brightness
                .Contrast = Contrast
                .Saturation = Saturation
                .Red = Red
                .Green = Green
                .Blue = Blue
                .Hue = Hue
                .Density = Density
                .MonochromeDensity = MonochromeDensity
                .GroundAdjustmentMode = GroundAdjustmentMode
                .BackGroundDensity = BackGroundDensity
                .Sharpness = Sharpness
                .Balance = Balance.Copy
                .CreateMode = CreateMode
            End With

            Return Temp
        End Function
        ''' <summary>
        ''' Only AutoExpo compares by parsed Boolean. Every numeric setting compares as exact text,
        ''' so Brightness "0" and "00" differ here, unlike CHorizontal.Value, which compares by
        ''' number. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CImageAdjust) As Boolean
            With objInfo
                If Not IsAutoExpo.Equals(.IsAutoExpo) Then
                    Return False
                End If
                If Not Brightness.Equals(.Brightness) Then
                    Return False
                End If
                If Not Contrast.Equals(.Contrast) Then
                    Return False
                End If
                If Not Saturation.Equals(.Saturation) Then
                    Return False
                End If
                If Not Red.Equals(.Red) Then
                    Return False
                End If
                If Not Green.Equals(.Green) Then
                    Return False
                End If
                If Not Blue.Equals(.Blue) Then
                    Return False
                End If
                If Not Hue.Equals(.Hue) Then
                    Return False
                End If
                If Not Density.Equals(.Density) Then
                    Return False
                End If
                If Not MonochromeDensity.Equals(.MonochromeDensity) Then
                    Return False
                End If
                If Not GroundAdjustmentMode.Equals(.GroundAdjustmentMode) Then
                    Return False
                End If
                If Not BackGroundDensity.Equals(.BackGroundDensity) Then
                    Return False
                End If
                If Not Sharpness.Equals(.Sharpness) Then
                    Return False
                End If
                ' Balance delegates to its own Equals. A difference in any earlier field returns
                ' False before this runs.
                If Not Balance.Equals(.Balance) Then
                    Return False
                End If
                If Not CreateMode.Equals(.CreateMode) Then
                    Return False
                End If
            End With

            Return True
        End Function
        ''' <summary>
        ''' Restores every initializer value and resets the existing Balance in place rather than
        ''' replacing it.
        ''' </summary>
        Public Sub SetDefault()
            myAutoExpo = CStr(False)
            myBrightness = "0"
            myContrast = "0"
            mySaturation = "0"
            myRed = "0"
            myGreen = "0"
            myBlue = "0"
            myHue = "0"
            myDensity = "0"
            myMonochromeDensity = "0"
            myGroundAdjustmentMode = GROUNDADJUSTMENTMODE_BACKGROUNDREMOVAL
            myBackGroundDensity = "0"
            mySharpness = "0"
            myBalance.SetDefault()
            myCreateMode = "Tone"
        End Sub
        ''' <summary>
        ''' Not serialized. CBool throws InvalidCastException if AutoExpo holds text it cannot read,
        ''' and the setter writes back "True" or "False".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAutoExpo As Boolean
            Get
                Return CBool(myAutoExpo)
            End Get
            Set(value As Boolean)
                myAutoExpo = CStr(value)
            End Set
        End Property
    End Class

    ' /===============================================================================================

    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CImagePrintPositionInfo
        ''' <summary>
        ''' Holds only nested objects. XmlType here sets an XML namespace for the type instead of
        ''' renaming it.
        ''' </summary>
        Private myNup As New CNup
        Private myBookletMode As New CBookletMode
        Private myImageTrimming As New CImageTrimming
        Private myRepeat As New CRepeat

        Public Property Nup As CNup
            Get
                Return myNup
            End Get
            Set(value As CNup)
                myNup = value
            End Set
        End Property
        Public Property BookletMode As CBookletMode
            Get
                Return myBookletMode
            End Get
            Set(value As CBookletMode)
                myBookletMode = value
            End Set
        End Property
        Public Property ImageTrimming As CImageTrimming
            Get
                Return myImageTrimming
            End Get
            Set(value As CImageTrimming)
                myImageTrimming = value
            End Set
        End Property
        Public Property Repeat As CRepeat
            Get
                Return myRepeat
            End Get
            Set(value As CRepeat)
                myRepeat = value
            End Set
        End Property
        ''' <summary>
        ''' Replaces each of the four nested objects with what its own Copy returns, so the copy
        ''' shares none of the source's nested references.
        ''' </summary>
        Public Function Copy() As CImagePrintPositionInfo
            Dim Temp As New CImagePrintPositionInfo
            With Temp
                .Nup = Nup.Copy()
                .BookletMode = BookletMode.Copy()
                .ImageTrimming = ImageTrimming.Copy()
                .Repeat = Repeat.Copy()
            End With

            Return Temp
        End Function
        ''' <summary>
        ''' Checks Nup, BookletMode, ImageTrimming and Repeat in that order, returning False at the
        ''' first mismatch. objInfo and the nested members on this side must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CImagePrintPositionInfo) As Boolean
            With objInfo
                If Not Me.Nup.Equals(.Nup) Then
                    Return False
                End If
                If Not Me.BookletMode.Equals(.BookletMode) Then
                    Return False
                End If
                If Not Me.ImageTrimming.Equals(.ImageTrimming) Then
                    Return False
                End If
                If Not Me.Repeat.Equals(.Repeat) Then
                    Return False
                End If
            End With

            Return True
        End Function

    End Class
    '===============================================================================================
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CImageTrimming
        ''' <summary>
        ''' Both values start empty. This class has no reset method, so a new instance is the only
        ''' way back to empty values.
        ''' </summary>
        Private myEnable As String = ""
        Private myMode As String = ""
        Public Property Enable As String
            Get
                Return myEnable
            End Get
            Set(value As String)
                myEnable = value
            End Set
        End Property
        Public Property Mode As String
            Get
                Return myMode
            End Get
            Set(value As String)
                myMode = value
            End Set
        End Property

        ''' <summary>
        ''' Both fields are strings, so direct assignment gives an independent copy.
        ''' </summary>
        Public Function Copy() As CImageTrimming
            Dim Temp As New CImageTrimming
            With Temp
                .Enable = Enable
                .Mode = Mode
            End With

            Return Temp
        End Function
        ''' <summary>
        ''' Ordinal, case-sensitive text comparison. Enable is not parsed as a Boolean here, unlike
        ''' CHorizontal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CImageTrimming) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                If Not Me.Mode.Equals(.Mode) Then
                    Return False
                End If

            End With

            Return True
        End Function

    End Class


    ' /===============================================================================================

    <System.Xml.Serialization.XmlType(TypeName:="InOutSide")> _
    Public Class CInOutSide
        ''' <summary>
        ''' Both values start empty, matching what SetDefault writes.
        ''' </summary>
        Private myEnable As String = ""
        Private mySide As String = ""
        Public Property Enable As String
            Get
                Return myEnable
            End Get
            Set(value As String)
                myEnable = value
            End Set
        End Property
        Public Property Side As String
            Get
                Return mySide
            End Get
            Set(value As String)
                mySide = value
            End Set
        End Property

        Public Function Copy() As CInOutSide
            Dim Temp As New CInOutSide
            With Temp
                .Enable = Enable
                .Side = Side
            End With

            Return Temp
        End Function
        ''' <summary>
        ''' Compares Enable and Side as exact text. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInOutSide) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                If Not Me.Side.Equals(.Side) Then
                    Return False
                End If

            End With

            Return True
        End Function
        Public Sub SetDefault()
            myEnable = ""
            mySide = ""
        End Sub
    End Class
    ' /===============================================================================================
    <System.Xml.Serialization.XmlType(TypeName:="IPAddressFaxMode")> _
    Public Class CIPAddressFaxMode
        Private myHost As String = ""
        ''' <summary>
        ''' Port starts empty, but SetDefault writes "25". A fresh instance and a reset one
        ''' therefore differ in Equals and give different GetKeyString results.
        ''' </summary>
        Private myPortNo As String = ""

        Public Property Host As String
            Get
                Return myHost
            End Get
            Set(value As String)
                myHost = value
            End Set
        End Property
        Public Property PortNo As String
            Get
                Return myPortNo
            End Get
            Set(value As String)
                myPortNo = value
            End Set
        End Property

        Public Function Copy() As CIPAddressFaxMode
            Dim Temp As New CIPAddressFaxMode
            With Temp
                .Host = Host
                .PortNo = PortNo
            End With

            Return Temp
        End Function
        ''' <summary>
        ''' Ordinal comparison of host and port text, so port "25" does not match "025". objInfo
        ''' must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIPAddressFaxMode) As Boolean
            With objInfo
                If Not Me.Host.Equals(.Host) Then
                    Return False
                End If
                If Not Me.PortNo.Equals(.PortNo) Then
                    Return False
                End If

            End With

            Return True
        End Function

        ''' <summary>
        ''' Unlike the initializers, this sets the port to "25". Call it after construction when
        ''' that port is wanted.
        ''' </summary>
        Public Sub SetDefault()
            myHost = ""
            myPortNo = "25"
        End Sub
        ''' <summary>
        ''' Joins host and port, each followed by CRLF. Host "hostA" with port "25" gives "hostA",
        ''' CRLF, "25", CRLF.
        ''' </summary>
        Public Function GetKeyString() As String
            Dim sb As New StringBuilder

            sb.Append(myHost)
            sb.Append(vbCrLf)
            sb.Append(myPortNo)
            sb.Append(vbCrLf)

            Return sb.ToString
        End Function
    End Class

    ' /===============================================================================================

End Namespace
