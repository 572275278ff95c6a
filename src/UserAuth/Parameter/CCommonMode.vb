' Holds the common mode settings for user authentication as serialized strings: a limit action,
' two unauthenticated-use flags, a logout setting and a logout display setting, with constants
' giving the texts this class defines for two of them. The Boolean views IsNoAuthPrintOn,
' IsNoAuthPullScanOn and IsLogoutDisplaySetting are XmlIgnore and convert the stored text. Equals
' compares the three flag fields through these views and the other two as raw text, so differently
' spelled but equivalent flag values compare equal. Copy duplicates each string into a new
' instance.
Imports System.Xml.Serialization

Namespace UserAuth.Parameter
    ''' <summary>
    ''' 機能制限前提条件の設定を行う共通クラス
    ''' </summary>
    ''' <remarks>user_authの共通設定を遷移する。</remarks>
    <XmlType(TypeName:="CommonMode")> _
    Public Class CCommonMode
        ''' <summary>
        ''' LimitAction_Passing
        ''' </summary>
        ''' <remarks>機能未設定制限動作である旨を示す</remarks>
        Public Const LimitAction_Passing As String = "Passing"
        ''' <summary>
        ''' LimitAction_NoPassing
        ''' </summary>
        ''' <remarks>機能未設定制限動作である旨を示す</remarks>
        Public Const LimitAction_NoPassing As String = "NoPassing"

        ''' <summary>
        ''' LogoutDisplaySetting_On
        ''' </summary>
        ''' <remarks>ログアウト動作である旨を示す</remarks>
        Public Const LogoutDisplaySetting_On As String = "On"

        ''' <summary>
        ''' LogoutDisplaySetting_Off
        ''' </summary>
        ''' <remarks>ログアウト動作である旨を示す</remarks>
        Public Const LogoutDisplaySetting_Off As String = "Off"

        ''' <summary>
        ''' 機能未設定制限動作
        ''' </summary>
        ''' <remarks>機能未設定制限動作</remarks>
        Private myLimitAction As String

        ''' <summary>
        ''' 未認証プリント対応の有無
        ''' </summary>
        ''' <remarks>未認証での印刷を許可する旨を示す</remarks>
        Private myNoAuthPrintOn As String

        ''' <summary>
        ''' 未認証Pull対応の有無
        ''' </summary>
        ''' <remarks>未認証でのクライアントPCからのスキャン実行を許可する旨を示す</remarks>
        Private myNoAuthPullScanOn As String

        ''' <summary>
        ''' LogoutSetting
        ''' </summary>
        Private myLogOutSetting As String

        ''' <summary>
        ''' ログアウト動作
        ''' </summary>
        ''' <remarks>ログアウト動作</remarks>
        Private myLogoutDisplaySetting As String


        ''' <summary>
        ''' 機能未設定制限動作プロパティ
        ''' </summary>
        ''' <remarks>機能未設定制限動作</remarks>
        Public Property LimitAction() As String
            Get
                ' Any text is stored; LimitAction_Passing and LimitAction_NoPassing are the two
                ' values this class defines.
                Return Me.myLimitAction
            End Get
            Set(ByVal Value As String)
                Me.myLimitAction = Value
            End Set
        End Property

        ''' <summary>
        ''' 未認証プリント対応の有無プロパティ
        ''' </summary>
        ''' <remarks>未認証でのプリントの許可</remarks>
        Public Property NoAuthPrintOn() As String
            Get
                Return Me.myNoAuthPrintOn
            End Get
            Set(ByVal Value As String)
                Me.myNoAuthPrintOn = Value
            End Set
        End Property

        ''' <summary>
        ''' 未認証Pull対応の有無プロパティ
        ''' </summary>
        ''' <remarks>未認証Pullの許可</remarks>
        Public Property NoAuthPullScanOn() As String
            Get
                Return Me.myNoAuthPullScanOn
            End Get
            Set(ByVal Value As String)
                Me.myNoAuthPullScanOn = Value
            End Set
        End Property

        ''' <summary>
        ''' LogOutSettingプロパティ
        ''' </summary>
        ''' <remarks>LogOutSetting</remarks>
        Public Property LogOutSetting() As String
            Get
                ' Free text with no Boolean view; Equals compares it exactly.
                Return Me.myLogOutSetting
            End Get
            Set(ByVal Value As String)
                Me.myLogOutSetting = Value
            End Set
        End Property

        ''' <summary>
        ''' ログアウト動作プロパティ
        ''' </summary>
        ''' <remarks>ログアウト動作</remarks>
        Public Property LogoutDisplaySetting() As String
            Get
                Return Me.myLogoutDisplaySetting
            End Get
            Set(ByVal Value As String)
                Me.myLogoutDisplaySetting = Value
            End Set
        End Property


        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()
            ' LimitAction starts as Passing, both unauthenticated flags as "False", and both
            ' logout settings as empty, so IsLogoutDisplaySetting reads False until set.
            Me.myLimitAction = CCommonMode.LimitAction_Passing
            Me.myNoAuthPrintOn = CStr(False)
            Me.myNoAuthPullScanOn = CStr(False)
            Me.myLogOutSetting = ""
            Me.myLogoutDisplaySetting = ""
        End Sub

        ''' <summary>
        ''' コピー処理
        ''' </summary>
        Public Function Copy() As CCommonMode
            ' All fields are strings, so copying the references gives an independent instance.
            Dim copyData As New CCommonMode
            With copyData
                .LimitAction = Me.LimitAction
                .NoAuthPrintOn = Me.NoAuthPrintOn
                .NoAuthPullScanOn = Me.NoAuthPullScanOn
                .LogOutSetting = Me.LogOutSetting
                .LogoutDisplaySetting = Me.LogoutDisplaySetting
            End With
            Return copyData
        End Function


        ''' <summary>
        ''' 等質性判定処理
        ''' </summary>
        ''' <param name="objInfo">比較対象CCommonMode</param>
        ''' <returns>判定結果</returns>
        ''' <remarks>同じ場合、True</remarks>
        Public Function Equals(ByVal objInfo As CCommonMode) As Boolean
            ' objInfo must be non-Nothing. LimitAction and LogOutSetting are compared as ordinal,
            ' case-sensitive text, and the first mismatch returns False.
            With objInfo
                If Not Me.LimitAction.Equals(.LimitAction) Then
                    Return False
                End If
                ' Compared through CBool, so "True", "true" and "1" all match; empty or other
                ' non-Boolean text throws InvalidCastException here rather than returning False.
                If Not Me.IsNoAuthPrintOn.Equals(.IsNoAuthPrintOn) Then
                    Return False
                End If
                If Not Me.IsNoAuthPullScanOn.Equals(.IsNoAuthPullScanOn) Then
                    Return False
                End If
                If Not Me.LogOutSetting.Equals(.LogOutSetting) Then
                    Return False
                End If
                ' Compared through the Boolean view, so the constructor's empty value and "Off"
                ' both read False and count as equal.
                If Not Me.IsLogoutDisplaySetting.Equals(.IsLogoutDisplaySetting) Then
                    Return False
                End If
            End With
            Return True
        End Function


        ''' <summary>
        ''' 未認証プリント対応の有無プロパティ
        ''' </summary>
        ''' <returns>未認証プリント対応の有無</returns>
        ''' <remarks>Public Propertyを呼ぶ</remarks>
        <XmlIgnore()> _
        Public Property IsNoAuthPrintOn() As Boolean
            Get
                ' CBool accepts "True" or "False" in any case, and numeric text such as "1"; other
                ' text, including empty, throws InvalidCastException.
                Return CBool(Me.myNoAuthPrintOn)
            End Get
            Set(ByVal Value As Boolean)
                Me.myNoAuthPrintOn = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' 未認証Pull対応の有無プロパティ
        ''' </summary>
        ''' <returns>未認証Pull対応の有無</returns>
        ''' <remarks>Public Propertyを呼ぶ</remarks>
        <XmlIgnore()> _
        Public Property IsNoAuthPullScanOn() As Boolean
            Get
                Return CBool(Me.myNoAuthPullScanOn)
            End Get
            Set(ByVal Value As Boolean)
                Me.myNoAuthPullScanOn = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' ログアウト動作プロパティ
        ''' </summary>
        ''' <returns>ログアウト動作</returns>
        ''' <remarks>ログアウト動作</remarks>
        <XmlIgnore()> _
        Public Property IsLogoutDisplaySetting() As Boolean
            Get
                ' Case-sensitive match against "On": "On" gives True, while "on", "Off" and empty
                ' give False; a Nothing value throws NullReferenceException.
                If Me.myLogoutDisplaySetting.Equals(CCommonMode.LogoutDisplaySetting_On) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal Value As Boolean)
                ' Writes "On" or "Off", so after setting False the field holds "Off" instead of
                ' the constructor's empty text.
                If Value Then
                    Me.myLogoutDisplaySetting = CCommonMode.LogoutDisplaySetting_On
                Else
                    Me.myLogoutDisplaySetting = CCommonMode.LogoutDisplaySetting_Off
                End If
            End Set
        End Property
    End Class
End Namespace
