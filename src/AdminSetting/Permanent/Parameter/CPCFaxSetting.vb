' Holds fax-related settings as strings drawn from the "On"/"Off" and destination constants
' declared here, plus a communication password. The two Boolean views are XmlIgnore, so only the
' string fields reach XML. Their getters treat a missing value as "Off" and write that default
' back into the field. Reading them can therefore change what Copy copies and what Equals
' compares. Copy and Equals cover all five string fields.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    Public Class CPCFaxSetting
        ''' <summary>
        ''' A new instance starts with both flag fields at "Off" and the destination at "UserBox",
        ''' which matches what the Boolean views report for them.
        ''' </summary>
        Private myEnable As String = COMMON_OFF
        Private myReceivingBoxDestination As String = RECEIVINGBOXDESTINATION_USERBOX
        Private myPrintAfterReceived As String = COMMON_OFF
        Private myPasswordCheck As String = COMMON_OFF
        Private myCommunicationPassword As String = ""

        ''' <summary>On</summary>
        Public Const COMMON_ON As String = "On"
        ''' <summary>Off</summary>
        Public Const COMMON_OFF As String = "Off"

        ''' <summary>ファクス制御 識別子</summary>
        Public Const ENABLE_DIALIN As String = "DialIn"
        ''' <summary>ファクス送信時に情報を受信する受信先ボックス 識別子</summary>
        Public Const RECEIVINGBOXDESTINATION_MEMORYRECEIVE As String = "MemoryReceive"
        ''' <summary>ファクス制御 識別子</summary>
        Public Const RECEIVINGBOXDESTINATION_USERBOX As String = "UserBox"

        ''' <summary>
        ''' The element name repeats the property name, which keeps the XML name fixed even if the
        ''' property is renamed.
        ''' </summary>
        <XmlElement(ElementName:="Enable")> _
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to "UserBox". The setter does not check the value against the destination
        ''' constants.
        ''' </summary>
        <XmlElement(ElementName:="ReceivingBoxDestination")> _
        Public Property ReceivingBoxDestination() As String
            Get
                Return Me.myReceivingBoxDestination
            End Get
            Set(ByVal Value As String)
                Me.myReceivingBoxDestination = Value
            End Set
        End Property

        <XmlElement(ElementName:="PrintAfterReceived")> _
        Public Property PrintAfterReceived() As String
            Get
                Return Me.myPrintAfterReceived
            End Get
            Set(ByVal Value As String)
                Me.myPrintAfterReceived = Value
            End Set
        End Property

        ''' <summary>
        ''' Has no XmlElement attribute, so the serializer uses the property name by default.
        ''' </summary>
        Public Property PasswordCheck() As String
            Get
                Return Me.myPasswordCheck
            End Get
            Set(ByVal Value As String)
                Me.myPasswordCheck = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored as given and takes part in Copy and Equals like the other fields.
        ''' </summary>
        Public Property CommunicationPassword() As String
            Get
                Return Me.myCommunicationPassword
            End Get
            Set(ByVal value As String)
                Me.myCommunicationPassword = value
            End Set
        End Property

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' コピー生成
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPCFaxSetting

            ' All five fields are strings, so field-by-field assignment yields an independent
            ' clone.
            Dim objInfo As New CPCFaxSetting
            With objInfo
                .Enable = Me.Enable
                .ReceivingBoxDestination = Me.ReceivingBoxDestination
                .PrintAfterReceived = Me.PrintAfterReceived
                .PasswordCheck = Me.PasswordCheck
                .CommunicationPassword = Me.CommunicationPassword
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPCFaxSetting) As Boolean
            With objInfo
                ' Compares each field ordinally and case-sensitively. For example,
                ' PrintAfterReceived "" against "Off" is a mismatch even though
                ' IsPrintAfterReceived reads both as False, unless that getter has already
                ' rewritten "" to "Off".
                If Me.Enable.Equals(.Enable) = False Then Return False
                If Me.ReceivingBoxDestination.Equals(.ReceivingBoxDestination) = False Then Return False
                If Me.PrintAfterReceived.Equals(.PrintAfterReceived) = False Then Return False
                If Me.PasswordCheck.Equals(.PasswordCheck) = False Then Return False
                If Me.CommunicationPassword.Equals(.CommunicationPassword) = False Then Return False
            End With
            Equals = True
        End Function

#End Region

        ''' <summary>
        ''' 設定有無
        ''' </summary>
        ''' <value>Trueの場合設定あり</value>
        ''' <returns>セットされているValue(String)がOnならTrueを返します。未設定の場合はOffとして扱います。</returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsPrintAfterReceived() As Boolean
            Get
                ' Nothing or "" is normalized to "Off" and stored back. The read has a side
                ' effect: afterwards PrintAfterReceived returns "Off" instead of the empty value.
                If Me.myPrintAfterReceived Is Nothing OrElse Me.myPrintAfterReceived.Length = 0 Then
                    Me.myPrintAfterReceived = COMMON_OFF
                End If
                ' Only the exact text "On" gives True. "on", "True" or any other text reads False.
                Return (Me.myPrintAfterReceived.Equals(COMMON_ON))
            End Get
            Set(ByVal Value As Boolean)
                ' Writes the canonical constants, so a value set here always reads back unchanged.
                If Value Then
                    Me.myPrintAfterReceived = COMMON_ON
                Else
                    Me.myPrintAfterReceived = COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' 設定有無
        ''' </summary>
        ''' <value>Trueの場合設定あり</value>
        ''' <returns>セットされているValue(String)がOnならTrueを返します。未設定の場合はOffとして扱います。</returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsPasswordCheck() As Boolean
            Get
                ' Applies the same normalization as IsPrintAfterReceived: an empty or Nothing
                ' PasswordCheck becomes "Off" in the field on first read.
                If Me.myPasswordCheck Is Nothing OrElse Me.myPasswordCheck.Length = 0 Then
                    Me.myPasswordCheck = COMMON_OFF
                End If
                Return (Me.myPasswordCheck.Equals(COMMON_ON))
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    Me.myPasswordCheck = COMMON_ON
                Else
                    Me.myPasswordCheck = COMMON_OFF
                End If
            End Set
        End Property

    End Class
End Namespace
