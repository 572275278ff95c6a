' Puts a typed face on a CollectionBase holding CConsumable elements, so callers and XmlSerializer
' see a list of that type. It adds a per-element Copy and an order-sensitive Equals.
Option Strict On

Imports System
Imports System.Xml.Serialization

Namespace AdminInfo

	<Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV42.Device.AdminInfo")> _
	Public Class CConsumableList
		Inherits CollectionBase

		Public Sub New()
		End Sub

		''' <summary>
		''' Indexes the inner list directly, so an index outside 0 to Count - 1 raises
		''' ArgumentOutOfRangeException.
		''' </summary>
		Default Public Property Item(ByVal Index As Integer) As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Comsumable.CConsumable
			Get
				Return CType(MyBase.List.Item(Index), DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Comsumable.CConsumable)
			End Get
			Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Comsumable.CConsumable)
				MyBase.List.Item(Index) = Value
			End Set
		End Property

		Overloads Function Add(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Comsumable.CConsumable) As Integer
			Return MyBase.List.Add(value)
		End Function

		Overloads Function IndexOf(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Comsumable.CConsumable) As Integer
			Return MyBase.List.IndexOf(value)
		End Function

		Overloads Sub Insert(ByVal index As Integer, ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Comsumable.CConsumable)
			MyBase.List.Insert(index, value)
		End Sub

		Overloads Sub Remove(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Comsumable.CConsumable)
			MyBase.List.Remove(value)
		End Sub

		Overloads Function Contains(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Comsumable.CConsumable) As Boolean
			Return MyBase.List.Contains(value)
		End Function

		''' <summary>
		''' Each element is copied through its own Copy in index order, so the new list keeps the
		''' same order without sharing this list's element references.
		''' </summary>
		Public Function Copy() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.CConsumableList
			Dim ret As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.CConsumableList()

			For index As Integer = 0 To Me.Count - 1
				ret.Add(Item(index).Copy())
			Next

			Copy = ret
		End Function


		''' <summary>
		''' Nothing or a different Count is unequal. Otherwise elements are paired by index, so the
		''' same elements in another order are unequal, and the element's own Equals decides each
		''' pair.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.CConsumableList) As Boolean
			If objInfo Is Nothing Then
				Return False
			ElseIf objInfo.Count <> Me.Count Then
				Return False
			End If

			For index As Integer = 0 To Me.Count - 1
				If objInfo.Item(index).Equals(Item(index)) = False Then
					Return False
				End If
			Next

			Return True
		End Function

	End Class

End Namespace
