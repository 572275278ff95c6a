' Bundles the web service settings: SSL and publication switches stored as On/Off text, a device
' name, and a nested CVerificationStrength. Copy and Equals reach into the nested object through
' its own Copy and Equals, so a copy has its own CVerificationStrength rather than sharing one.
' The two Boolean views decode their text differently, as noted on each getter.
Namespace AdminSetting.Network.Parameter
    
    ''' <summary>
    ''' WebService における Web サービス設定一覧
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("WebService")> _
    Public Class CWebService
        Private Const FUNC_STATUS_ON As String = "On"       '機能が有効（On）
        Private Const FUNC_STATUS_OFF As String = "Off"     '機能が無効（Off）

        ''' <summary>SSL通信の利用</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myEnableSsl As String = FUNC_STATUS_OFF
        Public Property EnableSsl() As String
            Get
                Return myEnableSsl
            End Get
            Set(ByVal Value As String)
                myEnableSsl = Value
            End Set
        End Property

        ''' <summary>機器名称（他の装置からの名称）</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myFriendlyName As String = ""
        Public Property FriendlyName() As String
            Get
                Return myFriendlyName
            End Get
            Set(ByVal Value As String)
                myFriendlyName = Value
            End Set
        End Property

        ''' <summary>有効性の検証項目</summary>
        ''' <value>CVerificationStrength</value>
        ''' <returns>CVerificationStrength</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myVerificationStrength As CVerificationStrength = New CVerificationStrength()
        ''' <summary>
        ''' The setter accepts any instance, including Nothing. Copy and Equals call methods on this
        ''' object, so both need it to be non-null.
        ''' </summary>
        Public Property VerificationStrength() As CVerificationStrength
            Get
                Return myVerificationStrength
            End Get
            Set(ByVal Value As CVerificationStrength)
                myVerificationStrength = Value
            End Set
        End Property

        ''' <summary>公開サービス</summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Private myPublicationService As String = FUNC_STATUS_OFF
        Public Property PublicationService() As String
            Get
                Return myPublicationService
            End Get
            Set(ByVal Value As String)
                myPublicationService = Value
            End Set
        End Property

        ''' <summary>
        ''' インスタンスをコピーします
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CWebService
            Dim objReturnObject As New CWebService()

            With objReturnObject
                .EnableSsl = EnableSsl
                .FriendlyName = FriendlyName
                ' VerificationStrength.Copy builds a new CVerificationStrength, so editing the
                ' copy's checks leaves this instance untouched.
                .VerificationStrength = VerificationStrength.Copy()
                .PublicationService = PublicationService
            End With


            Return objReturnObject
        End Function


        ''' <summary>
        ''' インスタンスの内容が等しいかを判定します
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CWebService) As Boolean
            ' Checks stop at the first difference. The nested VerificationStrength is compared
            ' field by field through CVerificationStrength.Equals, and the three strings by
            ' ordinal String.Equals, which needs them non-null on this side.
            With objInfo
                If EnableSsl.Equals(.EnableSsl) = False Then
                    Return False
                ElseIf FriendlyName.Equals(.FriendlyName) = False Then
                    Return False
                ElseIf VerificationStrength.Equals(.VerificationStrength) = False Then
                    Return False
                ElseIf PublicationService.Equals(.PublicationService) = False Then
                    Return False
                End If
            End With

            Return True
        End Function


        ''' <summary>SSL通信の利用</summary>
        ''' <value>Boolean</value>
        ''' <returns>Boolean</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsEnableSsl() As Boolean
            Get
                ' Only the exact text "Off" reads False; everything else, including an empty
                ' string or Nothing, reads True. For example, EnableSsl = "" gives IsEnableSsl
                ' True, while PublicationService = "" gives IsPublicationService False.
                If (myEnableSsl = FUNC_STATUS_OFF) Then
                    Return False
                End If

                Return True
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myEnableSsl = FUNC_STATUS_ON
                Else
                    myEnableSsl = FUNC_STATUS_OFF
                End If
            End Set
        End Property

        ''' <summary>公開サービス</summary>
        ''' <value>Boolean</value>
        ''' <returns>Boolean</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsPublicationService() As Boolean
            Get
                ' Nothing or empty is replaced by "Off" and stored, so reading this property can
                ' change what PublicationService returns and how Equals compares it.
                If myPublicationService Is Nothing OrElse _
                    myPublicationService.Length = 0 Then
                    ' 未設定の場合はOFFを設定する
                    myPublicationService = FUNC_STATUS_OFF
                End If
                
                If (myPublicationService.Equals(FUNC_STATUS_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    myPublicationService = FUNC_STATUS_ON
                Else
                    myPublicationService = FUNC_STATUS_OFF
                End If
            End Set
        End Property

    End Class
End Namespace
