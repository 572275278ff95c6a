' Builds a settings tree rooted at CMultiLinesSetting. The root owns a circuit parameter, which
' itself owns a monitor-sound flag, plus a function block, a line setting and a fax ID string.
' Every class offers Copy, which rebuilds nested objects through their own Copy so the result
' shares no mutable child. Every class also offers Equals, which walks the same tree and returns
' False at the first differing field. XML attributes rename the root type and one child element.
' Comparison rules vary by field: some texts compare exactly, others ignore letter case.
Imports DRADEVIO.bt.psa.v4.DataObjectInterface.Device.AdminSetting.Permanent.Parameter
Namespace AdminSetting.Permanent.Parameter
#Region "CircuitMonitorSound"
  Public Class CMultiLinesCircuitMonitorSound
#Region "Property"
    ''' <summary>
    ''' Assigning False to a String stores "False", which IsEnable reads back through CBool. CBool
    ''' throws InvalidCastException on text it cannot convert, such as an empty string.
    ''' </summary>
    Private myEnable As String = False
#Region "Enable"
    Public Property Enable() As String
      Get
        Return myEnable
      End Get
      Set(ByVal value As String)
        myEnable = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsEnable() As Boolean
      Get
        Return CBool(myEnable)
      End Get
      Set(ByVal value As Boolean)
        ' Writes "True" or "False", so setting IsEnable turns a loaded "true" into "True"; Equals
        ' below treats the two alike anyway.
        myEnable = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As CMultiLinesCircuitMonitorSound
      Dim objCopy As New CMultiLinesCircuitMonitorSound
      With objCopy
        .Enable = Me.Enable
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As CMultiLinesCircuitMonitorSound) As Boolean
      With objInfo
        ' Lower-cases both sides with the current culture first, so "True" and "true" compare
        ' equal, unlike the exact comparisons in most other classes here. Nothing on either side
        ' throws NullReferenceException.
        If Not Enable.ToLower.Equals(.Enable.ToLower) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
#End Region

#Region "CircuitParameter"
  Public Class CMultiLinesCircuitParameter
#Region "Constant"
    ''' <summary>
    ''' These constants list the dial types this class knows, but the DialType setter accepts any
    ''' text without checking it against them.
    ''' </summary>
    Public Const DialType_Pb As String = "Pb"
    Public Const DialType_Pps10 As String = "Pps10"
    Public Const DialType_Pps20 As String = "Pps20"
#End Region

#Region "Property"
    Private myDialType As String = DialType_Pb
#Region "DialType"
    Public Property DialType() As String
      Get
        Return myDialType
      End Get
      Set(ByVal value As String)
        myDialType = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myNumberOfReceive As String = ""
#Region "NumberOfReceive"
    Public Property NumberOfReceive() As String
      Get
        Return myNumberOfReceive
      End Get
      Set(ByVal value As String)
        myNumberOfReceive = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    ''' <summary>
    ''' The receive count defaults to empty text and the receive time to "0", so a fresh instance
    ''' and one loaded with "" for the time are not Equal.
    ''' </summary>
    Private myTimeOfReceive As String = "0"
#Region "TimeOfReceive"
    Public Property TimeOfReceive() As String
      Get
        Return myTimeOfReceive
      End Get
      Set(ByVal value As String)
        myTimeOfReceive = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    ''' <summary>
    ''' Created with the parent so that a fresh instance always has a child to copy and compare.
    ''' Assigning Nothing here makes Copy and Equals throw NullReferenceException.
    ''' </summary>
    Private myCircuitMonitorSound As New CMultiLinesCircuitMonitorSound
    <System.Xml.Serialization.XmlElement(ElementName:="CircuitMonitorSound")> _
    Public Property CircuitMonitorSound() As CMultiLinesCircuitMonitorSound
      Get
        Return myCircuitMonitorSound
      End Get
      Set(ByVal value As CMultiLinesCircuitMonitorSound)
        myCircuitMonitorSound = value
      End Set
    End Property
#End Region


#Region "Method"
    Public Function Copy() As CMultiLinesCircuitParameter
      Dim objCopy As New CMultiLinesCircuitParameter
      With objCopy
        .DialType = Me.DialType
        .NumberOfReceive = Me.NumberOfReceive
        .TimeOfReceive = Me.TimeOfReceive
        ' Calls the child's Copy instead of sharing the reference, so changing the monitor-sound
        ' flag on the copy leaves this object unchanged.
        .CircuitMonitorSound = Me.CircuitMonitorSound.Copy()
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As CMultiLinesCircuitParameter) As Boolean
      With objInfo
        If Not DialType.Equals(.DialType) Then Return False
        If Not NumberOfReceive.Equals(.NumberOfReceive) Then Return False
        If Not TimeOfReceive.Equals(.TimeOfReceive) Then Return False
        ' Delegates to the child's Equals, so the case-insensitive flag comparison applies here
        ' too.
        If Not CircuitMonitorSound.Equals(.CircuitMonitorSound) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
#End Region

#Region "Function"
  Public Class CMultiLinesFunction
#Region "Property"
    Private myPcFaxSetting As String = ""
#Region "PcFaxSetting"
    Public Property PcFaxSetting() As String
      Get
        Return myPcFaxSetting
      End Get
      Set(ByVal value As String)
        myPcFaxSetting = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myNumberDisplay As String = ""
#Region "NumberDisplay"
    Public Property NumberDisplay() As String
      Get
        Return myNumberDisplay
      End Get
      Set(ByVal value As String)
        myNumberDisplay = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myNameDisplay As String = ""
#Region "NameDisplay"
    Public Property NameDisplay() As String
      Get
        Return myNameDisplay
      End Get
      Set(ByVal value As String)
        myNameDisplay = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As CMultiLinesFunction
      Dim objCopy As New CMultiLinesFunction
      With objCopy
        .PcFaxSetting = Me.PcFaxSetting
        .NumberDisplay = Me.NumberDisplay
        .NameDisplay = Me.NameDisplay
      End With
      Return objCopy
    End Function

    ''' <summary>
    ''' PcFaxSetting compares exactly, while NumberDisplay and NameDisplay compare after
    ''' lower-casing. For example, "On" against "on" fails only for PcFaxSetting.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CMultiLinesFunction) As Boolean
      With objInfo
        If Not PcFaxSetting.Equals(.PcFaxSetting) Then Return False
        If Not NumberDisplay.ToLower.Equals(.NumberDisplay.ToLower) Then Return False
        If Not NameDisplay.ToLower.Equals(.NameDisplay.ToLower) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
#End Region

#Region "LineSetting"
  Public Class CMultiLinesLineSetting
#Region "Constant"
    ''' <summary>
    ''' Line2Setting defaults to the TxRx constant, and like the other constants here, these are not
    ''' enforced by the setter.
    ''' </summary>
    Public Const Line2Setting_TxRx As String = "TxRx"
    Public Const Line2Setting_ReceiveOnly As String = "ReceiveOnly"
    Public Const Line2Setting_SendOnly As String = "SendOnly"
#End Region


#Region "Property"
    Private myLine2Setting As String = Line2Setting_TxRx
#Region "Line2Setting [from v2.00]"
    Public Property Line2Setting() As String
      Get
        Return myLine2Setting
      End Get
      Set(ByVal value As String)
        myLine2Setting = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As CMultiLinesLineSetting
      Dim objCopy As New CMultiLinesLineSetting
      With objCopy
        .Line2Setting = Me.Line2Setting
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As CMultiLinesLineSetting) As Boolean
      With objInfo
        If Not Line2Setting.Equals(.Line2Setting) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
#End Region

#Region "MultiLinesSetting"
  ''' <summary>
  ''' XmlType gives the serialized type the name MultiLinesSetting instead of the class name.
  ''' </summary>
  <System.Xml.Serialization.XmlType(TypeName:="MultiLinesSetting")> _
  Public Class CMultiLinesSetting

#Region "Property"
    Private myCircuitParameter As New CMultiLinesCircuitParameter
    <System.Xml.Serialization.XmlElement(ElementName:="CircuitParameter")> _
    Public Property CircuitParameter() As CMultiLinesCircuitParameter
      Get
        Return myCircuitParameter
      End Get
      Set(ByVal value As CMultiLinesCircuitParameter)
        myCircuitParameter = value
      End Set
    End Property
#End Region


#Region "Property"
    Private myMultiLinesFunction As New CMultiLinesFunction
    ''' <summary>
    ''' Serialized under the element name Function, which differs from the property name
    ''' MultiLinesFunction.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(ElementName:="Function")> _
    Public Property MultiLinesFunction() As CMultiLinesFunction
      Get
        Return myMultiLinesFunction
      End Get
      Set(ByVal value As CMultiLinesFunction)
        myMultiLinesFunction = value
      End Set
    End Property
#End Region


#Region "Property"
    Private myLineSetting As New CMultiLinesLineSetting
    <System.Xml.Serialization.XmlElement(ElementName:="LineSetting")> _
    Public Property LineSetting() As CMultiLinesLineSetting
      Get
        Return myLineSetting
      End Get
      Set(ByVal value As CMultiLinesLineSetting)
        myLineSetting = value
      End Set
    End Property
#End Region


#Region "Property"
    Private myMultiLinesFaxID As String = ""
#Region "MultiLinesFaxID"
    Public Property MultiLinesFaxID() As String
      Get
        Return myMultiLinesFaxID
      End Get
      Set(ByVal value As String)
        myMultiLinesFaxID = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As CMultiLinesSetting
      Dim objCopy As New CMultiLinesSetting
      With objCopy
        ' Each child is copied through its own Copy, so the result and the source share no child
        ' object. The fax ID needs no such step because strings cannot change.
        .CircuitParameter = Me.CircuitParameter.Copy()
        .MultiLinesFunction = Me.MultiLinesFunction.Copy()
        .LineSetting = Me.LineSetting.Copy()
        .MultiLinesFaxID = Me.MultiLinesFaxID
      End With
      Return objCopy
    End Function

    ''' <summary>
    ''' Checks the children in order and returns False at the first difference. A child set to
    ''' Nothing on either side throws NullReferenceException.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CMultiLinesSetting) As Boolean
      With objInfo
        If Not CircuitParameter.Equals(.CircuitParameter) Then Return False
        If Not MultiLinesFunction.Equals(.MultiLinesFunction) Then Return False
        If Not LineSetting.Equals(.LineSetting) Then Return False
        If Not MultiLinesFaxID.Equals(.MultiLinesFaxID) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
#End Region
End Namespace
