Imports System
Namespace AdminSetting.Permanent.Parameter


    ''' <summary> Inspect Log </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2005/05/16	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CInspectLog

        ''' <summary>Enable </summary>
        Private myEnable As String = ""
        ''' <summary>Over Write </summary>
        Private myOverWrite As String = ""

        ''' <summary> Enable Access methods </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property
        ''' <summary> Over Write Access methods </summary>
        Public Property OverWrite() As String
            Get
                Return myOverWrite
            End Get
            Set(ByVal Value As String)
                myOverWrite = Value
            End Set
        End Property

        ''' <summary>
        ''' Enable and OverWrite start empty and have no Boolean view, so any text is stored and
        ''' returned unchanged.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CInspectLog
            Dim obj As New CInspectLog
            With obj
                .Enable = Me.Enable
                .OverWrite = Me.OverWrite
            End With
            Return obj
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInspectLog) As Boolean
            With objInfo
                ' Ordinal, case-sensitive comparison. A Nothing field or argument throws
                ' NullReferenceException rather than returning False.
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                If Not Me.OverWrite.Equals(.OverWrite) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
