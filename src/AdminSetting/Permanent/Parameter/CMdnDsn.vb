' Holds five settings as text so that they serialize to XML as plain strings. Four Boolean views
' sit over the flag fields, and the XML serializer skips them. Each view reads its field through
' CBool and writes "True" or "False" back, so the text and Boolean views share one field. Copy
' builds a fresh instance field by field. Equals compares the stored text exactly, so two objects
' can report the same flags and still not be equal.
Namespace AdminSetting.Permanent.Parameter
  Public Class CMdnDsn
#Region "Property"
    ''' <summary>
    ''' Assigning a Boolean to a String field stores its text, so the flag fields start as "True" or
    ''' "False", and CBool reads these back unchanged.
    ''' </summary>
    Private myMdnRequest As String = True
    Private myDsnRequest As String = False
    Private myMdnResponse As String = True
    Private myResponseCheck As String = True
    Private myResponseTime As String = "24"


#Region "MdnRequest"
    Public Property MdnRequest() As String
      Get
        Return myMdnRequest
      End Get
      Set(ByVal value As String)
        myMdnRequest = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsMdnRequest() As Boolean
      Get
        ' CBool accepts "True" or "False" in any letter case, or a number (zero is False). Other
        ' text, such as an empty string, throws InvalidCastException.
        Return CBool(myMdnRequest)
      End Get
      Set(ByVal value As Boolean)
        myMdnRequest = value
      End Set
    End Property
#End Region

#Region "DsnRequest"
    Public Property DsnRequest() As String
      Get
        Return myDsnRequest
      End Get
      Set(ByVal value As String)
        myDsnRequest = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsDsnRequest() As Boolean
      Get
        Return CBool(myDsnRequest)
      End Get
      Set(ByVal value As Boolean)
        myDsnRequest = value
      End Set
    End Property
#End Region

#Region "MdnResponse"
    Public Property MdnResponse() As String
      Get
        Return myMdnResponse
      End Get
      Set(ByVal value As String)
        myMdnResponse = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsMdnResponse() As Boolean
      Get
        Return CBool(myMdnResponse)
      End Get
      Set(ByVal value As Boolean)
        myMdnResponse = value
      End Set
    End Property
#End Region

#Region "ResponseCheck"
    Public Property ResponseCheck() As String
      Get
        Return myResponseCheck
      End Get
      Set(ByVal value As String)
        myResponseCheck = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsResponseCheck() As Boolean
      Get
        Return CBool(myResponseCheck)
      End Get
      Set(ByVal value As Boolean)
        myResponseCheck = value
      End Set
    End Property
#End Region

#Region "ResponseTime"
    Public Property ResponseTime() As String
      Get
        Return myResponseTime
      End Get
      Set(ByVal value As String)
        myResponseTime = value
      End Set
    End Property
#End Region
#End Region

#Region "Method"
    Public Function Copy() As CMdnDsn
      Dim objCopy As New CMdnDsn
      With objCopy
        .MdnRequest = Me.MdnRequest
        .DsnRequest = Me.DsnRequest
        .MdnResponse = Me.MdnResponse
        .ResponseCheck = Me.ResponseCheck
        .ResponseTime = Me.ResponseTime
      End With
      Return objCopy
    End Function

    ''' <summary>
    ''' Letter case counts here. A ResponseCheck of "true" read from XML makes IsResponseCheck True,
    ''' yet Equals against a default instance holding "True" returns False. A Nothing argument or
    ''' field throws NullReferenceException.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CMdnDsn) As Boolean
      With objInfo
        If Not MdnRequest.Equals(.MdnRequest) Then Return False
        If Not DsnRequest.Equals(.DsnRequest) Then Return False
        If Not MdnResponse.Equals(.MdnResponse) Then Return False
        If Not ResponseCheck.Equals(.ResponseCheck) Then Return False
        If Not ResponseTime.Equals(.ResponseTime) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
End Namespace
