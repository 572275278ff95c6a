' Strongly typed collection of external certificate records built on CollectionBase. Its inner
' List does the storage, and these members only cast to and from CExternalCertificateInfo. Copy
' and Equals walk the items by index and rely on each record's own Copy and Equals.
Namespace AdminInfo
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo")> _
	Public Class CExternalCertificateInfoList
		Inherits System.Collections.CollectionBase

#Region " 基本アクセッサ"
		''' <summary>
		''' The getter casts the stored object back. Both accessors throw
		''' ArgumentOutOfRangeException for an index outside 0 to Count - 1.
		''' </summary>
		Default Public Property Item(ByVal index As Integer) As ExternalCertificateInfo.CExternalCertificateInfo
			Get
				Return CType(List.Item(index), ExternalCertificateInfo.CExternalCertificateInfo)
			End Get
			Set(ByVal value As ExternalCertificateInfo.CExternalCertificateInfo)
				List.Item(index) = value
			End Set
		End Property
		Public Function Add(ByVal value As ExternalCertificateInfo.CExternalCertificateInfo) As Integer
			Return List.Add(CType(value, Object))
		End Function
		Public Function IndexOf(ByVal value As ExternalCertificateInfo.CExternalCertificateInfo) As Integer
			Return List.IndexOf(CType(value, Object))
		End Function
		Public Sub Insert(ByVal index As Integer, ByVal value As ExternalCertificateInfo.CExternalCertificateInfo)
			List.Insert(index, CType(value, Object))
		End Sub
		Public Sub Remove(ByVal value As ExternalCertificateInfo.CExternalCertificateInfo)
			List.Remove(CType(value, Object))
		End Sub
		Public Function Contains(ByVal value As ExternalCertificateInfo.CExternalCertificateInfo) As Boolean
			Return List.Contains(CType(value, Object))
		End Function
#End Region

		''' <summary>
		''' Item order is kept, and an empty list yields an empty copy.
		''' </summary>
		Public Function Copy() As CExternalCertificateInfoList
			Dim objInfo As New CExternalCertificateInfoList

			Dim index As Integer
			For index = 0 To Count - 1
				objInfo.Add(Me.Item(index).Copy)
			Next

			Return objInfo
		End Function

		''' <summary>
		''' Comparison is positional: lists [A, B] and [B, A] holding equal records are unequal.
		''' Each step calls the argument's item's Equals with this list's item.
		''' </summary>
		Public Function Equals(ByVal objInfo As CExternalCertificateInfoList) As Boolean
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

	End Class
End Namespace
