' Holds a sound flag as text, with a Boolean view that the XML serializer skips, and a call-time
' value as text drawn from a list of constants. Copy duplicates both fields, and Equals compares
' the stored text exactly.
Namespace AdminSetting.Permanent.Parameter
  Public Class COuterTelephone
#Region "Constant"
    ''' <summary>
    ''' The constants hold plain numeric text, but the CallTime setter accepts any text, so values
    ''' outside this list are kept as given.
    ''' </summary>
    Public Const CallTime_5sec As String = "5"
    Public Const CallTime_10sec As String = "10"
    Public Const CallTime_15sec As String = "15"
    Public Const CallTime_20sec As String = "20"
    Public Const CallTime_25sec As String = "25"
    Public Const CallTime_30sec As String = "30"
    Public Const CallTime_60sec As String = "60"
    Public Const CallTime_90sec As String = "90"
    Public Const CallTime_120sec As String = "120"
    Public Const CallTime_150sec As String = "150"
    Public Const CallTime_180sec As String = "180"
    Public Const CallTime_210sec As String = "210"
    Public Const CallTime_240sec As String = "240"
#End Region


#Region "Property"
    ''' <summary>
    ''' False assigned to a String becomes "False", so IsSound starts False. CBool throws
    ''' InvalidCastException on text it cannot convert.
    ''' </summary>
    Private mySound As String = False
#Region "Sound"
    Public Property Sound() As String
      Get
        Return mySound
      End Get
      Set(ByVal value As String)
        mySound = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsSound() As Boolean
      Get
        Return CBool(mySound)
      End Get
      Set(ByVal value As Boolean)
        mySound = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myCallTime As String = CallTime_20sec
#Region "CallTime"
    Public Property CallTime() As String
      Get
        Return myCallTime
      End Get
      Set(ByVal value As String)
        myCallTime = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As COuterTelephone
      Dim objCopy As New COuterTelephone
      With objCopy
        .Sound = Me.Sound
        .CallTime = Me.CallTime
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As COuterTelephone) As Boolean
      With objInfo
        ' Compared as stored text, so a Sound of "false" read from XML differs from the default
        ' "False" even though IsSound is False for both.
        If Not Sound.Equals(.Sound) Then Return False
        If Not CallTime.Equals(.CallTime) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
End Namespace
