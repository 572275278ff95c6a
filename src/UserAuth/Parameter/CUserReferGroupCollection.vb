' Keeps the ordered list of reference groups, built on CollectionBase, and serializes to XML as
' ReferGroupList. Copy and Equals work element by element using each group's own Copy and Equals.
' SetDefault appends numbered default groups. GetItemByIndex finds a group by its number text
' instead of its position.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Namespace UserAuth.Parameter
	<System.Xml.Serialization.XmlType(TypeName:="ReferGroupList")> _
	Public Class CUserReferGroupCollection
		Inherits System.Collections.CollectionBase
		''' <summary>
		''' Used only by SetDefault; Add and Insert do not check it.
		''' </summary>
		Public Const MAX_COUNT As Integer = 20
#Region "Property"
		Default Public Property Item(ByVal index As Integer) As CUserReferLicenceGroup
			Get
				Return CType(List.Item(index), CUserReferLicenceGroup)
			End Get
			Set(ByVal Value As CUserReferLicenceGroup)
				List.Item(index) = Value
			End Set
		End Property
#End Region

#Region "Method"
		Public Function Add(ByVal value As CUserReferLicenceGroup) As Integer
			Return List.Add(value)
		End Function

		Public Function IndexOf(ByVal value As CUserReferLicenceGroup) As Integer
			' CollectionBase searches with Object.Equals, which the group class does not override,
			' so IndexOf, Remove and Contains match only the same instance, not a copy with equal
			' fields.
			Return List.IndexOf(value)
		End Function

		Public Sub Insert(ByVal index As Integer, ByVal value As CUserReferLicenceGroup)
			List.Insert(index, value)
		End Sub

		Public Sub Remove(ByVal value As CUserReferLicenceGroup)
			List.Remove(value)
		End Sub

		Public Function Contains(ByVal value As CUserReferLicenceGroup) As Boolean
			Return List.Contains(value)
		End Function
#End Region

#Region "Copy"
		Public Function Copy() As CUserReferGroupCollection
			Dim obj As New CUserReferGroupCollection
			Dim i As Integer
			For i = 0 To Me.Count - 1
				' Each group is copied through its own Copy, so the new collection holds no group
				' objects shared with this one; a Nothing element would throw here.
				obj.Add(Me.Item(i).Copy)
			Next
			Copy = obj
		End Function
#End Region


#Region "Equals"
		Public Function Equals(ByVal objInfo As CUserReferGroupCollection) As Boolean
			If objInfo Is Nothing Then
				Equals = False
				Exit Function
			ElseIf objInfo.Count() <> Me.Count() Then
				Equals = False
				Exit Function
			End If
			Dim i As Integer
			For i = 0 To Me.Count - 1
				' Groups are compared by position, so the same groups in a different order are
				' unequal.
				If objInfo.Item(i).Equals(Me.Item(i)) = False Then
					Equals = False
					Exit Function
				End If
			Next
			Equals = True
		End Function
#End Region

#Region "SetDefault"
		Public Sub SetDefault()
			Dim obj As CUserReferLicenceGroup
			Dim i As Integer = 1
			' Do ... Loop While runs for i = 1 to 20, appending 20 groups numbered "1" to "20".
			' Existing items are not removed first, so each call adds 20 more.
			Do
				obj = New CUserReferLicenceGroup()
				obj.SetDefault()
				obj.ReferGroupNo = i.ToString()
				Me.Add(obj)
				i = i + 1
			Loop While i <= MAX_COUNT
		End Sub
#End Region

        ' 拡張ログイン時（認証単位:ユーザー）のグループリストIndexの取得機能（ログイン後の処理に時間がかかる改善）
#Region "GetItemByIndex"
        Public Function GetItemByIndex(ByVal _Index As String) As CUserReferLicenceGroup
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' Exact text match on ReferGroupNo: "1" does not match "01". With duplicates, for
                ' example after SetDefault was called twice, the first match is returned.
                If Me.Item(i).ReferGroupNo = _Index Then
                    Return Me.Item(i)
                End If
            Next
            ' No group has that number; callers must handle Nothing.
            Return Nothing
        End Function
#End Region

    End Class

End Namespace
