' Keeps a subject number and a body number as strings, both empty at start, under the serialized
' type name "Email". Copy duplicates the pair, and Equals compares both numbers as ordinal text.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Eメール初期値
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType(TypeName:="Email")> Public Class CEMailDefault
        ''' <summary>件名Ｎｏ</summary>
        Private mySubjectNo As String
        ''' <summary>本文Ｎｏ</summary>
        Private myContentNo As String

        ''' <summary>件名Ｎｏ</summary>
        Public Property SubjectNo() As String
            Set(ByVal value As String)
                Me.mySubjectNo = value
            End Set
            Get
                Return Me.mySubjectNo
            End Get
        End Property
        ''' <summary>本文Ｎｏ</summary>
        Public Property ContentNo() As String
            Set(ByVal value As String)
                Me.myContentNo = value
            End Set
            Get
                Return Me.myContentNo
            End Get
        End Property

        Public Sub New()
            Me.mySubjectNo = ""
            Me.myContentNo = ""
        End Sub

        ''' <summary>
        ''' Strings are immutable, so the copy and the original stay independent.
        ''' </summary>
        Public Function Copy() As CEMailDefault
            Dim mySelf As CEMailDefault
            mySelf = New CEMailDefault

            With mySelf
                .SubjectNo = Me.SubjectNo
                .ContentNo = Me.ContentNo
            End With
            Copy = mySelf
        End Function

        ''' <summary>
        ''' Text comparison, so "3" and "03" differ here; objInfo and both numbers must be
        ''' non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CEMailDefault) As Boolean
            With objInfo
                If (Me.SubjectNo.Equals(.SubjectNo) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.ContentNo.Equals(.ContentNo) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With
            Equals = True
        End Function
    End Class
End Namespace
