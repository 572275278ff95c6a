' Holds one device's feature-support flags as text for the XML serializer, and pairs each text
' field with an XmlIgnore Boolean view that converts to and from that same text. The text
' properties and the IsSupport views share one backing field each, so setting either side changes
' what the other reads and what gets serialized. The views use three reading rules: VB Boolean
' conversion for Copy, Print, Scan, Fax, Fax2, SipAdapter and Ifax; anything except "Off" for
' IpAddressFax and UsbHostBoard; and a match with "On" for the rest. Copy and Equals work on the
' raw text, never on the Boolean views.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' データオブジェクト用クラス（対応機能情報）
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.DetailInfo")> _
    Public Class CSupportFunction

#Region "定数定義"
        ''' <summary>
        ''' Written by the Boolean setters of IpAddressFax, UsbHostBoard, Dsc, Bluetooth, Dsc2 and
        ''' DualScan. The Copy through Ifax views write "True" or "False" instead.
        ''' </summary>
        Private Const FUNC_STAUS_ON As String = "On"
        ''' <summary>
        ''' IpAddressFax and UsbHostBoard read False only when the text equals this value, so an
        ''' empty string or any other text reads True.
        ''' </summary>
        Private Const FUNC_STAUS_OFF As String = "Off"
#End Region

#Region "フィールド定義"
        '対応機能情報
        Dim myCopy As String = ""
        Dim myPrint As String = ""
        Dim myScan As String = ""
        Dim myFax As String = ""
        Dim myFax2 As String = ""
        ''' <summary>
        ''' CStr(False) gives "False", so SipAdapter and Ifax read False in their IsSupport views
        ''' from the start. Copy, Print, Scan, Fax and Fax2 start empty, which their IsSupport views
        ''' read as False.
        ''' </summary>
        Dim mySipAdapter As String = CStr(False)
        Dim myIfax As String = CStr(False)
        ''' <summary>
        ''' Starts as "Off", so IsSupportIpAddressFax reads False until another value is set. An
        ''' empty string here would read True.
        ''' </summary>
        Dim myIpAddressFax As String = FUNC_STAUS_OFF
        ''' <summary>
        ''' Starts as "Off" for the same reason as IpAddressFax, since its view follows the same
        ''' anything-but-"Off" rule.
        ''' </summary>
        Dim myUsbHostBoard As String = FUNC_STAUS_OFF
        ''' <summary>
        ''' Dsc and Bluetooth start empty and read False. Their views turn True only for text
        ''' exactly equal to "On".
        ''' </summary>
        Dim myDsc As String = ""
        Dim myBluetooth As String = ""
        ''' <summary>
        ''' Dsc2 and DualScan start empty. Their views compare with "On" ignoring case, so "ON"
        ''' reads True here but False for Dsc.
        ''' </summary>
        Dim myDsc2 As String = ""
        Dim myDualScan As String = ""
#End Region

#Region "パブリックプロパティ"
        ''' <summary>Copy機能対応状況</summary>
        Public Property CopyInfo() As String
            Get
                Return myCopy
            End Get
            Set(ByVal _value As String)
                myCopy = _value
            End Set
        End Property


        ''' <summary>Print機能対応状況</summary>
        Public Property Print() As String
            Get
                Return myPrint
            End Get
            Set(ByVal _value As String)
                myPrint = _value
            End Set
        End Property

        ''' <summary>Scan機能対応状況</summary>
        Public Property Scan() As String
            Get
                Return myScan
            End Get
            Set(ByVal _value As String)
                myScan = _value
            End Set
        End Property

        ''' <summary>Fax機能対応状況</summary>
        Public Property Fax() As String
            Get
                Return myFax
            End Get
            Set(ByVal _value As String)
                myFax = _value
            End Set
        End Property


        ''' <summary>Fax2機能対応状況</summary>
        Public Property Fax2() As String
            Get
                Return myFax2
            End Get
            Set(ByVal _value As String)
                myFax2 = _value
            End Set
        End Property

        ''' <summary>SIP機能対応状況</summary>
        Public Property SipAdapter() As String
            Get
                Return mySipAdapter
            End Get
            Set(ByVal _value As String)
                mySipAdapter = _value
            End Set
        End Property

        ''' <summary>IFax対応状況</summary>
        Public Property Ifax() As String
            Get
                Return myIfax
            End Get
            Set(ByVal _value As String)
                myIfax = _value
            End Set
        End Property

        ''' <summary>IPAddress Fax 対応状態</summary>
        Public Property IpAddressFax() As String
            Get
                Return myIpAddressFax
            End Get
            Set(ByVal _ipaddressfax As String)
                myIpAddressFax = _ipaddressfax
            End Set
        End Property

        ''' <summary>USB HostBoard 対応状態</summary>
        Public Property UsbHostBoard() As String
            Get
                Return myUsbHostBoard
            End Get
            Set(ByVal _usbhostboard As String)
                myUsbHostBoard = _usbhostboard
            End Set
        End Property

        ''' <summary>DSCに応答するか設定する</summary>
        Public Property Dsc() As String
            Get
                Return myDsc
            End Get
            Set(ByVal _dsc As String)
                myDsc = _dsc
            End Set
        End Property

        ''' <summary>Bluetooth 対応状態</summary>
        Public Property Bluetooth() As String
            Get
                Return myBluetooth
            End Get
            Set(ByVal _bluetooth As String)
                myBluetooth = _bluetooth
            End Set
        End Property

        ''' <summary>DSC(2nd)に応答するか設定する</summary>
        Public Property Dsc2() As String
            Get
                Return myDsc2
            End Get
            Set(ByVal value As String)
                myDsc2 = value
            End Set
        End Property
        ''' <summary>
        ''' Raw text behind IsSupportDualScan, serialized as stored, including any letter case it
        ''' was read with.
        ''' </summary>
        Public Property DualScan() As String
            Get
                Return myDualScan
            End Get
            Set(ByVal value As String)
                myDualScan = value
            End Set
        End Property

#Region "非シリアライズプロパティ"
        ''' <summary>Copy機能対応状況（非シリアライズ）</summary>
        <XmlIgnore()> _
        Public Property IsSupportCopy() As Boolean
            Get
                ' This uses VB's implicit String-to-Boolean conversion. "True" or "False" in any
                ' case and numeric text such as "0" or "1" are accepted, and other text throws
                ' InvalidCastException. Empty or Nothing reads False.
                Return Not String.IsNullOrEmpty(myCopy) AndAlso CBool(myCopy)
            End Get
            Set(ByVal _value As Boolean)
                ' Assigning a Boolean to the String field stores "True" or "False", which the
                ' getter's CBool reads back. The IpAddressFax and later views store "On" or "Off"
                ' instead.
                myCopy = _value
            End Set
        End Property

        ''' <summary>Print機能対応状況（非シリアライズ）</summary>
        <XmlIgnore()> _
        Public Property IsSupportPrint() As Boolean
            Get
                Return Not String.IsNullOrEmpty(myPrint) AndAlso CBool(myPrint)
            End Get
            Set(ByVal _value As Boolean)
                myPrint = _value
            End Set
        End Property

        ''' <summary>Scan機能対応状況（非シリアライズ）</summary>
        <XmlIgnore()> _
        Public Property IsSupportScan() As Boolean
            Get
                Return Not String.IsNullOrEmpty(myScan) AndAlso CBool(myScan)
            End Get
            Set(ByVal _value As Boolean)
                myScan = _value
            End Set
        End Property

        ''' <summary>Fax機能対応状況（非シリアライズ）</summary>
        <XmlIgnore()> _
        Public Property IsSupportFax() As Boolean
            Get
                Return Not String.IsNullOrEmpty(myFax) AndAlso CBool(myFax)
            End Get
            Set(ByVal _value As Boolean)
                myFax = _value
            End Set
        End Property


        ''' <summary>Fax2機能対応状況（非シリアライズ）</summary>
        <XmlIgnore()> _
        Public Property IsSupportFax2nd() As Boolean
            Get
                Return Not String.IsNullOrEmpty(myFax2) AndAlso CBool(myFax2)
            End Get
            Set(ByVal _value As Boolean)
                myFax2 = _value
            End Set
        End Property

        ''' <summary>SIP機能対応状況</summary>
        <XmlIgnore()> _
        Public Property IsSupportSipAdapter() As Boolean
            Get
                ' Unlike IsSupportCopy, there is no empty check here, so the stored text goes
                ' straight into VB's implicit String-to-Boolean conversion. Text set through
                ' SipAdapter must therefore be convertible, for example "True" or "1".
                Return mySipAdapter
            End Get
            Set(ByVal _value As Boolean)
                ' Stores "True" or "False", the same text that the getter converts back.
                mySipAdapter = _value
            End Set
        End Property

        ''' <summary>IFax対応状況</summary>
        <XmlIgnore()> _
        Public Property IsSupportIfax() As Boolean
            Get
                ' Uses the same direct conversion as IsSupportSipAdapter, with no empty check, so
                ' text set through Ifax must be convertible to Boolean.
                Return myIfax
            End Get
            Set(ByVal _value As Boolean)
                myIfax = _value
            End Set
        End Property

        ''' <summary>IPAddress Fax 対応状態</summary>
        <XmlIgnore()> _
        Public Property IsSupportIpAddressFax() As Boolean
            Get
                ' Only the text "Off" reads False. For example, "On", "True" and "" all read True
                ' here.
                If myIpAddressFax = FUNC_STAUS_OFF Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal _ipaddressfax As Boolean)
                ' Writes "On" or "Off" rather than "True" or "False", so the serialized text
                ' differs in form from the Copy through Ifax flags.
                If _ipaddressfax = True Then
                    myIpAddressFax = FUNC_STAUS_ON
                Else
                    myIpAddressFax = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' <summary>USB HostBoard 対応状態</summary>
        <XmlIgnore()> _
        Public Property IsSupportUsbHostBoard() As Boolean
            Get
                ' Same rule as IpAddressFax: only "Off" reads False, and empty text reads True.
                If myUsbHostBoard = FUNC_STAUS_OFF Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal _usbhostboard As Boolean)
                If _usbhostboard = True Then
                    myUsbHostBoard = FUNC_STAUS_ON
                Else
                    myUsbHostBoard = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' <summary>DSCに応答するか設定する</summary>
        <XmlIgnore()> _
        Public Property IsSupportDsc() As Boolean
            Get
                ' Nothing and empty both read False before the comparison, so the Equals call
                ' below never runs on Nothing.
                If (myDsc Is Nothing OrElse myDsc.Length = 0) Then
                    Return False
                End If

                ' String.Equals is ordinal and case-sensitive: "On" reads True, while "ON", "on"
                ' and "True" read False.
                If (myDsc.Equals(FUNC_STAUS_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal _dsc As Boolean)
                ' Always writes "On" or "Off", so text read in as "ON" becomes "On" only after a
                ' Boolean set.
                If (_dsc) Then
                    myDsc = FUNC_STAUS_ON
                Else
                    myDsc = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' <summary>Bluetooth 対応状態</summary>
        <XmlIgnore()> _
        Public Property IsSupportBluetooth() As Boolean
            Get
                ' Same checks as IsSupportDsc: Nothing or empty is False, then an exact,
                ' case-sensitive match with "On".
                If (myBluetooth Is Nothing OrElse myBluetooth.Length = 0) Then
                    Return False
                End If

                If (myBluetooth.Equals(FUNC_STAUS_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal _bluetooth As Boolean)
                If (_bluetooth) Then
                    myBluetooth = FUNC_STAUS_ON
                Else
                    myBluetooth = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' <summary>DSC(2nd)に応答するか設定する</summary>
        <XmlIgnore()> _
        Public Property IsSupportDsc2() As Boolean
            Get
                If (myDsc2 Is Nothing OrElse myDsc2.Length = 0) Then
                    Return False
                End If

                ' Both sides are upper-cased, so "on", "ON" and "On" all read True. Dsc and
                ' Bluetooth would read the first two as False.
                If (myDsc2.ToUpper().Equals(FUNC_STAUS_ON.ToUpper())) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If (value) Then
                    myDsc2 = FUNC_STAUS_ON
                Else
                    myDsc2 = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        '非シリアライズ用
        <XmlIgnore()> _
        Public Property IsSupportDualScan() As Boolean
            Get
                If (myDualScan Is Nothing OrElse myDualScan.Length = 0) Then
                    Return False
                End If

                ' Same case-insensitive match as IsSupportDsc2. Only Nothing, empty or text that
                ' is not some casing of "On" reads False.
                If (myDualScan.ToUpper().Equals(FUNC_STAUS_ON.ToUpper())) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If (value) Then
                    myDualScan = FUNC_STAUS_ON
                Else
                    myDualScan = FUNC_STAUS_OFF
                End If
            End Set
        End Property

#End Region


#End Region

#Region "パブリックメソッド"
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns>対応機能情報オブジェクト</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Copy() As CSupportFunction
            ' Copies through the String properties, so stored text such as "ON" or "1" is kept
            ' exactly and every IsSupport view of the copy reads the same as the original. Strings
            ' cannot change, so the copy shares no changeable state with the original.
            Dim objInfo As New CSupportFunction
            With objInfo
                .CopyInfo = CopyInfo
                .Print = Print
                .Scan = Scan
                .Fax = Fax
                .Fax2 = Fax2
                .SipAdapter = SipAdapter
                .Ifax = Ifax
                .IpAddressFax = IpAddressFax
                .UsbHostBoard = UsbHostBoard
                .Dsc = Dsc
                .Bluetooth = Bluetooth
                .Dsc2 = Dsc2
                .DualScan = DualScan
            End With
            Return objInfo
        End Function

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' イコールチェック
        ''' </summary>
        ''' <param name="objInfo">対応機能情報オブジェクト</param>
        ''' <returns>True:同じ   False:異なる</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CSupportFunction) As Boolean
            ' objInfo must not be Nothing, and neither may any String property on this instance,
            ' because every check calls Equals on it. A Nothing on the objInfo side simply
            ' compares unequal.
            With objInfo
                ' Compares stored text ordinally and case-sensitively, so "On" against "ON"
                ' returns False even though IsSupportDsc2 reads True for both. The first differing
                ' field ends the check.
                If (Not CopyInfo.Equals(.CopyInfo)) Then Return False
                If (Not Print.Equals(.Print)) Then Return False
                If (Not Scan.Equals(.Scan)) Then Return False
                If (Not Fax.Equals(.Fax)) Then Return False
                If (Not Fax2.Equals(.Fax2)) Then Return False
                If (Not SipAdapter.Equals(.SipAdapter)) Then Return False
                If (Not Ifax.Equals(.Ifax)) Then Return False
                If (Not IpAddressFax.Equals(.IpAddressFax)) Then Return False
                If (Not UsbHostBoard.Equals(.UsbHostBoard)) Then Return False
                If (Not Dsc.Equals(.Dsc)) Then Return False
                If (Not Bluetooth.Equals(.Bluetooth)) Then Return False
                If (Not Dsc2.Equals(.Dsc2)) Then Return False
                If (Not DualScan.Equals(.DualScan)) Then Return False
            End With
            ' Reached only when all thirteen text properties match exactly.
            Return True
        End Function
#End Region

    End Class
End Namespace
