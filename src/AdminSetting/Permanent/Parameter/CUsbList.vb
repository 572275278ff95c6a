' Stores three USB feature flags as "On"/"Off" text for XML serialization and exposes each one
' again as a Boolean property that XmlSerializer skips. The string properties hold the persisted
' value, and the Is... properties convert between that text and True/False. Copy and Equals work
' only on the strings. A new instance holds empty strings, which each Boolean view reads as False
' until a setter writes "On" or "Off".
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter

    '=======================================================================================
    '[クラス概要]
    '  USB関連クラス
    '=======================================================================================
    <Serializable()> _
    Public Class CUsbList
#Region " Member "
        ''' <summary>
        ''' Each field holds the serialized text. Only the exact value "On" reads as enabled through
        ''' the matching Is... property.
        ''' </summary>
        Private myScanToUsb As String
        Private myUsbPrint As String
        Private myUsbToBox As String
#End Region

#Region " Constants "
        '-------------------------------------------------------------------------
        ' 定数定義
        '-------------------------------------------------------------------------

        Private Const COMMON_ON As String = "On"
        Private Const COMMON_OFF As String = "Off"

#End Region

#Region " Constractor "
        '-------------------------------------------------------------------------
        ' コンストラクタ
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' DataObjectクラスをインスタンス化する
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Empty strings mark a setting that has not been written yet. The Boolean views read
            ' empty text and "Off" both as disabled, but Equals tells them apart, so a new
            ' instance does not equal one that was set to False.
            Me.myScanToUsb = ""
            Me.myUsbPrint = ""
            Me.myUsbToBox = ""

        End Sub

#End Region

#Region " Property "
        '-------------------------------------------------------------------------
        ' 公開プロパティ
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' Scan To Usbを取得する
        ''' </summary>
        Public Property ScanToUsb() As String
            Get
                Return Me.myScanToUsb
            End Get
            Set(ByVal value As String)
                Me.myScanToUsb = value
            End Set
        End Property

        ''' <summary>
        ''' USB印刷可否を設定する
        ''' </summary>
        Public Property UsbPrint() As String
            Get
                Return Me.myUsbPrint
            End Get
            Set(ByVal value As String)
                Me.myUsbPrint = value
            End Set
        End Property

        ''' <summary>
        ''' USBからの登録を取得する
        ''' </summary>
        Public Property UsbToBox() As String
            Get
                Return Me.myUsbToBox
            End Get
            Set(ByVal value As String)
                Me.myUsbToBox = value
            End Set
        End Property

#End Region

#Region " Function "
        '-------------------------------------------------------------------------
        ' 公開関数
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CUsbList
            ' Builds the copy through the public string properties, so the raw text is carried
            ' over unchanged, including empty or unexpected values.
            Dim instance As New CUsbList
            With instance
                .ScanToUsb = Me.ScanToUsb
                .UsbPrint = Me.UsbPrint
                .UsbToBox = Me.UsbToBox
            End With

            Return instance
        End Function

        ''' <summary>
        ''' Compares the three strings with String.Equals, which is ordinal and case-sensitive, so
        ''' "on" does not equal "On". Returns False at the first mismatch. objInfo and this
        ''' instance's strings must not be Nothing, or a NullReferenceException is raised.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CUsbList) As Boolean
            With objInfo
                If ScanToUsb.Equals(.ScanToUsb) = False Then Return False
                If UsbPrint.Equals(.UsbPrint) = False Then Return False
                If UsbToBox.Equals(.UsbToBox) = False Then Return False
            End With

            Return True
        End Function

#End Region

#Region " Parameter "
        '-------------------------------------------------------------------------
        ' パラメータ
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' Scan To Usb使用可否
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsScanToUsb() As Boolean
            Get
                ' Nothing and "" are rejected first, so the Equals call below is never made on
                ' Nothing. Any text other than the exact "On", such as "ON" or "Off", also gives
                ' False.
                If (Me.myScanToUsb Is Nothing) OrElse (Me.myScanToUsb.Length = 0) Then
                    Return False
                End If
                If Me.myScanToUsb.Equals(CUsbList.COMMON_ON) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' Every assignment replaces the text with "On" or "Off", so the empty not-yet-set
                ' state cannot come back through this property.
                If value = True Then
                    Me.myScanToUsb = CUsbList.COMMON_ON
                Else
                    Me.myScanToUsb = CUsbList.COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' USB印刷使用可否
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsUsbPrint() As Boolean
            Get
                ' Same rule as IsScanToUsb: only the exact text "On" gives True, and Nothing,
                ' empty or any other text gives False.
                If (Me.myUsbPrint Is Nothing) OrElse (Me.myUsbPrint.Length = 0) Then
                    Return False
                End If
                If Me.myUsbPrint.Equals(CUsbList.COMMON_ON) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    Me.myUsbPrint = CUsbList.COMMON_ON
                Else
                    Me.myUsbPrint = CUsbList.COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' USBからの登録使用可否
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsUsbToBox() As Boolean
            Get
                ' Same mapping for the USB-to-box flag: "On" reads True, anything else reads
                ' False, and the setter writes "On" or "Off".
                If (Me.myUsbToBox Is Nothing) OrElse (Me.myUsbToBox.Length = 0) Then
                    Return False
                End If
                If Me.myUsbToBox.Equals(CUsbList.COMMON_ON) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    Me.myUsbToBox = CUsbList.COMMON_ON
                Else
                    Me.myUsbToBox = CUsbList.COMMON_OFF
                End If
            End Set
        End Property

#End Region

    End Class
End Namespace
