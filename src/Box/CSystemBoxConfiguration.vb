' Groups five box-configuration settings under one object, each held as its own
' CSystemBoxConfigurationSetting. Copy builds a new instance and fills each of the five slots with
' that setting's Copy result. Equals walks the same five slots in the same order and returns False
' at the first setting whose Equals fails. A setting added here has to be added to the fields, to
' Copy and to Equals together; otherwise copies and comparisons will ignore it without any error.
Namespace Box
''' <summary>
'''   システムボックス設定保持クラス
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Box")> _
Public Class CSystemBoxConfiguration
    ''' <summary>
    ''' Each field gets its own New instance, so the five settings never start out sharing one
    ''' object, and Copy and Equals can rely on none of them being Nothing at first.
    ''' </summary>
    Private myRevival As New CSystemBoxConfigurationSetting ''活性化設定
    Private myPollingSend As New CSystemBoxConfigurationSetting ''PS送信
    Private myConfirmationPrint As New CSystemBoxConfigurationSetting ''確認印刷
    Private mySecretDocument As New CSystemBoxConfigurationSetting '' 極秘文書
    Private myForceMemoryReceive As New CSystemBoxConfigurationSetting  '' 受信BOX代行
    '<--- 10.10.02 光文書対応


    ''' <summary>
    '''  オブジェクト間を複写する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Copy() As CSystemBoxConfiguration
        ' The copy assigns through the properties, so the default instances created by the new
        ' object's field initialisers are replaced by the copied settings.
        Dim objCopy As New CSystemBoxConfiguration
        With objCopy
            .Revival = Revival.Copy()
            .PollingSend = PollingSend.Copy()
            .ConfirmationPrint = ConfirmationPrint.Copy()
            .SecretDocument = SecretDocument.Copy()
            .ForceMemoryReceive = ForceMemoryReceive.Copy()
            '<--- 10.10.02 光文書対応
        End With
        Return objCopy
    End Function
    ''' <summary>
    '''    オブジェクトが等しいか比較する
    ''' </summary>
    ''' <param name="objInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Equals(ByVal objInfo As CSystemBoxConfiguration) As Boolean
        ' A Nothing argument throws at the first member access. Example: if only ConfirmationPrint
        ' differs, Revival and PollingSend are compared, then the third check returns False and
        ' the last two are never evaluated.
        With objInfo
            If (Not Me.Revival.Equals(.Revival)) Then Return False
            If (Not Me.PollingSend.Equals(.PollingSend)) Then Return False
            If (Not Me.ConfirmationPrint.Equals(.ConfirmationPrint)) Then Return False
            If (Not Me.SecretDocument.Equals(.SecretDocument)) Then Return False
            If (Not Me.ForceMemoryReceive.Equals(.ForceMemoryReceive)) Then Return False
            '<--- 10.10.02 光文書対応

        End With
        Return True
    End Function

    ''' <summary>
    '''   活性化設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Revival() As CSystemBoxConfigurationSetting
        Get
            Return myRevival
        End Get
        Set(ByVal Value As CSystemBoxConfigurationSetting)
            ' Every setter in this class accepts Nothing, but a slot holding Nothing makes a later
            ' Copy or Equals throw NullReferenceException.
            myRevival = Value
        End Set
    End Property
    ''' <summary>
    '''   PSE送信設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PollingSend() As CSystemBoxConfigurationSetting
        Get
            Return myPollingSend
        End Get
        Set(ByVal Value As CSystemBoxConfigurationSetting)
            myPollingSend = Value
        End Set
    End Property
    ''' <summary>
    '''   原稿確認印刷設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ConfirmationPrint() As CSystemBoxConfigurationSetting
        Get
            Return myConfirmationPrint
        End Get
        Set(ByVal Value As CSystemBoxConfigurationSetting)
            myConfirmationPrint = Value
        End Set
    End Property

    '--- >> 光文書対応
    Public Property SecretDocument() As CSystemBoxConfigurationSetting
        Get
            Return mySecretDocument
        End Get
        Set(ByVal Value As CSystemBoxConfigurationSetting)
            mySecretDocument = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the fifth slot, and it is copied and compared last in both Copy and Equals.
    ''' </summary>
    Public Property ForceMemoryReceive() As CSystemBoxConfigurationSetting
        Get
            Return myForceMemoryReceive
        End Get
        Set(ByVal Value As CSystemBoxConfigurationSetting)
            myForceMemoryReceive = Value
        End Set
    End Property
    '<--- 10.10.02 光文書対応


End Class
End Namespace
