Imports System
Namespace AdminSetting.Permanent.Parameter


    ''' <summary> Input Profile </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2004/11/30	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CInputTextProfile
        ''' <summary>Profile ID</summary>
        Private myProfileID As String = ""

        ''' <summary> Input property methods </summary>
        Public Property ProfileID() As String
            Get
                Return myProfileID
            End Get
            Set(ByVal Value As String)
                myProfileID = Value
            End Set
        End Property


        ''' <summary>
        ''' ProfileID starts as an empty string, so a new instance holds Nothing only if a caller
        ''' sets it.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CInputTextProfile
            Dim obj As New CInputTextProfile
            With obj
                .ProfileID = Me.ProfileID
            End With
            Return obj
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInputTextProfile) As Boolean
            With objInfo
                ' Ordinal, case-sensitive comparison. A Nothing ProfileID on this side, or a
                ' Nothing argument, throws NullReferenceException instead of returning False.
                If Not Me.ProfileID.Equals(.ProfileID) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
