' Holds fax send options under the XML type name FaxSendMode: five on/off flags stored as text, a
' nested CTimer, and a sender name and password. XmlSerializer writes the text properties. The
' Is-prefixed Boolean properties marked XmlIgnore read and write the same fields through implicit
' conversion. Equals compares the flags through those Boolean views, so "true" and "True" count as
' equal, and compares the name and password as exact text. The constructor ends by calling
' SetDefault, so every new instance holds "False" flags and a reset timer, including the one Copy
' starts from.
Namespace Address.Parameter
    ''' <summary>
    ''' FaxSendMode.vb
    ''' Fax送信設定
    ''' VSIP1.5
    ''' 2012.02.23
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="FaxSendMode")> _
   Public Class CFaxSendMode

#Region "Declaration"

        ''' <summary>
        ''' These five flags hold Boolean text that the Is properties convert. Each must hold text
        ''' such as "True" or "False" before Equals or an Is getter runs, because an empty string
        ''' raises InvalidCastException on conversion.
        ''' </summary>
        Private myQuickSend As String      'クイック送信
        Private myPasswordSend As String   'パスワード送信
        Private myPollingSend As String    '受信可能時間を設定
        Private myFCode As String          'F　コード送信
        Private myIdSend As String         'IDの送信
        Private myTimer As CTimer          'タイマー送信
        Private myTxSUB As String          '発信元名
        Private myTxPWD As String          '発信元パスワード
#End Region

#Region "Property"

        ''' <summary>
        ''' クイック送信
        ''' </summary>
        Public Property QuickSend() As String
            Get
                Return (myQuickSend)
            End Get
            Set(ByVal Value As String)
                myQuickSend = Value
            End Set
        End Property

        ''' <summary>
        ''' パスワード送信
        ''' </summary>
        Public Property PasswordSend() As String
            Get
                Return (myPasswordSend)
            End Get
            Set(ByVal Value As String)
                myPasswordSend = Value
            End Set
        End Property

        ''' <summary>
        ''' 受信可能時間を設定
        ''' </summary>
        Public Property PollingSend() As String
            Get
                Return (myPollingSend)
            End Get
            Set(ByVal Value As String)
                myPollingSend = Value
            End Set
        End Property

        ''' <summary>
        ''' F　コード送信
        ''' </summary>
        Public Property FCode() As String
            Get
                Return (myFCode)
            End Get
            Set(ByVal Value As String)
                myFCode = Value
            End Set
        End Property

        ''' <summary>
        ''' IDの送信
        ''' </summary>
        Public Property IdSend() As String
            Get
                Return (myIdSend)
            End Get
            Set(ByVal Value As String)
                myIdSend = Value
            End Set
        End Property

        ''' <summary>
        ''' タイマー送信
        ''' </summary>
        Public Property Timer() As CTimer
            Get
                Return (myTimer)
            End Get
            Set(ByVal Value As CTimer)
                myTimer = Value
            End Set
        End Property

        ''' <summary>
        ''' 発信元名
        ''' </summary>
        Public Property TxSUB() As String
            Get
                Return (myTxSUB)
            End Get
            Set(ByVal Value As String)
                myTxSUB = Value
            End Set
        End Property

        ''' <summary>
        ''' 発信元パスワード
        ''' </summary>
        Public Property TxPWD() As String
            Get
                Return (myTxPWD)
            End Get
            Set(ByVal Value As String)
                myTxPWD = Value
            End Set
        End Property

#End Region

#Region "Constructor"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()

            ' The fields are set and the timer is created first because SetDefault, called below,
            ' calls myTimer.SetDefault and needs the timer to exist.
            myQuickSend = ""
            myPasswordSend = ""
            myPollingSend = ""
            myFCode = ""
            myIdSend = ""
            myTimer = New CTimer
            myTxSUB = ""
            myTxPWD = ""

            ' Replaces the empty flags with "False", so a new instance never exposes the empty
            ' strings set above.
            SetDefault()

        End Sub
#End Region

#Region "Public Method"
        ''' <summary>
        ''' コピーする
        ''' </summary>
        ''' <returns>コピー情報</returns>
        Public Function Copy() As CFaxSendMode

            ' The constructor's defaults are overwritten field by field, and the timer is replaced
            ' by a copy of this one.
            Dim result As New CFaxSendMode

            With result
                .QuickSend = Me.QuickSend
                .PasswordSend = Me.PasswordSend
                .PollingSend = Me.PollingSend
                .FCode = Me.FCode
                .IdSend = Me.IdSend
                .Timer = Me.Timer.Copy
                .TxSUB = Me.TxSUB
                .TxPWD = Me.TxPWD
            End With

            Return (result)

        End Function

        ''' <summary>
        ''' 等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">比較対象</param>
        ''' <returns>等しいかどうか</returns>
        Public Overloads Function Equals(ByVal objInfo As CFaxSendMode) As Boolean

            With objInfo
                ' Goes through IsQuickSend rather than QuickSend, so the text is converted to
                ' Boolean first and "true" and "True" both give True and match.
                If Me.IsQuickSend.Equals(.IsQuickSend) = False Then Return (False)
                If Me.IsPasswordSend.Equals(.IsPasswordSend) = False Then Return (False)
                If Me.IsPollingSend.Equals(.IsPollingSend) = False Then Return (False)
                If Me.IsFCode.Equals(.IsFCode) = False Then Return (False)
                If Me.IsIdSend.Equals(.IsIdSend) = False Then Return (False)
                If Me.Timer.Equals(.Timer) = False Then Return (False)
                ' Unlike the flags, the sender name and password are compared as case-sensitive
                ' text.
                If Me.TxSUB.Equals(.TxSUB) = False Then Return (False)
                If Me.TxPWD.Equals(.TxPWD) = False Then Return (False)
            End With

            Return (True)

        End Function

        ''' <summary>
        ''' setDefault
        ''' 値をデフォルトに設定する
        ''' 最終更新 2013/09/19
        ''' </summary>
        Public Sub SetDefault()

            ' False assigned to a String field is stored as the text "False", which the Is
            ' properties convert back.
            myQuickSend = False
            myPasswordSend = False
            myPollingSend = False
            myFCode = False
            myIdSend = False
            ' Resets the existing timer in place instead of replacing it.
            myTimer.SetDefault()
            ' Sender name and password are cleared to empty text, not "False".
            myTxSUB = ""
            myTxPWD = ""

        End Sub
#End Region

#Region "補助プロパティ"

        ''' <summary>
        ''' クイック送信がオンであるかどうかを示します。
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
       Public Property IsQuickSend() As Boolean
            Get
                ' Implicit String to Boolean conversion of the stored text. The setter stores
                ' "True" or "False".
                Return (myQuickSend)
            End Get
            Set(ByVal Value As Boolean)
                myQuickSend = Value
            End Set
        End Property

        ''' <summary>
        ''' IDの送信がオンであるかどうかを示します。
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
         Public Property IsIdSend() As Boolean
            Get
                ' Same two-way conversion as IsQuickSend, applied to the ID flag.
                Return (myIdSend)
            End Get
            Set(ByVal Value As Boolean)
                myIdSend = Value
            End Set
        End Property

        ''' <summary>
        ''' 受信可能時間を設定がオンであるかどうかを示します。
        ''' </summary>
         <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPollingSend() As Boolean
            Get
                Return (myPollingSend)
            End Get
            Set(ByVal Value As Boolean)
                myPollingSend = Value
            End Set
        End Property

        ''' <summary>
        ''' Ｆコード送信がオンであるかどうかを示します。
        ''' </summary>
         <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsFCode() As Boolean
            Get
                Return (myFCode)
            End Get
            Set(ByVal Value As Boolean)
                myFCode = Value
            End Set
        End Property

        ''' <summary>
        ''' パスワード送信がオンであるかどうかを示します。
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPasswordSend() As Boolean
            Get
                ' Same conversion as IsQuickSend. Setting True stores "True" in the text field
                ' that XmlSerializer writes.
                Return (myPasswordSend)
            End Get
            Set(ByVal Value As Boolean)
                myPasswordSend = Value
            End Set
        End Property

#End Region

    End Class
End Namespace
