' Wraps a single code string and keeps such codes in a typed list. Each code starts empty and is
' compared ordinally. The list's Copy clones every element with its own Copy, and the list's
' Equals compares element pairs by position after checking for Nothing and matching counts.
Namespace AdminSetting.Permanent.Parameter
    Public Class CDiscriminationCodeinf
        Private myDiscriminationCode As String

        Public Property DiscriminationCode() As String
            Set(ByVal value As String)
                Me.myDiscriminationCode = value
            End Set
            Get
                Return Me.myDiscriminationCode
            End Get
        End Property

        ''' <summary>
        ''' Starts empty so that Equals can compare a fresh object without a Nothing check.
        ''' </summary>
        Public Sub New()
            Me.myDiscriminationCode = ""
        End Sub

        Public Function Copy() As CDiscriminationCodeinf
            Dim mySelf As CDiscriminationCodeinf
            mySelf = New CDiscriminationCodeinf

            With mySelf
                .DiscriminationCode = Me.DiscriminationCode
            End With

            Copy = mySelf
        End Function

        ''' <summary>
        ''' Ordinal and case-sensitive; objInfo and both codes must be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CDiscriminationCodeinf) As Boolean
            With objInfo
                If (Me.DiscriminationCode.Equals(.DiscriminationCode)) = False Then
                    Equals = False
                    Exit Function
                End If
            End With
            Equals = True
        End Function
    End Class

    Public Class CDiscriminationCodeList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Casts the stored object back to CDiscriminationCodeinf; an index outside 0 to Count-1
        ''' raises ArgumentOutOfRangeException from the underlying list.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) _
                                                  As CDiscriminationCodeinf
            Get
                Return CType(List(index), CDiscriminationCodeinf)
            End Get

            Set(ByVal Value As CDiscriminationCodeinf)
                List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CDiscriminationCodeinf) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' Matching uses Object.Equals, which the typed Equals does not override, so IndexOf,
        ''' Contains and Remove find only the same instance.
        ''' </summary>
        Public Function IndexOf(ByVal value As CDiscriminationCodeinf) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value _
                                             As CDiscriminationCodeinf)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CDiscriminationCodeinf)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CDiscriminationCodeinf) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Deep copy: each element is cloned, so changing the result leaves this list's elements
        ''' untouched.
        ''' </summary>
        Public Function Copy() As CDiscriminationCodeList
            Dim mySelf As CDiscriminationCodeList
            mySelf = New CDiscriminationCodeList()

            Dim i As Integer
            For i = 0 To Count - 1
                mySelf.Add(Me.Item(i).Copy())
            Next
            Return (mySelf)
        End Function

        ''' <summary>
        ''' Order-sensitive: lists holding the same codes in another order compare unequal, and a
        ''' Nothing argument gives False. Two empty lists compare equal.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CDiscriminationCodeList) As Boolean
            If (objInfo Is Nothing) Then
                Equals = False
                Exit Function
            End If
            If (objInfo.Count <> Me.Count) Then
                Equals = False
                Exit Function
            End If

            Dim i As Integer
            For i = 0 To Count - 1
                If (objInfo.Item(i).Equals(Item(i)) = False) Then
                    Equals = False
                    Exit Function
                End If
            Next

            Equals = True
        End Function
    End Class


End Namespace
