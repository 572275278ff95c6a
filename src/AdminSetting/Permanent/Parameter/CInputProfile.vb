Imports System
Namespace AdminSetting.Permanent.Parameter


    ''' <summary> Input Value </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2004/11/25	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CInputProfile

        ''' <summary>Input text Profile </summary>
        Private myInputTextProfile As New CInputTextProfile
        ''' <summary>Input photo Profile </summary>
        Private myInputPhotoProfile As New CInputPhototProfile
        ''' <summary>Input graphic Profile </summary>
        Private myInputGraphicProfile As New CInputGraphicProfile

        ''' <summary> Input text Profile Access methods </summary>
        Public Property InputTextProfile() As CInputTextProfile
            Get
                Return myInputTextProfile
            End Get
            Set(ByVal Value As CInputTextProfile)
                myInputTextProfile = Value
            End Set
        End Property
        ''' <summary> Input photo Profile Access methods </summary>
        Public Property InputPhotoProfile() As CInputPhototProfile
            Get
                Return myInputPhotoProfile
            End Get
            Set(ByVal Value As CInputPhototProfile)
                myInputPhotoProfile = Value
            End Set
        End Property
        ''' <summary> Input graphic Profile Access methods </summary>
        Public Property InputGraphicProfile() As CInputGraphicProfile
            Get
                Return myInputGraphicProfile
            End Get
            Set(ByVal Value As CInputGraphicProfile)
                myInputGraphicProfile = Value
            End Set
        End Property

        ''' <summary>
        ''' All three profiles are created with their fields, so a new instance always has every
        ''' child.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CInputProfile
            Dim obj As New CInputProfile
            With obj
                ' Each child is copied through its own Copy, so the result shares no profile
                ' object with this instance, and later edits to one do not show up in the other.
                .InputTextProfile = Me.InputTextProfile.Copy
                .InputPhotoProfile = Me.InputPhotoProfile.Copy
                .InputGraphicProfile = Me.InputGraphicProfile.Copy
            End With
            Return obj
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInputProfile) As Boolean
            With objInfo
                ' The argument has the child's own type, so the typed Equals overload is chosen
                ' and profiles compare by ProfileID, not by reference. A child set to Nothing
                ' throws NullReferenceException here and in Copy.
                If Not Me.InputTextProfile.Equals(.InputTextProfile) Then
                    Return False
                End If
                If Not Me.InputPhotoProfile.Equals(.InputPhotoProfile) Then
                    Return False
                End If
                If Not Me.InputGraphicProfile.Equals(.InputGraphicProfile) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
