Namespace UserAuth.Parameter
    ''' <summary>
    '''  This class defines about User and Track.
    ''' </summary>
    Public Class CUserAndTrack
        Private myColorManage As String
        ''' <summary>
        '''  Color Manage
        ''' "Black"：Bw output only
        ''' "Color"：Color output only
        ''' </summary>
        Public Property ColorManage() As String
            Get
                Return myColorManage
            End Get
            Set(ByVal value As String)
                myColorManage = value
            End Set
        End Property

        Public Const ColorManage_Black As String = "Black"
        Public Const ColorManage_Color As String = "Color"

        ''' <summary>
        '''  Create instance
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' Starts as Color, so CTrackCounter counts mono and bi-colour pages as colour until
            ' this is set to "Black".
            Me.ColorManage = ColorManage_Color
        End Sub

        Public Function Copy() As CUserAndTrack
            Dim tmp As New CUserAndTrack
            With tmp
                .ColorManage = Me.ColorManage
            End With
            Return tmp
        End Function

        ''' <summary>
        '''  Compare objects
        ''' </summary>
        ''' <param name="objInfo">Source Object</param>
        ''' <returns>True:Equal False:Different</returns>
        Public Function Equals(ByVal objInfo As CUserAndTrack) As Boolean

            Dim target As CUserAndTrack = objInfo


            ' objInfo must not be Nothing, and a ColorManage set to Nothing makes this comparison
            ' throw.
            If (Not (Me.ColorManage.Equals(target.ColorManage))) Then
                Return False
            End If


            Return True
        End Function
    End Class
End Namespace
