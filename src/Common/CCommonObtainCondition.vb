' Holds an obtain condition as text fields plus two CCommonOffsetRange sub-objects, and gives
' value-style copy and comparison. Copy builds a fresh instance and calls CCommonOffsetRange.Copy
' for both ranges, so the copy shares no mutable range with the source. Equals walks the four
' members in order and stops at the first mismatch, handing the range checks to
' CCommonOffsetRange.Equals.
Namespace Common

    Public Class CCommonObtainCondition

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
        ''' Starts as a new empty range rather than Nothing, so Copy and Equals can call into it
        ''' without a check; setting it to Nothing makes both throw.
        ''' </summary>
        Private myOffsetRange As New CCommonOffsetRange
        Public Property OffsetRange() As CCommonOffsetRange
            Get
                Return myOffsetRange
            End Get
            Set(ByVal Value As CCommonOffsetRange)
                myOffsetRange = Value
            End Set
        End Property

        Private mySpecifiedNo As String = ""
        Public Property SpecifiedNo() As String
            Get
                Return mySpecifiedNo
            End Get
            Set(ByVal Value As String)
                mySpecifiedNo = Value
            End Set
        End Property

        Private myIndexRange As New CCommonOffsetRange
        Public Property IndexRange() As CCommonOffsetRange
            Get
                Return myIndexRange
            End Get
            Set(ByVal Value As CCommonOffsetRange)
                myIndexRange = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CCommonObtainCondition
            Dim buf As New CCommonObtainCondition
            With buf
                .Type = Type
                .OffsetRange = OffsetRange.Copy
                .SpecifiedNo = SpecifiedNo
                .IndexRange = IndexRange.Copy
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Overloads rather than overrides Object.Equals, so code holding the value as Object,
        ''' including collections, still compares by reference. objInfo must not be Nothing. String
        ''' comparisons are ordinal and case-sensitive, so "A" and "a" differ.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonObtainCondition) As Boolean
            With objInfo
                If Not Type.Equals(.Type) Then
                    Return False
                ElseIf Not OffsetRange.Equals(.OffsetRange) Then
                    Return False
                ElseIf Not SpecifiedNo.Equals(.SpecifiedNo) Then
                    Return False
                ElseIf Not IndexRange.Equals(.IndexRange) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
