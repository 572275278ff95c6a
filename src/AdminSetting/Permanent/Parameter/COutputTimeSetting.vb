' Holds an hour and a minute as text, both "0" by default. Copy duplicates them, and Equals
' compares the text exactly.
Namespace AdminSetting.Permanent.Parameter
  Public Class COutputTimeSetting

#Region "Property"
    Private myHour As String = "0"
#Region "Hour"
    Public Property Hour() As String
      Get
        Return myHour
      End Get
      Set(ByVal value As String)
        myHour = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myMinute As String = "0"
#Region "Minute"
    Public Property Minute() As String
      Get
        Return myMinute
      End Get
      Set(ByVal value As String)
        myMinute = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As COutputTimeSetting
      Dim objCopy As New COutputTimeSetting
      With objCopy
        .Hour = Me.Hour
        .Minute = Me.Minute
      End With
      Return objCopy
    End Function

    ''' <summary>
    ''' Compares text rather than numbers, so an Hour of "00" read from XML is not Equal to the
    ''' default "0", even though both parse to zero. Nothing on either side throws
    ''' NullReferenceException.
    ''' </summary>
    Public Function Equals(ByVal objInfo As COutputTimeSetting) As Boolean
      With objInfo
        If Not Hour.Equals(.Hour) Then Return False
        If Not Minute.Equals(.Minute) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
End Namespace
