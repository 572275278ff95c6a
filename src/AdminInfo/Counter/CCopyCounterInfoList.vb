' Typed CollectionBase list of CCopyCounterInfo entries, each with a Type name and a Count. It has
' cast-through accessors and positional Copy and Equals. GetByType finds a total by matching an
' ETotalCopyCounterType member's name against each entry's Type string.
Namespace AdminInfo.Counter
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Counter")> _
 Public Class CCopyCounterInfoList
		Inherits System.Collections.CollectionBase

		''' <summary>
		''' GetByType matches on these member names, not their numeric values. Renaming a member
		''' changes which entry it finds: FullColorLarge looks for Type "FullColorLarge".
		''' </summary>
		Public Enum ETotalCopyCounterType
			BwTotal = 0
			FullColorTotal = 1
			MonoColorTotal = 2
			BiColorTotal = 3
			BwLarge = 4
			FullColorLarge = 5
			MonoColorLarge = 6
			BiColorLarge = 7
		End Enum


		Default Public Property Item(ByVal index As Integer) As Parameter.CCopyCounterInfo
			Get
				Return CType(List.Item(index), Parameter.CCopyCounterInfo)
			End Get
			Set(ByVal value As Parameter.CCopyCounterInfo)
				List.Item(index) = value
			End Set
		End Property

		Public Function Add(ByVal value As Parameter.CCopyCounterInfo) As Integer
			Return List.Add(CType(value, Object))
		End Function

		Public Function IndexOf(ByVal value As Parameter.CCopyCounterInfo) As Integer
			Return List.IndexOf(CType(value, Object))
		End Function

		Public Sub Insert(ByVal index As Integer, ByVal value As Parameter.CCopyCounterInfo)
			List.Insert(index, CType(value, Object))
		End Sub

		Public Sub Remove(ByVal value As Parameter.CCopyCounterInfo)
			List.Remove(CType(value, Object))
		End Sub

		Public Function Contains(ByVal value As Parameter.CCopyCounterInfo) As Boolean
			Return List.Contains(CType(value, Object))
		End Function

		Public Function Copy() As CCopyCounterInfoList
			Dim objInfo As New CCopyCounterInfoList

			Dim index As Integer
			For index = 0 To Count - 1
				objInfo.Add(Me.Item(index).Copy)
			Next

			Return objInfo
		End Function

		''' <summary>
		''' Order matters: equal entries in different positions make the lists unequal.
		''' </summary>
		Public Function Equals(ByVal objInfo As CCopyCounterInfoList) As Boolean
			If objInfo Is Nothing Then
				Return False
			End If

			Dim index As Integer

			If objInfo.Count <> Me.Count Then
				Return False
			Else
				For index = 0 To Count - 1
					If objInfo.Item(index).Equals(Me.Item(index)) = False Then
						Return False
					End If
				Next
			End If

			Return True
		End Function

		''' <summary>
		''' Typeで指定されたカウンタの値を取得する
		''' </summary>
		''' <param name="_Type"></param>
		''' <returns></returns>
		''' <remarks>
		''' 値が存在しない場合は-1を返却する
		''' </remarks>
		Public Function GetByType(ByVal _Type As ETotalCopyCounterType) As Long
			' ToString on an enum gives the member name, so BiColorTotal becomes "BiColorTotal".
			' The match is ordinal and case-sensitive.
			Dim sTotal As String = _Type.ToString()

			' The first entry with a matching Type wins, so later duplicates are ignored.
			For index As Integer = 0 To Count - 1
				If Item(index).Type.Equals(sTotal) Then
					' This is the entry's own Count, not the list's. Convert.ToInt64 throws if the
					' value cannot be converted.
					Return Convert.ToInt64(Item(index).Count)
				End If
			Next

			Return -1
		End Function

	End Class
End Namespace
