' Holds a single flag as text for XML, with a Boolean view that the serializer skips. The view
' reads the text through CBool and writes "True" or "False" back. Copy and Equals work on the
' stored text, comparing it exactly.
Namespace AdminSetting.Permanent.Parameter
  Public Class CNetworkFaxReport

#Region "Property"
    ''' <summary>
    ''' The Boolean True is stored as its text "True", which the Boolean view reads back as True.
    ''' </summary>
    Private myNetworkFaxError As String = True
#Region "NetworkFaxError"
    Public Property NetworkFaxError() As String
      Get
        Return myNetworkFaxError
      End Get
      Set(ByVal value As String)
        myNetworkFaxError = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsNetworkFaxError() As Boolean
      Get
        Return CBool(myNetworkFaxError)
      End Get
      Set(ByVal value As Boolean)
        myNetworkFaxError = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As CNetworkFaxReport
      Dim objCopy As New CNetworkFaxReport
      With objCopy
        .NetworkFaxError = Me.NetworkFaxError
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As CNetworkFaxReport) As Boolean
      With objInfo
        If Not NetworkFaxError.Equals(.NetworkFaxError) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
End Namespace
