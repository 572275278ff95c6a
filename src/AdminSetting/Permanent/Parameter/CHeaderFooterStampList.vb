' Wraps CollectionBase as a typed list of CHeaderFooterStamp. It adds a copy that copies every
' stamp, and an ordered comparison based on each stamp's values.
Namespace AdminSetting.Permanent.Parameter
	Public Class CHeaderFooterStampList
		Inherits CollectionBase

		''' <summary>
		''' An index outside 0 to Count - 1 raises ArgumentOutOfRangeException from the underlying
		''' list.
		''' </summary>
		Default Public Property Item( ByVal index As Integer ) As CHeaderFooterStamp
			Get
				Return CType(List(index), CHeaderFooterStamp)
			End Get
			Set(ByVal value As CHeaderFooterStamp)
				List(index) = value
			End Set
		End Property

		Public Function Add( ByVal value As CHeaderFooterStamp ) As Integer
			Return List.Add( value )
		End Function

		''' <summary>
		''' IndexOf, Contains and Remove go through the inner list, which matches by Object.Equals.
		''' CHeaderFooterStamp does not override that method, so these find a stamp only by
		''' reference, not by equal settings.
		''' </summary>
		Public Function IndexOf( ByVal value As CHeaderFooterStamp ) As Integer
			Return List.IndexOf( value )
		End Function

		Public Sub Insert( ByVal index As Integer, ByVal value As CHeaderFooterStamp )
			List.Insert( index, value )
		End Sub

		Public Sub Remove( ByVal value As CHeaderFooterStamp )
			List.Remove( value )
		End Sub

		Public Function Contains( ByVal value As CHeaderFooterStamp ) As Boolean
			Return List.Contains( value )
		End Function

		'****************************************************************
        ' Function. Copy Object
		'
        'Output:objectcopy
		'****************************************************************
		Public Function Copy() As CHeaderFooterStampList

            Dim temp As New CHeaderFooterStampList
			Dim i As Integer
			For i = 0 To Me.Count - 1
				' Each stamp is copied through its own Copy in the same order, so the new list
				' holds none of this list's stamp objects.
				temp.Add(Me(i).Copy)
			Next
            Return (temp)

        End Function

		'****************************************************************
        ' Function. Compare with Other Object like Me
		'
        'Output:True/false
		'****************************************************************
		Public Function Equals( ByVal objInfo As CHeaderFooterStampList) As Boolean

			If objInfo Is Nothing Then Return (False)
			' Two empty lists compare as equal; lists of different length never do.
			If objInfo.Count <> Me.Count Then Return (False)
			Dim i As Integer
			For i = 0 To Me.Count - 1
				' Comparison is by position, so [A, B] against [B, A] returns False even though
				' both lists hold the same stamps.
				If Not objInfo(i).Equals(Me(i)) Then Return (False)
			Next

			Return (True)

		End Function

	End Class
End Namespace
