Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' 濃度調整シフト値
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CDensityShift

        ''' <summary>文字･写真</summary>
        Private myTextPhot As String
        ''' <summary>文字</summary>
        Private myText As String
        ''' <summary>写真</summary>
        Private myPhoto As String
        ''' <summary>鉛筆原稿</summary>
        Private myPencil As String

        ''' <summary>文字･写真</summary>
        Public Property TextPhot() As String
            Set(ByVal value As String)
                ' Stores the value exactly as given, with no trimming or check; storing Nothing
                ' here leaves Equals unable to run on this object.
                Me.myTextPhot = value
            End Set
            Get
                Return Me.myTextPhot
            End Get
        End Property
        ''' <summary>文字</summary>
        Public Property Text() As String
            Set(ByVal value As String)
                Me.myText = value
            End Set
            Get
                Return Me.myText
            End Get
        End Property
        ''' <summary>写真</summary>
        Public Property Photo() As String
            Set(ByVal value As String)
                Me.myPhoto = value
            End Set
            Get
                Return Me.myPhoto
            End Get
        End Property
        ''' <summary>鉛筆原稿</summary>
        Public Property Pencil() As String
            Set(ByVal value As String)
                Me.myPencil = value
            End Set
            Get
                Return Me.myPencil
            End Get
        End Property

        ''' <summary>
        ''' All four shifts start empty. Values are text and their range is not checked here.
        ''' </summary>
        Public Sub New()
            ' Empty strings rather than Nothing let Copy and Equals work on a fresh object, so two
            ' new instances compare equal.
            Me.myTextPhot = ""
            Me.myText = ""
            Me.myPhoto = ""
            Me.myPencil = ""
        End Sub

        ''' <summary>
        ''' Field-by-field copy of the four strings.
        ''' </summary>
        Public Function Copy() As CDensityShift
            Dim mySelf As CDensityShift
            ' A new instance is built, so the result is a separate object from this one; .NET
            ' strings are immutable, so setting a property on either object later does not change
            ' the other.
            mySelf = New CDensityShift

            With mySelf
                .TextPhot = Me.TextPhot
                .Text = Me.Text
                .Photo = Me.Photo
                .Pencil = Me.Pencil
            End With

            Copy = mySelf
        End Function

        ''' <summary>
        ''' Compares text, not numbers, so "1", "+1" and "01" all differ. objInfo and all four
        ''' fields must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CDensityShift) As Boolean

            ' Fields are checked in declaration order and the method leaves at the first mismatch:
            ' comparing TextPhot "1" with "01" returns False without reading Text, Photo or
            ' Pencil.
            With objInfo
                ' String.Equals here is ordinal and case-sensitive; it throws if this side is
                ' Nothing, while Nothing on the other side simply gives False.
                If (Me.TextPhot.Equals(.TextPhot) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Text.Equals(.Text) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Photo.Equals(.Photo) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Pencil.Equals(.Pencil) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With

            ' Reached only when all four strings match. This method takes a CDensityShift and does
            ' not override Object.Equals, so calls through an Object reference still compare
            ' references.
            Equals = True
        End Function
    End Class
End Namespace
