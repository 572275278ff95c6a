' Holds one authenticated user's settings as an XML-serializable object. Plain text fields cover
' account number, user type, address, name, passwords, tracking, card and biometric data, server,
' icon and account stop. Nested limit objects cover functions, print counts, send colour, box
' registration and refer licence. The constructor and SetDefault fill defaults, and Copy builds an
' independent instance by copying each string and calling each nested object's Copy. Equals
' compares property by property and hands nested objects to their own Equals, while IsAccountStop
' and DispAuthNo are XmlIgnore views that interpret the stored text and are not serialized.
Imports System.Xml.Serialization

Namespace UserAuth.Parameter
    ''' <summary>
    ''' 認証ユーザ情報ファイル
    ''' </summary>
    ''' <remarks>認証ユーザ情報ファイルを遷移するクラス</remarks>
    <XmlType(TypeName:="AuthUserSetting")> _
    Public Class CAuthUserSetting
        ''' <summary>
        ''' 認証アカウントNo
        ''' </summary>
        ''' <remarks>本体のログインユーザリストの番号を示す</remarks>
        Private myAuthNo As String

        ''' <summary>
        ''' ユーザタイプ
        ''' </summary>
        ''' <remarks>ユーザタイプを示す</remarks>
        Private myUserType As String

        ''' <summary>
        ''' アドレス
        ''' </summary>
        ''' <remarks>アドレスを示す</remarks>
        Private myAddress As String

        ''' <summary>
        ''' ユーザ名
        ''' </summary>
        ''' <remarks>ユーザ名を示す</remarks>
        Private myUserName As String

        ''' <summary>
        ''' OverWritePassword
        ''' </summary>
        ''' <remarks>OverWritePasswordを示す</remarks>
        Private myOverWritePassword As String

        ''' <summary>
        ''' パスワード
        ''' </summary>
        ''' <remarks>パスワードを示す</remarks>
        Private myPassword As String

        ''' <summary>
        ''' 追跡対象用紙タイプ
        ''' </summary>
        ''' <remarks>追跡対象用紙タイプを示す</remarks>
        Private myTargetTrackType As String

        ''' <summary>
        ''' トラックID
        ''' </summary>
        ''' <remarks>トラックIDを示す</remarks>
        Private myTrackID As String

        ''' <summary>
        ''' トラック名
        ''' </summary>
        ''' <remarks>トラック名を示す</remarks>
        Private myTrackName As String

        ''' <summary>
        ''' 機能制限
        ''' </summary>
        ''' <remarks>機能制限を示す</remarks>
        Private myFunctionLimit As CFunctionLimit

        ''' <summary>
        ''' トータルプリント数の制限
        ''' </summary>
        ''' <remarks>トータルプリント数の制限</remarks>
        Private myTotalPrint As CTotalPrint

        ''' <summary>
        ''' 白黒プリント数の制限
        ''' </summary>
        ''' <remarks>白黒プリント数の制限</remarks>
        Private myBwPrint As CBwPrint

        ''' <summary>
        ''' カラープリント数の制限
        ''' </summary>
        ''' <remarks>カラープリント数の制限</remarks>
        Private myColorPrint As CColorPrint

        ''' <summary>
        ''' 送信色制限
        ''' </summary>
        ''' <remarks>送信色制限を示す</remarks>
        Private myColorSend As CUserColorSend

        ''' <summary>
        ''' Card認証データ
        ''' </summary>
        ''' <remarks>Card認証データを示す</remarks>
        Private myCardAuthData As String

        ''' <summary>
        ''' Biometric認証データ
        ''' </summary>
        ''' <remarks>Biometric認証データを示す</remarks>
        Private myBiometricAuthData As String

        ''' <summary>
        ''' ボックス登録制限情報設定
        ''' </summary>
        Private myBoxNumberLimit As CUserBoxLimit

        ''' <summary>
        ''' UserReferLicence設定
        ''' </summary>
        Private myReferLicence As CUserReferLicence

        ''' <summary>
        ''' ServerName設定
        ''' </summary>
        Private myServerName As String

        ''' <summary>
        ''' IconID設定
        ''' </summary>
        Private myIconID As String

        ''' <summary>
        ''' AccountStop設定
        ''' </summary>
        Private myAccountStop As String

        ''' <summary>
        ''' 認証アカウントNoプロパティ
        ''' </summary>
        ''' <remarks>認証アカウントNo</remarks>
        Public Property AuthNo() As String
            Get
                ' Raw account number text as stored and serialized; DispAuthNo derives the
                ' zero-padded display form from it.
                Return Me.myAuthNo
            End Get
            Set(ByVal Value As String)
                ' No validation happens here; any text, including Nothing, is stored, and
                ' DispAuthNo shows an empty string for non-numeric values.
                Me.myAuthNo = Value
            End Set
        End Property

        ''' <summary>
        ''' ユーザタイププロパティ
        ''' </summary>
        ''' <remarks>ユーザタイプ</remarks>
        Public Property UserType() As String
            Get
                Return Me.myUserType
            End Get
            Set(ByVal Value As String)
                Me.myUserType = Value
            End Set
        End Property

        ''' <summary>
        ''' アドレスプロパティ
        ''' </summary>
        ''' <remarks>アドレス</remarks>
        Public Property Address() As String
            Get
                Return Me.myAddress
            End Get
            Set(ByVal Value As String)
                Me.myAddress = Value
            End Set
        End Property

        ''' <summary>
        ''' ユーザ名プロパティ
        ''' </summary>
        ''' <remarks>ユーザ名</remarks>
        Public Property UserName() As String
            Get
                Return Me.myUserName
            End Get
            Set(ByVal Value As String)
                Me.myUserName = Value
            End Set
        End Property

        ''' <summary>
        ''' OverWritePasswordプロパティ
        ''' </summary>
        ''' <remarks>OverWritePassword</remarks>
        Public Property OverWritePassword() As String
            Get
                ' Kept as text rather than Boolean; the constructor starts it at "True" and
                ' SetDefault leaves it unchanged.
                Return Me.myOverWritePassword
            End Get
            Set(ByVal Value As String)
                Me.myOverWritePassword = Value
            End Set
        End Property

        ''' <summary>
        ''' パスワードプロパティ
        ''' </summary>
        ''' <remarks>パスワード</remarks>
        Public Property Password() As String
            Get
                Return Me.myPassword
            End Get
            Set(ByVal Value As String)
                Me.myPassword = Value
            End Set
        End Property

        ''' <summary>
        ''' 追跡対象用紙タイププロパティ
        ''' </summary>
        ''' <remarks>追跡対象用紙タイプ</remarks>
        Public Property TargetTrackType() As String
            Get
                Return Me.myTargetTrackType
            End Get
            Set(ByVal Value As String)
                Me.myTargetTrackType = Value
            End Set
        End Property

        ''' <summary>
        ''' トラックIDプロパティ
        ''' </summary>
        ''' <remarks>トラックID</remarks>
        Public Property TrackID() As String
            Get
                Return Me.myTrackID
            End Get
            Set(ByVal Value As String)
                Me.myTrackID = Value
            End Set
        End Property

        ''' <summary>
        ''' トラック名プロパティ
        ''' </summary>
        ''' <remarks>トラック名</remarks>
        Public Property TrackName() As String
            Get
                Return Me.myTrackName
            End Get
            Set(ByVal Value As String)
                Me.myTrackName = Value
            End Set
        End Property

        ''' <summary>
        ''' 機能制限プロパティ
        ''' </summary>
        ''' <remarks>機能制限</remarks>
        Public Property FunctionLimit() As CFunctionLimit
            Get
                Return Me.myFunctionLimit
            End Get
            Set(ByVal value As CFunctionLimit)
                Me.myFunctionLimit = value
            End Set
        End Property

        ''' <summary>
        ''' トータルプリント数の制限プロパティ
        ''' </summary>
        ''' <remarks>トータルプリント数の制限</remarks>
        Public Property TotalPrint() As CTotalPrint
            Get
                Return Me.myTotalPrint
            End Get
            Set(ByVal Value As CTotalPrint)
                Me.myTotalPrint = Value
            End Set
        End Property

        ''' <summary>
        ''' 白黒プリント数の制限プロパティ
        ''' </summary>
        ''' <remarks>白黒プリント数の制限</remarks>
        Public Property BwPrint() As CBwPrint
            Get
                Return Me.myBwPrint
            End Get
            Set(ByVal Value As CBwPrint)
                Me.myBwPrint = Value
            End Set
        End Property

        ''' <summary>
        ''' カラープリント数の制限プロパティ
        ''' </summary>
        ''' <remarks>カラープリント数の制限</remarks>
        Public Property ColorPrint() As CColorPrint
            Get
                Return Me.myColorPrint
            End Get
            Set(ByVal Value As CColorPrint)
                Me.myColorPrint = Value
            End Set
        End Property

        ''' <summary>
        ''' 送信色制限プロパティ
        ''' </summary>
        ''' <remarks>送信色制限</remarks>
        Public Property ColorSend() As CUserColorSend
            Get
                Return Me.myColorSend
            End Get
            Set(ByVal Value As CUserColorSend)
                Me.myColorSend = Value
            End Set
        End Property

        ''' <summary>
        ''' Card認証データプロパティ
        ''' </summary>
        ''' <remarks>Card認証データ</remarks>
        Public Property CardAuthData() As String
            Get
                Return Me.myCardAuthData
            End Get
            Set(ByVal Value As String)
                Me.myCardAuthData = Value
            End Set
        End Property

        ''' <summary>
        ''' Biometric認証データプロパティ
        ''' </summary>
        ''' <remarks>Biometric認証データ</remarks>
        Public Property BiometricAuthData() As String
            Get
                Return Me.myBiometricAuthData
            End Get
            Set(ByVal Value As String)
                Me.myBiometricAuthData = Value
            End Set
        End Property

        ''' <summary>
        ''' ボックス登録制限設定プロパティ
        ''' </summary>
        ''' <remarks>ボックス登録制限</remarks>
        Public Property BoxNumberLimit() As CUserBoxLimit
            Get
                Return Me.myBoxNumberLimit
            End Get
            Set(ByVal Value As CUserBoxLimit)
                Me.myBoxNumberLimit = Value
            End Set
        End Property

        ''' <summary>
        ''' UserReferLicence設定プロパティ
        ''' </summary>
        <XmlElement(ElementName:="ReferLicence")> _
        Public Property ReferLicence() As CUserReferLicence
            Get
                ' The XmlElement attribute on this property fixes its XML element name as
                ' ReferLicence.
                Return Me.myReferLicence
            End Get
            Set(ByVal Value As CUserReferLicence)
                Me.myReferLicence = Value
            End Set
        End Property

        ''' <summary>
        ''' ServerName設定プロパティ
        ''' </summary>
        Public Property ServerName() As String
            Get
                Return Me.myServerName
            End Get
            Set(ByVal Value As String)
                Me.myServerName = Value
            End Set
        End Property

        ''' <summary>
        ''' IconID設定プロパティ
        ''' </summary>
        Public Property IconID() As String
            Get
                Return Me.myIconID
            End Get
            Set(ByVal Value As String)
                Me.myIconID = Value
            End Set
        End Property

        ''' <summary>
        ''' AccountStop設定プロパティ
        ''' </summary>
        Public Property AccountStop() As String
            Get
                ' Any text is accepted here; IsAccountStop interprets it case-insensitively
                ' against FUNC_ON and replaces Nothing or empty with FUNC_OFF.
                Return Me.myAccountStop
            End Get
            Set(ByVal Value As String)
                Me.myAccountStop = Value
            End Set
        End Property

        ''' <summary>
        ''' アカウントNoの長さ
        ''' </summary>
        ''' <remarks>アカウントNoの長さは4文字</remarks>
        Public Const LENGTH_NUMBER As Integer = 4

        ''' <summary>
        ''' 機能設定項目のON
        ''' </summary>
        ''' <remarks>機能設定項目のON</remarks>
        Public Const FUNC_ON As String = "On"

        ''' <summary>
        ''' 機能設定項目のOFF
        ''' </summary>
        ''' <remarks>機能設定項目のOFF</remarks>
        Public Const FUNC_OFF As String = "Off"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()
            ' XmlSerializer needs this public parameterless constructor and runs it before reading
            ' elements, so any element missing from the XML keeps the default set here. Every
            ' nested limit object exists from the start, so Copy, Equals and SetDefault can call
            ' into it on a new instance.
            Me.myAuthNo = ""
            ' UserType defaults to the text "User"; SetDefault restores the same value.
            Me.myUserType = "User"
            Me.myAddress = ""
            Me.myUserName = ""
            ' OverWritePassword starts as the text "True", not a Boolean.
            Me.myOverWritePassword = "True"
            Me.myPassword = ""
            ' TargetTrackType starts as "TrackName"; SetDefault does not reset it.
            Me.myTargetTrackType = "TrackName"
            Me.myTrackID = ""
            Me.myTrackName = ""
            Me.myFunctionLimit = New CFunctionLimit
            Me.myTotalPrint = New CTotalPrint
            Me.myBwPrint = New CBwPrint
            Me.myColorPrint = New CColorPrint
            Me.myColorSend = New CUserColorSend
            ' Card and biometric data both start as the literal text "NoExist" rather than empty.
            Me.myCardAuthData = "NoExist"
            Me.myBiometricAuthData = "NoExist"
            Me.myBoxNumberLimit = New CUserBoxLimit
            Me.myReferLicence = New CUserReferLicence
            Me.myServerName = ""
            Me.myIconID = "1"
            ' Stored as FUNC_OFF text, so IsAccountStop reads False for a new instance.
            Me.myAccountStop = CAuthUserSetting.FUNC_OFF
        End Sub

        ''' <summary>
        ''' コピー処理
        ''' </summary>
        Public Function Copy() As CAuthUserSetting
            ' Builds a separate instance. String values are immutable, so sharing them is
            ' harmless, while each nested limit object is replaced with the result of its own Copy
            ' so later edits on one side do not reach the other. Each nested property must be
            ' non-Nothing here, or its Copy call throws NullReferenceException.
            Dim copyData As New CAuthUserSetting
            With copyData
                .AuthNo = Me.AuthNo
                .UserType = Me.UserType
                .Address = Me.Address
                .UserName = Me.UserName
                .OverWritePassword = Me.OverWritePassword
                .Password = Me.Password
                .TargetTrackType = Me.TargetTrackType
                .TrackID = Me.TrackID
                .TrackName = Me.TrackName
                ' These replace the default nested objects that the New CAuthUserSetting
                ' constructor just created.
                .FunctionLimit = Me.FunctionLimit.Copy
                .TotalPrint = Me.TotalPrint.Copy
                .BwPrint = Me.BwPrint.Copy
                .ColorPrint = Me.ColorPrint.Copy
                .ColorSend = Me.ColorSend.Copy
                .CardAuthData = Me.CardAuthData
                .BiometricAuthData = Me.BiometricAuthData
                .BoxNumberLimit = Me.BoxNumberLimit.Copy
                .ReferLicence = Me.ReferLicence.Copy
                .ServerName = Me.ServerName
                .IconID = Me.IconID
                .AccountStop = Me.AccountStop
            End With
            Return copyData
        End Function

        ''' <summary>
        ''' 等質性判定処理
        ''' </summary>
        ''' <param name="objInfo">比較対象CAuthUserSetting</param>
        ''' <returns>判定結果</returns>
        ''' <remarks>同じ場合、True</remarks>
        Public Function Equals(ByVal objInfo As CAuthUserSetting) As Boolean
            ' Compares the 21 properties in declaration order and returns False at the first
            ' difference. Strings use String.Equals, which is ordinal and case-sensitive, so
            ' "user" and "User" differ. objInfo and each property of this instance must be
            ' non-Nothing, since a method is called on them.
            With objInfo
                If Not Me.AuthNo.Equals(.AuthNo) Then
                    Return False
                End If
                If Not Me.UserType.Equals(.UserType) Then
                    Return False
                End If
                If Not Me.Address.Equals(.Address) Then
                    Return False
                End If
                If Not Me.UserName.Equals(.UserName) Then
                    Return False
                End If
                If Not Me.OverWritePassword.Equals(.OverWritePassword) Then
                    Return False
                End If
                If Not Me.Password.Equals(.Password) Then
                    Return False
                End If
                If Not Me.TargetTrackType.Equals(.TargetTrackType) Then
                    Return False
                End If
                If Not Me.TrackID.Equals(.TrackID) Then
                    Return False
                End If
                If Not Me.TrackName.Equals(.TrackName) Then
                    Return False
                End If
                ' Nested objects decide equality by their own Equals; for example CBwPrint ignores
                ' case in LimitOn and Print, and CColorPrint ignores Limit while its limit is off.
                If Not Me.FunctionLimit.Equals(.FunctionLimit) Then
                    Return False
                End If
                If Not Me.TotalPrint.Equals(.TotalPrint) Then
                    Return False
                End If
                If Not Me.BwPrint.Equals(.BwPrint) Then
                    Return False
                End If
                If Not Me.ColorPrint.Equals(.ColorPrint) Then
                    Return False
                End If
                If Not Me.ColorSend.Equals(.ColorSend) Then
                    Return False
                End If
                If Not Me.CardAuthData.Equals(.CardAuthData) Then
                    Return False
                End If
                If Not Me.BiometricAuthData.Equals(.BiometricAuthData) Then
                    Return False
                End If
                If Not Me.BoxNumberLimit.Equals(.BoxNumberLimit) Then
                    Return False
                End If
                If Not Me.ReferLicence.Equals(.ReferLicence) Then
                    Return False
                End If
                If Not Me.ServerName.Equals(.ServerName) Then
                    Return False
                End If
                If Not Me.IconID.Equals(.IconID) Then
                    Return False
                End If
                ' Compared as raw text, so "on" and "On" count as different even though
                ' IsAccountStop reads True for both.
                If Not Me.AccountStop.Equals(.AccountStop) Then
                    Return False
                End If
            End With
            ' Reached only when every check above matched.
            Return True
        End Function

        ''' <summary>
        ''' 有効どうかプロパティ(Bool値)
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsAccountStop() As Boolean
            Get
                ' The getter writes back: a Nothing or empty AccountStop is replaced by FUNC_OFF,
                ' so reading IsAccountStop can change AccountStop and therefore what Equals and
                ' serialization see afterwards.
                If Me.myAccountStop Is Nothing OrElse Me.myAccountStop.Length = 0 Then
                    Me.myAccountStop = CAuthUserSetting.FUNC_OFF
                End If

                ' Both sides are upper-cased before comparing, so "On", "ON" and "on" give True;
                ' any other text, such as "Off" or "Yes", gives False.
                If Me.myAccountStop.ToUpper.Equals(CAuthUserSetting.FUNC_ON.ToUpper) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal Value As Boolean)
                ' Writes only the canonical "On" or "Off" form, replacing whatever casing was
                ' stored.
                If Value Then
                    Me.myAccountStop = CAuthUserSetting.FUNC_ON
                Else
                    Me.myAccountStop = CAuthUserSetting.FUNC_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' アカウントNoの表示用プロパティ
        ''' </summary>
        <XmlIgnore()> _
        Public ReadOnly Property DispAuthNo() As String
            Get
                ' IsNumeric decides whether padding applies; PadLeft adds leading zeros up to
                ' LENGTH_NUMBER without truncating, so "12" becomes "0012", "12345" stays "12345",
                ' and "" or "abc" give an empty string.
                If IsNumeric(Me.myAuthNo) Then
                    Return Me.myAuthNo.PadLeft(CAuthUserSetting.LENGTH_NUMBER, "0"c)
                Else
                    Return ""
                End If
            End Get
        End Property

        ''' <summary>
        '''  セットデフォルト処理
        ''' </summary>
        ''' <remarks>デフォルト値を設定する処理</remarks>
        Public Sub SetDefault()

            ' Resets this instance in place rather than creating a new one. Scalar fields get the
            ' same defaults as the constructor, and the nested objects keep their identity but are
            ' reset through their own SetDefault. OverWritePassword and TargetTrackType are not
            ' touched and keep their current values.
            Me.myAuthNo = ""
            Me.myUserType = "User"
            Me.myAddress = ""
            Me.myUserName = ""
            Me.myPassword = ""
            Me.myTrackID = ""
            Me.myTrackName = ""
            ' Because SetDefault is called on the existing nested objects, references to them held
            ' elsewhere see the reset values; each nested object must be non-Nothing here.
            Me.myFunctionLimit.SetDefault()
            Me.myTotalPrint.SetDefault()
            Me.myBwPrint.SetDefault()
            Me.myColorPrint.SetDefault()
            Me.myColorSend.SetDefault()
            Me.myCardAuthData = "NoExist"
            Me.myBiometricAuthData = "NoExist"
            Me.myBoxNumberLimit.SetDefault()
            Me.myReferLicence.SetDefault()
            Me.myServerName = ""
            Me.myIconID = "1"
            Me.myAccountStop = CAuthUserSetting.FUNC_OFF

        End Sub
    End Class
End Namespace
