' Defines three classes that each hold one profile ID string, plus COutputProfile, which owns one
' instance of each. COutputProfile's Copy calls each child's Copy, so copies share no child
' object. Its Equals checks the three children in order through their own Equals, and each of
' those compares its ID exactly. A child replaced with Nothing makes the composite's Copy and
' Equals throw NullReferenceException.
Namespace AdminSetting.Permanent.Parameter
  Public Class COutputTextProfile

#Region "Property"
    ''' <summary>
    ''' Empty text by default, so two fresh instances are Equal and an ID of "" compares equal to an
    ''' unset one.
    ''' </summary>
    Private myProfileID As String = ""
#Region "ProfileID"
    Public Property ProfileID() As String
      Get
        Return myProfileID
      End Get
      Set(ByVal value As String)
        myProfileID = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As COutputTextProfile
      Dim objCopy As New COutputTextProfile
      With objCopy
        .ProfileID = Me.ProfileID
      End With
      Return objCopy
    End Function

    ''' <summary>
    ''' Exact ordinal comparison with letter case; a Nothing argument throws NullReferenceException.
    ''' </summary>
    Public Function Equals(ByVal objInfo As COutputTextProfile) As Boolean
      With objInfo
        If Not ProfileID.Equals(.ProfileID) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class


  ''' <summary>
  ''' Same shape and rules as the text profile class. Because they are separate types, an instance
  ''' of one cannot be passed to another's Equals or assigned to the other's property.
  ''' </summary>
  Public Class COutputPhotoProfile
#Region "Property"
    Private myProfileID As String = ""
#Region "ProfileID"
    Public Property ProfileID() As String
      Get
        Return myProfileID
      End Get
      Set(ByVal value As String)
        myProfileID = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As COutputPhotoProfile
      Dim objCopy As New COutputPhotoProfile
      With objCopy
        .ProfileID = Me.ProfileID
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As COutputPhotoProfile) As Boolean
      With objInfo
        If Not ProfileID.Equals(.ProfileID) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class


  ''' <summary>
  ''' Same shape again as the other two profile classes, kept as its own type for the third child of
  ''' COutputProfile.
  ''' </summary>
  Public Class COutputGraphicProfile
#Region "Property"
    Private myProfileID As String = ""
#Region "ProfileID"
    Public Property ProfileID() As String
      Get
        Return myProfileID
      End Get
      Set(ByVal value As String)
        myProfileID = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As COutputGraphicProfile
      Dim objCopy As New COutputGraphicProfile
      With objCopy
        .ProfileID = Me.ProfileID
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As COutputGraphicProfile) As Boolean
      With objInfo
        If Not ProfileID.Equals(.ProfileID) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class


  Public Class COutputProfile

#Region "Property"
    ''' <summary>
    ''' Each child is created with the parent, so a fresh COutputProfile can be copied and compared
    ''' without setup.
    ''' </summary>
    Private myOutputTextProfile As New COutputTextProfile
#Region "OutputTextProfile"
    Public Property OutputTextProfile() As COutputTextProfile
      Get
        Return myOutputTextProfile
      End Get
      Set(ByVal value As COutputTextProfile)
        myOutputTextProfile = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myOutputPhotoProfile As New COutputPhotoProfile
#Region "OutputPhotoProfile"
    Public Property OutputPhotoProfile() As COutputPhotoProfile
      Get
        Return myOutputPhotoProfile
      End Get
      Set(ByVal value As COutputPhotoProfile)
        myOutputPhotoProfile = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myOutputGraphicProfile As New COutputGraphicProfile
#Region "OutputGraphicProfile"
    Public Property OutputGraphicProfile() As COutputGraphicProfile
      Get
        Return myOutputGraphicProfile
      End Get
      Set(ByVal value As COutputGraphicProfile)
        myOutputGraphicProfile = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As COutputProfile
      Dim objCopy As New COutputProfile
      With objCopy
        ' Copying through each child's Copy gives the result its own three children, so changing a
        ' profile ID on the copy leaves this object unchanged.
        .OutputTextProfile = Me.OutputTextProfile.Copy()
        .OutputPhotoProfile = Me.OutputPhotoProfile.Copy()
        .OutputGraphicProfile = Me.OutputGraphicProfile.Copy()
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As COutputProfile) As Boolean
      With objInfo
        ' Returns False at the first differing child, checking text, then photo, then graphic.
        If Not OutputTextProfile.Equals(.OutputTextProfile) Then Return False
        If Not OutputPhotoProfile.Equals(.OutputPhotoProfile) Then Return False
        If Not OutputGraphicProfile.Equals(.OutputGraphicProfile) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
End Namespace
