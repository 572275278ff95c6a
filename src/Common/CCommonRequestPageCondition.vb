' Describes which pages a request covers: a type text, a CCommonOffsetRange for a range, and a
' specified page text. Copy gives the new instance its own range through CCommonOffsetRange.Copy,
' so editing the copy's range leaves the source alone. Equals checks type, then range, then page.
Namespace Common

    Public Class CCommonRequestPageCondition

        Private myType As String = ""
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        ''' <summary>
        ''' Starts as an empty range rather than Nothing, because Copy and Equals call into it
        ''' without checking.
        ''' </summary>
        Private myRequestRange As New CCommonOffsetRange
        Public Property RequestRange() As CCommonOffsetRange
            Get
                Return myRequestRange
            End Get
            Set(ByVal Value As CCommonOffsetRange)
                myRequestRange = Value
            End Set
        End Property

        Private mySpecifiedPage As String = ""
        Public Property SpecifiedPage() As String
            Get
                Return mySpecifiedPage
            End Get
            Set(ByVal Value As String)
                mySpecifiedPage = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonRequestPageCondition
            Dim buf As New CCommonRequestPageCondition
            With buf
                .Type = Type
                .RequestRange = RequestRange.Copy
                .SpecifiedPage = SpecifiedPage
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Range equality is CCommonOffsetRange's field-wise text comparison, and the other two
        ''' members use ordinal string comparison. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonRequestPageCondition) As Boolean
            With objInfo
                If Not Type.Equals(.Type) Then
                    Return False
                ElseIf Not RequestRange.Equals(.RequestRange) Then
                    Return False
                ElseIf Not SpecifiedPage.Equals(.SpecifiedPage) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
