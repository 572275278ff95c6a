' Holds one set of function limits as strings that XML serialization writes under the type name
' FunctionLimit, plus Boolean views that XmlIgnore keeps out of the XML. Print, scan, print send,
' copy, fax send and box store Boolean text ("True"/"False"), and their Is… properties convert it
' with CBool. The later settings store the words "On"/"Off", and address manual input can also
' hold "FaxOnly". Their Is… properties map these words to a Boolean. The constructor gives every
' field a value, Copy and Equals both work over the same thirteen string properties, and
' ModifyFlag is serialized but is neither copied nor compared.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter

    <XmlType("FunctionLimit")> _
   Public Class CFunctionLimit
#Region "Member"
        '4.1追加定数属性定義'
        ''' <summary>
        ''' Scan To Usb設定値（ON）
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FUNC_EnableScanToUsb_ON As String = "On"
        ''' <summary>
        ''' Scan To Usb設定値（OFF）
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FUNC_EnableScanToUsb_OFF As String = "Off"

        '4.1追加属性定数定義'
        ''' <summary>
        ''' アドレス帳入力機能制限ON設定値
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FUNC_AddressManualInput_ON As String = "On"
        ''' <summary>
        ''' アドレス帳入力機能制限OFF設定値
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FUNC_AddressManualInput_OFF As String = "Off"
        ''' <summary>
        ''' アドレス帳入力機能制限「FAXのみ可能」設定値
        ''' </summary>
        ''' <remarks></remarks>
        Public Const FUNC_AddressManualInput_FAXONLY As String = "FaxOnly"

        ''' <summary>
        ''' These are the on/off words for the settings added later. Their text matches the
        ''' ScanToUsb and AddressManualInput constants, so a comparison against either set gives the
        ''' same answer.
        ''' </summary>
        Public Const FUNC_COMMON_ON As String = "On"
        Public Const FUNC_COMMON_OFF As String = "Off"

        '項目を追加する時は必ずコンストラクタ追記必須
        'コンストラクタでdefault値を定義する
        Private myEnablePrint As String
        ''' <summary>
        ''' Like myEnablePrint, this field and the four after it hold Boolean text, because their
        ''' IsEnable… properties read them with CBool and write them from a Boolean.
        ''' </summary>
        Private myEnableScan As String
        Private myEnablePrintSend As String
        Private myEnableCopy As String
        Private myEnableFaxSend As String
        Private myEnableBox As String
        ''' <summary>
        ''' IsModified reads this flag. Nothing in this class changes it except the ModifyFlag
        ''' setter, so it stays False until a caller or deserialization assigns it.
        ''' </summary>
        Private myModifyFlag As Boolean


        '3.5追加
        Private myEnableScanToUsb As String

        '4.1追加属性
        Private myEnableAddressManualInput As String
        ''' <summary>
        ''' Holds "On" or "Off". IsEnablePrintColorJobLimit reads Nothing or empty as "Off" and
        ''' writes "Off" back into the field.
        ''' </summary>
        Private myEnablePrintColorJobLimit As String


        '4.2機能追加クラス
        Private myEnableMobilePrint As String
        ''' <summary>
        ''' Follows the same "On"/"Off" rule as myEnableMobilePrint. Its getter also replaces
        ''' Nothing or empty with "Off".
        ''' </summary>
        Private myEnableWebBrowser As String

        '4.2.1.4追加属性
        Private myEnableAuthDevice As String

        ''' <summary>
        ''' Follows the same "On"/"Off" rule as the other later settings. The constructor and
        ''' SetDefault both start it at "Off".
        ''' </summary>
        Private myEnableUsbRead As String

#End Region

#Region "Properties"
        ''' <summary>
        ''' プリント機能の利用可否
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnablePrint() As String
            Get
                ' Returns the stored text unchanged. It can be "True"/"False" from the constructor
                ' or IsEnablePrint, or whatever string deserialization supplied.
                Return Me.myEnablePrint
            End Get
            Set(ByVal Value As String)
                ' Any string is stored as given, with no check against "True" or "False", and
                ' IsEnablePrint later has to parse it.
                Me.myEnablePrint = Value
            End Set
        End Property

        ''' <summary>
        ''' スキャン機能の利用可否
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnableScan() As String
            Get
                Return Me.myEnableScan
            End Get
            Set(ByVal Value As String)
                Me.myEnableScan = Value
            End Set
        End Property

        ''' <summary>
        ''' プリントsend機能の利用可否
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnablePrintSend() As String
            Get
                Return Me.myEnablePrintSend
            End Get
            Set(ByVal Value As String)
                Me.myEnablePrintSend = Value
            End Set
        End Property

        ''' <summary>
        ''' コピー機能の利用可否
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnableCopy() As String
            Get
                Return Me.myEnableCopy
            End Get
            Set(ByVal Value As String)
                Me.myEnableCopy = Value
            End Set
        End Property

        ''' <summary>
        ''' fax_send機能の利用可否
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnableFaxSend() As String
            Get
                Return Me.myEnableFaxSend
            End Get
            Set(ByVal Value As String)
                Me.myEnableFaxSend = Value
            End Set
        End Property

        ''' <summary>
        ''' boxの利用可否
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnableBox() As String
            Get
                Return Me.myEnableBox
            End Get
            Set(ByVal Value As String)
                Me.myEnableBox = Value
            End Set
        End Property

        ''' <summary>
        ''' Scan To Usb機能の利用可否
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EnableScanToUsb() As String
            Get
                ' Returns the raw "On"/"Off" word. IsEnableScanToUsb is the Boolean view of the
                ' same field.
                Return Me.myEnableScanToUsb
            End Get
            Set(ByVal Value As String)
                Me.myEnableScanToUsb = Value
            End Set
        End Property

        ''' <summary>
        ''' Serialized like the string settings but left out of Copy and Equals. A copy therefore
        ''' starts with this flag False, and two objects that differ only here compare equal.
        ''' </summary>
        Public Property ModifyFlag() As Boolean
            Get
                Return Me.myModifyFlag
            End Get
            Set(ByVal Value As Boolean)
                Me.myModifyFlag = Value
            End Set
        End Property

        ''' <summary>
        ''' アドレス帳手入力
        ''' </summary>
        ''' <remarks>v4.1追加</remarks>
        Public Property EnableAddressManualInput() As String
            Get
                ' Returns the raw text, which keeps the three-way choice including "FaxOnly" that
                ' IsEnableAddressManualInput reduces to a Boolean.
                Return Me.myEnableAddressManualInput
            End Get
            Set(ByVal Value As String)
                Me.myEnableAddressManualInput = Value
            End Set
        End Property

        ''' <summary>
        ''' システム印刷ジョブのカラー印刷許可設定(オン/オフ)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property EnablePrintColorJobLimit() As String
            Get
                ' Returns the raw text. Only IsEnablePrintColorJobLimit maps Nothing or empty to
                ' "Off".
                Return Me.myEnablePrintColorJobLimit
            End Get
            Set(ByVal Value As String)
                Me.myEnablePrintColorJobLimit = Value
            End Set
        End Property
        ''' <summary>
        ''' モバイルプリント
        ''' </summary>
        ''' <remarks>v4.2追加</remarks>
        Public Property EnableMobilePrint() As String
            Get
                Return Me.myEnableMobilePrint
            End Get
            Set(ByVal Value As String)
                Me.myEnableMobilePrint = Value
            End Set
        End Property

        ''' <summary>
        ''' WEBブラウザ
        ''' </summary>
        ''' <remarks>v4.2追加</remarks>
        Public Property EnableWebBrowser() As String
            Get
                Return Me.myEnableWebBrowser
            End Get
            Set(ByVal Value As String)
                Me.myEnableWebBrowser = Value
            End Set
        End Property

        ''' <summary>
        ''' 認証用デバイス
        ''' </summary>
        ''' <remarks>v4.2.1.4追加</remarks>
        Public Property EnableAuthDevice() As String
            Get
                Return Me.myEnableAuthDevice
            End Get
            Set(ByVal Value As String)
                Me.myEnableAuthDevice = Value
            End Set
        End Property

        ''' <summary>
        ''' Serialized text for this setting. IsEnableUsbRead reads it back as False when it is
        ''' Nothing, empty or anything other than "On".
        ''' </summary>
        Public Property EnableUsbRead() As String
            Get
                Return Me.myEnableUsbRead
            End Get
            Set(ByVal Value As String)
                Me.myEnableUsbRead = Value
            End Set
        End Property

#End Region

#Region "Constructor / Destructor"
        ''' <summary>
        ''' The six older functions start as "True" and every later one starts as "Off". A fresh
        ''' object therefore reads True only for print, scan, print send, copy, fax send and box.
        ''' </summary>
        Public Sub New()
            myEnablePrint = "True"
            myEnableScan = "True"
            myEnablePrintSend = "True"
            myEnableCopy = "True"
            myEnableFaxSend = "True"
            myEnableBox = "True"
            ' Starts as "Off" here, whereas SetDefault stores "On" for this field, so a new object
            ' and one reset by SetDefault give different IsEnableScanToUsb results.
            myEnableScanToUsb = FUNC_EnableScanToUsb_OFF
            myEnableAddressManualInput = FUNC_AddressManualInput_OFF
            myEnablePrintColorJobLimit = FUNC_COMMON_OFF
            myEnableMobilePrint = FUNC_COMMON_OFF
            myEnableWebBrowser = FUNC_COMMON_OFF
            myEnableAuthDevice = FUNC_COMMON_OFF
            myEnableUsbRead = FUNC_COMMON_OFF
        End Sub

#End Region

#Region "Methods"
        ''' <summary>
        ''' Builds a new instance and assigns the thirteen string settings through their properties.
        ''' Strings cannot be changed in place, so the copy shares no mutable state with the source.
        ''' ModifyFlag is not carried over and stays False.
        ''' </summary>
        Public Function Copy() As CFunctionLimit
            Dim info As New CFunctionLimit
            With info
                .EnablePrint = EnablePrint
                .EnableScan = EnableScan
                .EnablePrintSend = EnablePrintSend
                .EnableCopy = EnableCopy
                .EnableFaxSend = EnableFaxSend
                .EnableBox = EnableBox
                .EnableScanToUsb = EnableScanToUsb
                .EnableAddressManualInput = EnableAddressManualInput
                .EnablePrintColorJobLimit = EnablePrintColorJobLimit
                .EnableMobilePrint = EnableMobilePrint
                .EnableWebBrowser = EnableWebBrowser
                .EnableAuthDevice = EnableAuthDevice
                .EnableUsbRead = EnableUsbRead
            End With
            Return info
        End Function

        ''' <summary>
        ''' Compares the thirteen string settings in order after ToLower and returns False at the
        ''' first mismatch. For example, "True" equals "true" and "On" equals "on", but "True" never
        ''' equals "On". objInfo and every compared property on both sides must be non-Nothing,
        ''' since ToLower is called on each. ModifyFlag is not compared.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CFunctionLimit) As Boolean

            If EnablePrint.ToLower.Equals(objInfo.EnablePrint.ToLower) = False Then
                Return False
            End If
            If EnableScan.ToLower.Equals(objInfo.EnableScan.ToLower) = False Then
                Return False
            End If
            If EnablePrintSend.ToLower.Equals(objInfo.EnablePrintSend.ToLower) = False Then
                Return False
            End If
            If EnableCopy.ToLower.Equals(objInfo.EnableCopy.ToLower) = False Then
                Return False
            End If
            If EnableFaxSend.ToLower.Equals(objInfo.EnableFaxSend.ToLower) = False Then
                Return False
            End If
            If EnableBox.ToLower.Equals(objInfo.EnableBox.ToLower) = False Then
                Return False
            End If
            If EnableScanToUsb.ToLower.Equals(objInfo.EnableScanToUsb.ToLower) = False Then
                Return False
            End If
            If EnableAddressManualInput.ToLower.Equals(objInfo.EnableAddressManualInput.ToLower) = False Then
                Return False
            End If
            If EnablePrintColorJobLimit.ToLower.Equals(objInfo.EnablePrintColorJobLimit.ToLower) = False Then
                Return False
            End If
            If EnableMobilePrint.ToLower.Equals(objInfo.EnableMobilePrint.ToLower) = False Then
                Return False
            End If
            If EnableWebBrowser.ToLower.Equals(objInfo.EnableWebBrowser.ToLower) = False Then
                Return False
            End If
            If EnableAuthDevice.ToLower.Equals(objInfo.EnableAuthDevice.ToLower) = False Then
                Return False
            End If
            If EnableUsbRead.ToLower.Equals(objInfo.EnableUsbRead.ToLower) = False Then
                Return False
            End If

            Return True
        End Function

        ''' <summary>
        ''' 初期状態自動設定
        ''' </summary>
        Public Sub SetDefault()
            ' Assigning the Boolean True to a String field stores its text form "True", the same
            ' text the constructor writes for these six settings.
            myEnablePrint = True
            myEnableScan = True
            myEnablePrintSend = True
            myEnableCopy = True
            myEnableFaxSend = True
            myEnableBox = True
            ' Unlike the constructor, this turns Scan To Usb on. The remaining later settings are
            ' reset to "Off" exactly as in the constructor.
            myEnableScanToUsb = FUNC_EnableScanToUsb_ON
            myEnableAddressManualInput = FUNC_AddressManualInput_OFF
            myEnablePrintColorJobLimit = FUNC_COMMON_OFF
            myEnableMobilePrint = FUNC_COMMON_OFF
            myEnableWebBrowser = FUNC_COMMON_OFF
            myEnableAuthDevice = FUNC_COMMON_OFF
            myEnableUsbRead = FUNC_COMMON_OFF
        End Sub

#End Region

        ''' <summary>
        ''' XmlIgnore keeps this Boolean view out of the XML, so only the string EnablePrint is
        ''' written. Every Is… property below is excluded the same way.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnablePrint() As Boolean
            Get
                ' CBool parses the stored text, so the field must hold text CBool accepts, such as
                ' "True" or "False" in any letter case.
                Return CBool(myEnablePrint)
            End Get
            Set(ByVal Value As Boolean)
                ' Assigning the Boolean stores "True" or "False", which the getter can parse back
                ' with CBool.
                myEnablePrint = Value
            End Set
        End Property

        ''' <summary>
        ''' Works the same way as IsEnablePrint, with a CBool round trip over myEnableScan.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnableScan() As Boolean
            Get
                Return CBool(myEnableScan)
            End Get
            Set(ByVal Value As Boolean)
                myEnableScan = Value
            End Set
        End Property

        ''' <summary>
        ''' Works the same way as IsEnablePrint, over myEnablePrintSend.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnablePrintSend() As Boolean
            Get
                Return CBool(myEnablePrintSend)
            End Get
            Set(ByVal Value As Boolean)
                myEnablePrintSend = Value
            End Set
        End Property

        ''' <summary>
        ''' Works the same way as IsEnablePrint, over myEnableCopy.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnableCopy() As Boolean
            Get
                Return CBool(myEnableCopy)
            End Get
            Set(ByVal Value As Boolean)
                myEnableCopy = Value
            End Set
        End Property

        ''' <summary>
        ''' Works the same way as IsEnablePrint, over myEnableFaxSend.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnableFaxSend() As Boolean
            Get
                Return CBool(myEnableFaxSend)
            End Get
            Set(ByVal Value As Boolean)
                myEnableFaxSend = Value
            End Set
        End Property

        ''' <summary>
        ''' Works the same way as IsEnablePrint, over myEnableBox.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnableBox() As Boolean
            Get
                Return CBool(myEnableBox)
            End Get
            Set(ByVal Value As Boolean)
                myEnableBox = Value
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsEnableScanToUsb() As Boolean
            Get
                ' Only text equal to "On" gives True; Nothing, empty or any other word gives
                ' False. Unlike the later getters, this one does not rewrite the field when it is
                ' empty.
                If myEnableScanToUsb = FUNC_EnableScanToUsb_ON Then
                    IsEnableScanToUsb = True
                Else
                    IsEnableScanToUsb = False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' The setter only ever stores one of the two constants, so a value written here
                ' always reads back as the same Boolean.
                If Value = True Then
                    myEnableScanToUsb = FUNC_EnableScanToUsb_ON
                Else
                    myEnableScanToUsb = FUNC_EnableScanToUsb_OFF
                End If
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsEnableAddressManualInput() As Boolean
            Get
                ' Reading the property normalizes a missing value by writing "Off" into the field.
                ' After the first read, EnableAddressManualInput and Equals see "Off" instead of
                ' Nothing or empty.
                If (myEnableAddressManualInput Is Nothing) OrElse (myEnableAddressManualInput.Length = 0) Then
                    myEnableAddressManualInput = FUNC_AddressManualInput_OFF
                End If

                ' The comparison is done on upper-cased text, so "on" and "ON" read as True.
                ' "FaxOnly" and "Off" both read as False, so this view cannot tell the fax-only
                ' setting apart.
                If myEnableAddressManualInput.ToUpper.Equals(FUNC_AddressManualInput_ON.ToUpper) = True Then
                    Return True

                End If

                Return False
            End Get
            Set(ByVal Value As Boolean)
                ' Setting False replaces a stored "FaxOnly" with "Off", so writing through this
                ' property loses the fax-only choice.
                If Value = True Then
                    myEnableAddressManualInput = FUNC_AddressManualInput_ON
                Else
                    myEnableAddressManualInput = FUNC_AddressManualInput_OFF
                End If
            End Set
        End Property
        ''' <summary>
        ''' ファンクション制限情報が変更されているかを返す
        ''' </summary>
        ''' <returns></returns>
        Public Function IsModified() As Boolean
            ' Returns the same value as the ModifyFlag property.
            IsModified = myModifyFlag
        End Function

        Public Function IsError() As Boolean
            ' Returns False unconditionally, because no error state is computed in this class.
            IsError = False
        End Function

        <XmlIgnore()> _
        Public Property IsEnablePrintColorJobLimit() As Boolean
            Get
                '項目追加により、ファームVerにより返ってこない場合を考慮
                If (myEnablePrintColorJobLimit Is Nothing) OrElse (myEnablePrintColorJobLimit.Length = 0) Then
                    ' Because the getter writes "Off" here, reading the property changes the
                    ' stored string. This affects what EnablePrintColorJobLimit, Equals and
                    ' serialization see afterwards.
                    myEnablePrintColorJobLimit = FUNC_COMMON_OFF
                End If

                ' Only text equal to "On" reads as True. Any other word, such as "Off" or
                ' "FaxOnly", reads as False.
                If myEnablePrintColorJobLimit = FUNC_COMMON_ON Then
                    IsEnablePrintColorJobLimit = True
                Else
                    IsEnablePrintColorJobLimit = False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myEnablePrintColorJobLimit = FUNC_COMMON_ON
                Else
                    myEnablePrintColorJobLimit = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' モバイルプリント
        ''' </summary>
        ''' <remarks>v4.2追加</remarks>
        <XmlIgnore()> _
        Public Property IsEnableMobilePrint() As Boolean
            Get
                '項目追加により、ファームVerにより返ってこない場合を考慮
                If (myEnableMobilePrint Is Nothing) OrElse (myEnableMobilePrint.Length = 0) Then
                    ' Writes "Off" back into the field, as in IsEnablePrintColorJobLimit, so the
                    ' getter has a side effect on the stored value.
                    myEnableMobilePrint = FUNC_COMMON_OFF
                End If

                If myEnableMobilePrint = FUNC_COMMON_ON Then
                    IsEnableMobilePrint = True
                Else
                    IsEnableMobilePrint = False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myEnableMobilePrint = FUNC_COMMON_ON
                Else
                    myEnableMobilePrint = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' WEBブラウザ
        ''' </summary>
        ''' <remarks>v4.2追加</remarks>
        <XmlIgnore()> _
        Public Property IsEnableWebBrowser() As Boolean
            Get
                '項目追加により、ファームVerにより返ってこない場合を考慮
                If (myEnableWebBrowser Is Nothing) OrElse (myEnableWebBrowser.Length = 0) Then
                    ' Writes "Off" back into the field on read, so the getter changes what
                    ' EnableWebBrowser returns afterwards.
                    myEnableWebBrowser = FUNC_COMMON_OFF
                End If

                If myEnableWebBrowser = FUNC_COMMON_ON Then
                    IsEnableWebBrowser = True
                Else
                    IsEnableWebBrowser = False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myEnableWebBrowser = FUNC_COMMON_ON
                Else
                    myEnableWebBrowser = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' 認証用デバイス
        ''' </summary>
        ''' <remarks>v4.2.1.4追加</remarks>
        <XmlIgnore()> _
        Public Property IsEnableAuthDevice() As Boolean
            Get
                '項目追加により、ファームVerにより返ってこない場合を考慮
                If (myEnableAuthDevice Is Nothing) OrElse (myEnableAuthDevice.Length = 0) Then
                    ' Writes "Off" back into the field on read, so Equals no longer meets Nothing
                    ' for this setting once it has been read.
                    myEnableAuthDevice = FUNC_COMMON_OFF
                End If

                If myEnableAuthDevice = FUNC_COMMON_ON Then
                    IsEnableAuthDevice = True
                Else
                    IsEnableAuthDevice = False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myEnableAuthDevice = FUNC_COMMON_ON
                Else
                    myEnableAuthDevice = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsEnableUsbRead() As Boolean
            Get
                '項目追加により、ファームVerにより返ってこない場合を考慮
                If (myEnableUsbRead Is Nothing) OrElse (myEnableUsbRead.Length = 0) Then
                    ' Writes "Off" back into the field on read, following the same rule as the
                    ' other later settings.
                    myEnableUsbRead = FUNC_COMMON_OFF
                End If

                If myEnableUsbRead = FUNC_COMMON_ON Then
                    IsEnableUsbRead = True
                Else
                    IsEnableUsbRead = False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Only the two COMMON constants are ever stored by this setter, whatever was
                ' deserialized before.
                If Value = True Then
                    myEnableUsbRead = FUNC_COMMON_ON
                Else
                    myEnableUsbRead = FUNC_COMMON_OFF
                End If
            End Set
        End Property
    End Class

End Namespace
