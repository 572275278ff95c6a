Imports System
Namespace AdminSetting.Permanent.Parameter


    ''' <summary> Legic PID </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2005/09/22	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CLegicPid

        ''' <summary>Id Stamp </summary>
        Private myIdStamp As String = ""
        ''' <summary>PID Length</summary>
        Private myPidLength As String = "1"

        ''' <summary> Id Stamp Access methods </summary>
        Public Property IdStamp() As String
            Get
                Return myIdStamp
            End Get
            Set(ByVal Value As String)
                myIdStamp = Value
            End Set
        End Property

        ''' <summary> PID Length Access methods </summary>
        Public Property PidLength() As String
            Get
                Return myPidLength
            End Get
            Set(ByVal Value As String)
                myPidLength = Value
            End Set
        End Property

        ''' <summary>
        ''' IdStamp starts empty and PidLength starts as "1".
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CLegicPid
            Dim obj As New CLegicPid
            With obj
                .IdStamp = Me.IdStamp
                .PidLength = Me.PidLength
            End With
            Return obj
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLegicPid) As Boolean
            With objInfo
                ' Both fields are compared as text, so a PidLength of "01" differs from "1". A
                ' Nothing field or argument throws NullReferenceException.
                If Not Me.IdStamp.Equals(.IdStamp) Then
                    Return False
                End If
                If Not Me.PidLength.Equals(.PidLength) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
