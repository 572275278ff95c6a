' Stores TCP socket settings (enable flag, plain, SSL and ASCII-mode ports) as strings for XML
' serialization, with XmlIgnore'd Boolean views for the three flags. The Is* properties share
' backing fields with the string properties, converting with CBool on read and CStr on write. Copy
' assigns all six strings to a new instance, and Equals compares them in order, returning at the
' first mismatch.
Imports System.Xml.Serialization

Namespace AdminSetting.Network
    ''' <summary>
    ''' TcpSocketクラス
    ''' </summary>
    ''' <remarks></remarks>
    <XmlTypeAttribute(TypeName:="TcpSocket")> Public Class CTcpSocket

        ''' <summary>TCPソケット通信の利用設定</summary>
        Private myEnable As String = "False"
        ''' <summary>TCPソケットポート番号</summary>
        Private myPortNo As String = ""
        ''' <summary>ユーザSSL/TSLを使用するか</summary>
        Private myUserSslTsl As String = False
        ''' <summary>SSLポート番号</summary>
        Private mySslPortNo As String = ""
        ''' <summary>Ptintコマンドを使用しないアスキーモードを有効にするか</summary>
        Private myAsciiMode As String = False
        ''' <summary>アスキーモード専用ポート番号</summary>
        Private myAsciiModePortNo As String = ""

        ''' <summary>
        ''' TCPソケット通信の利用設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                ' Defaults to "False"; any other string is stored unchecked and converted only
                ' when IsEnable is read.
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' TCPソケットポート番号
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PortNo() As String
            Get
                ' Port numbers are kept as text and not range-checked; all three port fields start
                ' as "".
                Return myPortNo
            End Get
            Set(ByVal Value As String)
                myPortNo = Value
            End Set
        End Property

        ''' <summary>
        ''' ユーザSSL/TSLを使用するか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property UserSslTsl() As String
            Get
                ' The field is initialized from the Boolean False; converting it to String yields
                ' "False", so this starts with the same text as Enable.
                Return myUserSslTsl
            End Get
            Set(ByVal Value As String)
                myUserSslTsl = Value
            End Set
        End Property

        ''' <summary>
        ''' SSLポート番号
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SslPortNo() As String
            Get
                Return mySslPortNo
            End Get
            Set(ByVal Value As String)
                mySslPortNo = Value
            End Set
        End Property

        ''' <summary>
        ''' Ptintコマンドを使用しないアスキーモードを有効にするか
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AsciiMode() As String
            Get
                ' Like UserSslTsl, this starts as "False" through Boolean-to-String conversion of
                ' its initializer.
                Return myAsciiMode
            End Get
            Set(ByVal Value As String)
                myAsciiMode = Value
            End Set
        End Property

        ''' <summary>
        ''' アスキーモード専用ポート番号
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AsciiModePortNo() As String
            Get
                Return myAsciiModePortNo
            End Get
            Set(ByVal Value As String)
                myAsciiModePortNo = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' 自クラスのディープコピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTcpSocket

            ' Only immutable strings are copied, so assignment gives a fully independent instance.
            Dim retDataObj As New CTcpSocket

            With retDataObj
                .Enable = Enable
                .PortNo = PortNo
                .UserSslTsl = UserSslTsl
                .SslPortNo = SslPortNo
                .AsciiMode = AsciiMode
                .AsciiModePortNo = AsciiModePortNo
            End With

            Return retDataObj

        End Function

        ''' <summary>
        ''' 値比較
        ''' </summary>
        ''' <param name="objInfo">相手先の値</param>
        ''' <returns>True 一致　False 不一致</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTcpSocket) As Boolean
            ' objInfo must not be Nothing. Comparisons are ordinal and case-sensitive, so "False"
            ' and "false" are unequal even though both convert to False with CBool.
            With objInfo
                If Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If PortNo.Equals(.PortNo) = False Then
                    Return False
                End If
                ' Because the initializer produces "False", a new instance compares equal to one
                ' whose flag was set through IsUserSslTsl = False.
                If UserSslTsl.Equals(.UserSslTsl) = False Then
                    Return False
                End If
                If SslPortNo.Equals(.SslPortNo) = False Then
                    Return False
                End If
                If AsciiMode.Equals(.AsciiMode) = False Then
                    Return False
                End If
                If AsciiModePortNo.Equals(.AsciiModePortNo) = False Then
                    Return False
                End If
            End With
            ' Reached only after all six fields matched.
            Return True
        End Function

        ''' <summary>
        ''' IsEnable (bool) TCPソケット通信の利用設定 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool accepts "True"/"False" in any case and numeric text; "" or other text
                ' throws InvalidCastException.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr writes "True" or "False", matching the form of the defaults.
                myEnable = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' IsUserSslTsl (bool) ユーザSSL/TSLを使用するか 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
       Public Property IsUserSslTsl() As Boolean
            Get
                Return CBool(myUserSslTsl)
            End Get
            Set(ByVal Value As Boolean)
                myUserSslTsl = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' IsAsciiMode (bool) Ptintコマンドを使用しないアスキーモードを有効にするか 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
       Public Property IsAsciiMode() As Boolean
            Get
                ' Example: AsciiMode = "0" reads as False here, and setting IsAsciiMode = False
                ' rewrites it as "False".
                Return CBool(myAsciiMode)
            End Get
            Set(ByVal Value As Boolean)
                myAsciiMode = CStr(Value)
            End Set
        End Property


    End Class
End Namespace
