' Keeps a horizontal and a vertical adjustment, each as an adjust setting and a value, with all
' four stored as text. Copy duplicates the four strings into a new instance. Equals compares them
' in order, horizontal pair first, and returns False at the first mismatch.
Namespace Common

    Public Class CCommonPositionAdjustMM
        ''' <summary>
        ''' Adjust and value are separate strings and nothing here ties them together, so setting
        ''' one neither changes nor checks the other.
        ''' </summary>
        Private myHorizontalAdjust As String = ""
        Public Property HorizontalAdjust() As String
            Get
                Return myHorizontalAdjust
            End Get
            Set(ByVal Value As String)
                myHorizontalAdjust = Value
            End Set
        End Property

        Private myHorizontalValue As String = ""
        Public Property HorizontalValue() As String
            Get
                Return myHorizontalValue
            End Get
            Set(ByVal Value As String)
                myHorizontalValue = Value
            End Set
        End Property

        Private myVerticalAdjust As String = ""
        Public Property VerticalAdjust() As String
            Get
                Return myVerticalAdjust
            End Get
            Set(ByVal Value As String)
                myVerticalAdjust = Value
            End Set
        End Property

        Private myVerticalValue As String = ""
        Public Property VerticalValue() As String
            Get
                Return myVerticalValue
            End Get
            Set(ByVal Value As String)
                myVerticalValue = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonPositionAdjustMM
            Dim buf As New CCommonPositionAdjustMM
            With buf
                .HorizontalAdjust = HorizontalAdjust
                .HorizontalValue = HorizontalValue
                .VerticalAdjust = VerticalAdjust
                .VerticalValue = VerticalValue
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Comparison is on the text only: values "1.0" and "1" count as different. objInfo must
        ''' not be Nothing, and because this overloads rather than overrides Object.Equals, list
        ''' lookups still match by reference.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonPositionAdjustMM) As Boolean
            With objInfo
                If Not HorizontalAdjust.Equals(.HorizontalAdjust) Then
                    Return False
                ElseIf Not HorizontalValue.Equals(.HorizontalValue) Then
                    Return False
                ElseIf Not VerticalAdjust.Equals(.VerticalAdjust) Then
                    Return False
                ElseIf Not VerticalValue.Equals(.VerticalValue) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
