' Holds three settings as text, all empty by default, with no Boolean views and no checks on what
' is stored. Copy duplicates them into a new instance, and Equals compares them exactly, returning
' False at the first difference.
Namespace AdminSetting.Permanent.Parameter
  Public Class CNextJobReset

#Region "Property"
    Private myStaple As String = ""
#Region "Staple"
    Public Property Staple() As String
      Get
        Return myStaple
      End Get
      Set(ByVal value As String)
        myStaple = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myDirection As String = ""
#Region "Direction"
    Public Property Direction() As String
      Get
        Return myDirection
      End Get
      Set(ByVal value As String)
        myDirection = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private mySend As String = ""
#Region "Send"
    Public Property Send() As String
      Get
        Return mySend
      End Get
      Set(ByVal value As String)
        mySend = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As CNextJobReset
      Dim objCopy As New CNextJobReset
      With objCopy
        .Staple = Me.Staple
        .Direction = Me.Direction
        .Send = Me.Send
      End With
      Return objCopy
    End Function

    ''' <summary>
    ''' Letter case counts, so "On" and "on" differ. A Nothing argument, or a property set to
    ''' Nothing, throws NullReferenceException.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CNextJobReset) As Boolean
      With objInfo
        If Not Staple.Equals(.Staple) Then Return False
        If Not Direction.Equals(.Direction) Then Return False
        If Not Send.Equals(.Send) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
End Namespace
