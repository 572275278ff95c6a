Namespace AdminSetting.Permanent.Parameter
  Public Class CMemoryReceive
#Region "Constant"
    Private Const COMMON_ON As String = "On"
    Private Const COMMON_OFF As String = "Off"
#End Region

#Region "Property"
    ''' <summary>
    ''' Plain text with no Boolean view, unlike ReceiveOn2.
    ''' </summary>
    Private myReceiveOn As String = ""
#Region "ReceiveOn"
    Public Property ReceiveOn() As String
      Get
        Return myReceiveOn
      End Get
      Set(ByVal value As String)
        myReceiveOn = value
      End Set
    End Property
#End Region
#End Region

#Region "Property"
    Private myReceiveOn2 As String = ""
#Region "ReceiveOn2"
    Public Property ReceiveOn2() As String
      Get
        Return myReceiveOn2
      End Get
      Set(ByVal value As String)
        myReceiveOn2 = value
      End Set
    End Property

    ''' <summary>
    ''' Only the exact text "On" reads as True. Nothing, empty, "Off" and any other text read as
    ''' False. Setting always writes "On" or "Off", so a default empty value set to False becomes
    ''' "Off" and no longer equals a fresh instance.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property IsReceiveOn2() As Boolean
      Get
        If myReceiveOn2 Is Nothing _
        OrElse myReceiveOn2.Length = 0 Then
          Return False
        Else
          If myReceiveOn2.Equals(COMMON_ON) Then
            Return True
          Else
            Return False
          End If
        End If
      End Get
      Set(ByVal value As Boolean)
        If value Then
          myReceiveOn2 = COMMON_ON
        Else
          myReceiveOn2 = COMMON_OFF
        End If
      End Set
    End Property
#End Region
#End Region

#Region "Method"
    Public Function Copy() As CMemoryReceive
      Dim objCopy As New CMemoryReceive
      With objCopy
        .ReceiveOn = Me.ReceiveOn
        .ReceiveOn2 = Me.ReceiveOn2
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As CMemoryReceive) As Boolean
      With objInfo
        If Not ReceiveOn.Equals(.ReceiveOn) Then Return False
        If Not ReceiveOn2.Equals(.ReceiveOn2) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
End Namespace
