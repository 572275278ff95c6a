' A typed collection of CTargetIp built on CollectionBase, which casts to and from the untyped
' inner list. Copy clones every element through CTargetIp.Copy, and Equals compares element by
' element in list order.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.Network.Parameter")> _
    Public Class CTargetIpList
		Inherits System.Collections.CollectionBase

		Default Public Property Item(ByVal index As Integer) As CTargetIp
			Get
				Return CType(Me.List(index), CTargetIp)
			End Get
			Set(ByVal Value As CTargetIp)
				Me.List(index) = Value
			End Set
		End Property

		Public Function Add(ByVal value As CTargetIp) As Integer
			Return Me.List.Add(value)
		End Function

		''' <summary>
		''' IndexOf, Remove and Contains match through Object.Equals, which CTargetIp does not
		''' override. Only the same instance is found, not a copy with equal fields.
		''' </summary>
		Public Function IndexOf(ByVal value As CTargetIp) As Integer
			Return Me.List.IndexOf(value)
		End Function

		Public Sub Insert(ByVal index As Integer, ByVal value As CTargetIp)
			Me.List.Insert(index, value)
		End Sub

		Public Sub Remove(ByVal value As CTargetIp)
			Me.List.Remove(value)
		End Sub
    
		Public Function Contains(ByVal value As CTargetIp) As Boolean
			Return Me.List.Contains(value)
		End Function

		Public Function Copy() As CTargetIpList
			Dim objInfo As CTargetIpList = New CTargetIpList
			Dim idx As Integer
			For idx = 0 To Me.Count - 1
				objInfo.Add(Me.Item(idx).Copy)
			Next
			Return objInfo
		End Function

		''' <summary>
		''' Order matters: lists holding the same two targets as [A, B] and [B, A] are unequal. A
		''' Nothing element makes the comparison throw rather than return False.
		''' </summary>
		Public Function Equals(ByVal objInfo As CTargetIpList) As Boolean
			If objInfo Is Nothing Then Return False

			If objInfo.Count <> Me.Count Then Return False

			Dim idx As Integer
			For idx = 0 To Me.Count - 1
				If objInfo.Item(idx).Equals(Me.Item(idx)) = False Then
					Return False
				End If
			Next

			Return True
		End Function

	End Class
End Namespace
