' Groups the send options: a send-group name, a target address type, and owned notification,
' e-mail and address sub-objects created in the constructor. Copy builds a new instance and gives
' it copies of each sub-object. Equals compares the two strings as exact text and delegates the
' rest to the sub-objects' Equals, stopping at the first difference. SetDefault restores the
' strings and resets each sub-object in place, so sub-object identity survives a reset. All three
' methods call into the sub-objects, so they must stay non-Nothing.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter


Namespace Address.Parameter

#Region "CSendConfiguration"
    ''' <summary>Send Configuration information</summary>
    <XmlType(TypeName:="SendConfiguration")> _
    Public Class CSendConfiguration

#Region "Constant"

        '-----------------------------------------------------------------------
        '	COLLECTION Definition 
        '-----------------------------------------------------------------------
        ''' <summary>SendGroup string(=Scan)</summary>
        Public Const SendGroup_Scan As String = "Scan"
        ''' <summary>SendGroup string(=Fax)</summary>
        Public Const SendGroup_Fax As String = "Fax"

        ''' <summary>SendGroup string(=DoNotCare)</summary>
        Public Const SendGroup_DoNotCare As String = "DoNotCare"
        ''' <summary>SendGroup string(=Send)</summary>
        Public Const SendGroup_Send As String = "Send"

#End Region

#Region "Variable"

        '-----------------------------------------------------------------------
        '	Variable Definition
        '-----------------------------------------------------------------------

        ''' <summary>Send Group config Unit</summary>
        Private mySendGroup As String
        ''' <summary>Notification Mode Condition</summary>
        Private myNotificationMode As CNotificationMode
        ''' <summary>Email Information </summary>
        Private myEmailInfo As CEmailInfo
        ''' <summary>TargetAddressType collection information</summary>
        Private myTargetAddressType As String
        ''' <summary>Address Information</summary>
        Private myAddressInfo As CAddressInfo

#End Region

#Region "Property"

        '-----------------------------------------------------------------------
        '	PROPERTY Definition
        '-----------------------------------------------------------------------
        ''' <summary>Set/Get SendGroup Config information</summary>        
        Public Property SendGroup() As String
            Get
                Return (mySendGroup)
            End Get
            Set(ByVal Value As String)
                ' Any text is accepted. The SendGroup_ constants give the spellings, and Equals
                ' compares this case-sensitively.
                mySendGroup = Value
            End Set
        End Property

        ''' <summary>Set/Get NotificationMode information</summary>        
        Public Property NotificationMode() As CNotificationMode
            Get
                Return (myNotificationMode)
            End Get
            Set(ByVal Value As CNotificationMode)
                ' The setter stores the caller's reference, so that object is shared with the
                ' caller until Copy is used.
                myNotificationMode = Value
            End Set
        End Property

        ''' <summary>Set/Get EmailInfo information</summary>
        Public Property EmailInfo() As CEmailInfo
            Get
                Return (myEmailInfo)
            End Get
            Set(ByVal Value As CEmailInfo)
                myEmailInfo = Value
            End Set
        End Property

        ''' <summary>Set/Get TargetAddressType information</summary>
        Public Property TargetAddressType() As String
            Get
                Return (myTargetAddressType)
            End Get
            Set(ByVal Value As String)
                myTargetAddressType = Value
            End Set
        End Property

        ''' <summary>Set/Get AddressInfo information</summary>
        Public Property AddressInfo() As CAddressInfo
            Get
                Return (myAddressInfo)
            End Get
            Set(ByVal Value As CAddressInfo)
                myAddressInfo = Value
            End Set
        End Property

#End Region

#Region "Method"

        '-----------------------------------------------------------------------
        '	CONSTRUCTOR Definition 
        '-----------------------------------------------------------------------
        ''' <summary>Initialize Class</summary>
        Public Sub New()
            ' A new instance uses the Scan group and the "Single" target type, the same two values
            ' SetDefault restores.
            mySendGroup = SendGroup_Scan
            myNotificationMode = New CNotificationMode
            myEmailInfo = New CEmailInfo
            ' "Single" is a literal without a constant, and the same text appears in SetDefault,
            ' so both places must change together.
            myTargetAddressType = "Single"
            myAddressInfo = New CAddressInfo()
        End Sub

        ''' <summary>Copy The Instance of Send Configuration Info</summary>
        ''' <returns>instance of Send Configuration information</returns>
        Public Function Copy() As CSendConfiguration
            ' The constructor's fresh sub-objects are replaced by copies of this instance's
            ' sub-objects, so the result shares no sub-object with the source.
            Dim instance As New CSendConfiguration()
            With instance
                .SendGroup = Me.SendGroup
                .NotificationMode = Me.NotificationMode.Copy
                .EmailInfo = Me.EmailInfo.Copy
                .TargetAddressType = Me.TargetAddressType
                .AddressInfo = Me.AddressInfo.Copy()
            End With
            Return instance
        End Function

        ''' <summary>Compare CSendConfiguration with its instance</summary>
        ''' <param name="objInfo">Selected Send Configuration information</param>
        ''' <returns>Value indicating whether the two object are equal or not</returns>
        Public Overloads Function Equals(ByVal objInfo As CSendConfiguration) As Boolean
            ' A Nothing argument throws on first use. For example, SendGroup "Scan" against "scan"
            ' returns False at the first check without consulting any sub-object.
            Dim compObjInfo As CSendConfiguration = objInfo
            If (Not Me.SendGroup.Equals(compObjInfo.SendGroup)) Then
                Return (False)
            End If
            If (Not Me.NotificationMode.Equals(compObjInfo.NotificationMode)) Then
                Return (False)
            End If
            If (Not Me.EmailInfo.Equals(compObjInfo.EmailInfo)) Then
                Return (False)
            End If
            If (Not Me.TargetAddressType.Equals(compObjInfo.TargetAddressType)) Then
                Return (False)
            End If
            If (Not Me.AddressInfo.Equals(compObjInfo.AddressInfo)) Then
                Return (False)
            End If
            Return (True)
        End Function

        ''' <summary>Reset default value to The member values of the class</summary>
        Public Sub SetDefault()
            mySendGroup = SendGroup_Scan
            myTargetAddressType = "Single"

            ' Unlike Copy, this keeps each sub-object's identity and resets it through its own
            ' SetDefault, so references held elsewhere see the reset values.
            myNotificationMode.SetDefault()
            myEmailInfo.SetDefault()
            myAddressInfo.SetDefault()
        End Sub

#End Region

    End Class
#End Region


End Namespace
