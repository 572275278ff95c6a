' Groups the fax settings into four nested objects under the XML type name FaxConfiguration:
' common settings, send settings, I-FAX capability and network fax settings. The class keeps no
' values of its own. Copy, Equals and SetDefault each call the same-named method on every child,
' in the same order. The constructor creates all four children, and every method here assumes none
' of them has since been set to Nothing.
Namespace Address.Parameter
    ''' <summary>
    ''' FaxConfiguration.vb
    ''' Fax設定
    ''' VSIP1.5
    ''' 2012.02.20
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="FaxConfiguration")> _
    Public Class CFaxConfiguration

#Region "Declaration"

        Private myFaxCommonMode As CFaxCommonMode   'FAX共通設定
        Private myFaxSendMode As CFaxSendMode       'Fax送信設定
        Private myIfaxMode As CIfaxCapability       'I-FAX設定
        Private myNetworkFaxMode As CNetworkFaxMode 'ネットワーク設定

#End Region

#Region "Property"

        ''' <summary>
        ''' FAX共通設定
        ''' </summary>
        Public Property FaxCommonMode() As CFaxCommonMode
            Get
                Return (myFaxCommonMode)
            End Get
            Set(ByVal Value As CFaxCommonMode)
                myFaxCommonMode = Value
            End Set
        End Property

        ''' <summary>
        ''' Fax送信設定
        ''' </summary>
        Public Property FaxSendMode() As CFaxSendMode
            Get
                Return (myFaxSendMode)
            End Get
            Set(ByVal Value As CFaxSendMode)
                myFaxSendMode = Value
            End Set
        End Property

        ''' <summary>
        ''' I-FAX設定
        ''' </summary>
        Public Property IfaxMode() As CIfaxCapability
            Get
                Return (myIfaxMode)
            End Get
            Set(ByVal Value As CIfaxCapability)
                myIfaxMode = Value
            End Set
        End Property

        ''' <summary>
        ''' ネットワーク設定
        ''' </summary>
        Public Property NetworkFaxMode() As CNetworkFaxMode
            Get
                Return (myNetworkFaxMode)
            End Get
            Set(ByVal Value As CNetworkFaxMode)
                myNetworkFaxMode = Value
            End Set
        End Property

#End Region

#Region "Constructor"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()

            ' All four children are created up front, so a new object can be copied, compared or
            ' reset without null checks.
            myFaxCommonMode = New CFaxCommonMode
            myFaxSendMode = New CFaxSendMode
            myIfaxMode = New CIfaxCapability
            myNetworkFaxMode = New CNetworkFaxMode

        End Sub
#End Region

#Region "Public Method"
        ''' <summary>
        ''' コピーする
        ''' </summary>
        ''' <returns>コピー情報</returns>
        Public Function Copy() As CFaxConfiguration

            Dim result As New CFaxConfiguration

            With result
                ' Each child goes through its own Copy rather than sharing this object's
                ' reference. For FaxCommonMode and FaxSendMode, that builds a new instance.
                .FaxCommonMode = Me.FaxCommonMode.Copy
                .FaxSendMode = Me.FaxSendMode.Copy
                .IfaxMode = Me.IfaxMode.Copy
                .NetworkFaxMode = Me.NetworkFaxMode.Copy
            End With

            Return (result)

        End Function

        ''' <summary>
        ''' 等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">比較対象</param>
        ''' <returns>等しいかどうか</returns>
        Public Overloads Function Equals(ByVal objInfo As CFaxConfiguration) As Boolean

            With objInfo
                ' Equal only if all four children report equal, and the first child that differs
                ' ends the check. FaxCommonMode compares its flags ignoring case, and FaxSendMode
                ' compares its flags as Booleans.
                If Me.FaxCommonMode.Equals(.FaxCommonMode) = False Then Return (False)
                If Me.FaxSendMode.Equals(.FaxSendMode) = False Then Return (False)
                If Me.IfaxMode.Equals(.IfaxMode) = False Then Return (False)
                If Me.NetworkFaxMode.Equals(.NetworkFaxMode) = False Then Return (False)
            End With

            Return (True)

        End Function

        ''' <summary>
        ''' setDefault
        ''' 値をデフォルトに設定する
        ''' 最終更新 2013/09/19
        ''' </summary>
        Public Sub SetDefault()

            ' Resets each child in place rather than replacing it, so references obtained earlier
            ' through these properties stay attached to this object.
            myFaxCommonMode.SetDefault()
            myFaxSendMode.SetDefault()
            myIfaxMode.SetDefault()
            myNetworkFaxMode.SetDefault()

        End Sub
#End Region


    End Class
End Namespace
