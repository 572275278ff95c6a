' Groups a horizontal and a vertical adjustment object, and copies or compares them by handing
' each part to its own Copy and Equals.
Namespace Common

    Public Class CCommonPositionAdjust

        ''' <summary>
        ''' Both parts start as new instances, so Copy and Equals can call through them; assigning
        ''' Nothing would make those calls throw.
        ''' </summary>
        Private myHorizontal As New CCommonHorizontal
        Public Property Horizontal() As CCommonHorizontal
            Get
                Return myHorizontal
            End Get
            Set(ByVal value As CCommonHorizontal)
                myHorizontal = value
            End Set
        End Property

        Private myVertical As New CCommonVertical
        Public Property Vertical() As CCommonVertical
            Get
                Return myVertical
            End Get
            Set(ByVal value As CCommonVertical)
                myVertical = value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonPositionAdjust
            Dim buf As New CCommonPositionAdjust
            With buf
                .Horizontal = Horizontal.Copy
                .Vertical = Vertical.Copy
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Returns False at the first part that differs. Whether the parts compare by value depends
        ''' on the Equals of CCommonHorizontal and CCommonVertical.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonPositionAdjust) As Boolean
            With objInfo
                If Not Horizontal.Equals(.Horizontal) Then
                    Return False
                ElseIf Not Vertical.Equals(.Vertical) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
