' Holds the WebDAV server switch, its SSL mode and counter-password fields for XML serialization,
' with Boolean views over the On/Off strings. The password-write flag and the re-entered password
' exist only behind XmlIgnore properties, so they are not part of the XML and come back False and
' empty after deserialization. Equals compares Enable through its Boolean view and compares
' CounterPassword only while the write flag is set. Copy carries the flag over but not
' ReinputPass.
Imports System.Xml.Serialization


Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' WebDav Server パスワードステータス一覧
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType("WebDavServerSetting")> _
    Public Class CWebDavServerSetting
        ''' <summary>有効</summary>
        Public Const ENABLE_ON As String = "On"
        ''' <summary>無効</summary>
        Public Const ENABLE_OFF As String = "Off"

        ''' <summary>SSL 無効</summary>
        Public Const SSL_OFF As String = "Off"
        ''' <summary>SSL のみ</summary>
        Public Const SSL_ONLY As String = "SslOnly"
        ''' <summary>SSL と非SSL の両方</summary>
        Public Const SSL_BOTH As String = "SslBoth"

        ''' <summary>
        ''' Both start as "Off", the same text as ENABLE_OFF and SSL_OFF, so a new instance reads as
        ''' disabled with SSL off.
        ''' </summary>
        Private myEnable As String = "Off"
        Private mySSL As String = "Off"

        ''' <summary>
        ''' Counter パスワード
        ''' </summary>
        ''' <remarks></remarks>
        Private myCounterPassword As String = ""
        ''' <summary>
        ''' Counter パスワードへの書き込み有無
        ''' </summary>
        ''' <remarks></remarks>
        Private myCounterPasswordWrite As Boolean = False

        ''' <summary>
        ''' Counter パスワード照合時に使用する、入力された現在の Counter パスワード
        ''' </summary>
        ''' <remarks></remarks>
        Private myCurrentCounterPassword As String = ""

        ''' <summary>
        ''' 初期パスワードの使用
        ''' </summary>
        ''' <remarks></remarks>
        Private myInitialPasswordCheck As String = ""

        ''' <summary>OS機能の利用</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>SSL設定</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property Ssl() As String
            Get
                Return mySSL
            End Get
            Set(ByVal Value As String)
                ' Expected values are SSL_OFF, SSL_ONLY or SSL_BOTH; the setter stores any string
                ' without checking it.
                mySSL = Value
            End Set
        End Property

        ''' <summary>
        ''' Counter パスワード照合時に使用する、入力された現在の Counter パスワードを取得/設定します
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CurrentCounterPassword() As String
            Get
                Return myCurrentCounterPassword
            End Get
            Set(ByVal Value As String)
                myCurrentCounterPassword = Value
            End Set
        End Property

        ''' <summary>
        ''' Counter パスワードを取得/設定します
        ''' </summary>
        ''' <remarks></remarks>
        Public Property CounterPassword() As String
            Get
                Return myCounterPassword
            End Get
            Set(ByVal Value As String)
                myCounterPassword = Value
            End Set
        End Property

        ''' <summary>
        ''' 初期パスワードの使用の有無を取得/設定します
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property InitialPasswordCheck() As String
            Get
                Return myInitialPasswordCheck
            End Get
            Set(ByVal Value As String)
                myInitialPasswordCheck = Value
            End Set
        End Property

        ''' <summary>再入力パスワード</summary>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myReinputPass As String = ""

        ''' <summary>再入力パスワード</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        <XmlIgnore()> _
        Public Property ReinputPass() As String
            Get
                Return myReinputPass
            End Get
            Set(ByVal Value As String)
                myReinputPass = Value
            End Set
        End Property

        ''' <summary>
        ''' インスタンスをコピーします
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CWebDavServerSetting
            Dim objReturnObject As New CWebDavServerSetting()

            With objReturnObject
                .Enable = Enable
                .Ssl = Ssl
                .CounterPassword = CounterPassword
                ' The write flag has no String form, so it is copied through its Boolean property.
                ' ReinputPass is neither copied nor compared, and stays empty in the copy.
                .IsCounterPasswordWrite = IsCounterPasswordWrite
                .CurrentCounterPassword = CurrentCounterPassword
                .InitialPasswordCheck = InitialPasswordCheck
            End With


            Return objReturnObject
        End Function


        ''' <summary>
        ''' インスタンスの内容が等しいかを判定します
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CWebDavServerSetting) As Boolean
            ' objInfo must be non-null, and this instance's CurrentCounterPassword and
            ' InitialPasswordCheck must be non-null for the String.Equals calls below.
            With objInfo
                ' Enable is compared through IsEnable, so "Off", "" and any other text that is not
                ' "On" all count as the same value.
                If Me.IsEnable <> .IsEnable Then
                    Return False
                ElseIf Me.Ssl <> .Ssl Then
                    Return False
                ElseIf Me.IsCounterPasswordWrite <> .IsCounterPasswordWrite Then
                    Return False
                ElseIf Me.IsCounterPasswordWrite = True AndAlso Me.CounterPassword <> .CounterPassword Then
                    Return False
                ElseIf Me.CurrentCounterPassword.Equals(.CurrentCounterPassword) = False Then
                    Return False
                ElseIf Me.InitialPasswordCheck.Equals(.InitialPasswordCheck) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Only ENABLE_ON reads True. Nothing, empty or any other text reads False without
                ' changing the field.
                If myEnable = ENABLE_ON Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myEnable = ENABLE_ON
                Else
                    myEnable = ENABLE_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' Counter パスワードへの書き込みの有無を取得/設定します
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsCounterPasswordWrite() As Boolean
            Get        
                Return myCounterPasswordWrite
            End Get
            Set(ByVal Value As Boolean)
                myCounterPasswordWrite = Value
            End Set
        End Property

        ''' <summary>
        ''' 初期パスワードの使用の有無を取得/設定します
        ''' </summary>
        ''' <value>Boolean</value>
        ''' <returns>Boolean</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        <XmlIgnore()> _
        Public Property IsInitialPasswordCheck() As Boolean
            Get
                ' Unlike IsEnable, this getter stores "Off" when the field is Nothing or empty. A
                ' fresh instance's empty field therefore becomes "Off" on first read, which
                ' changes InitialPasswordCheck and the Equals result.
                If myInitialPasswordCheck Is Nothing OrElse _
                    myInitialPasswordCheck.Length = 0 Then
                    ' 未設定の場合はOFFを設定する
                    myInitialPasswordCheck = ENABLE_OFF
                End If

                If (myInitialPasswordCheck.Equals(ENABLE_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    myInitialPasswordCheck = ENABLE_ON
                Else
                    myInitialPasswordCheck = ENABLE_OFF
                End If
            End Set
        End Property

    End Class
End Namespace
