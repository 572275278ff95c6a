' A typed list of CDevice objects built on CollectionBase. It adds a deep Copy and an Equals that
' compares the two lists position by position.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device
Namespace Global.DRADEVIO.bt.psa.v4.DataObjectV42
    <System.Xml.Serialization.XmlType(Namespace:="DataObject")> _
    Public Class CDeviceList
        Inherits CollectionBase

#Region "Property"
        Default Public Property Item(ByVal index As Integer) As CDevice
            Get
                ' The cast fails if the inner list holds anything other than a CDevice.
                Return CType(List.Item(index), CDevice)
            End Get
            Set(ByVal Value As CDevice)
                List.Item(index) = Value
            End Set
        End Property
#End Region

        Public Function Add(ByVal value As CDevice) As Integer
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As CDevice) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CDevice)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CDevice)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CDevice) As Boolean
            Return List.Contains(value)
        End Function

        Public Function Copy() As CDeviceList
            ' Each element goes through CDevice.Copy, so the new list shares no device objects
            ' with this one; a Nothing element throws.
            Copy = New CDeviceList
            Dim i As Integer

            For i = 0 To Me.Count - 1
                Copy.Add(Me.Item(i).Copy)
            Next
        End Function

        ''' -----------------------------------------------------------
        ''' <summary>
        ''' Equals Function
        ''' </summary>
        ''' <param name="objInfo">CDeviceList</param>
        ''' <returns>Equals</returns>
        ''' <remarks>
        ''' </remarks>
        ''' <history>
        ''' </history>
        ''' -----------------------------------------------------------
        Public Function Equals(ByVal objInfo As CDeviceList) As Boolean
            If objInfo Is Nothing Then Return False
            ' A different count is unequal before any element is compared.
            If Not objInfo.Count = Me.Count Then Return False
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' The comparison is order-sensitive: the same devices in another order are
                ' unequal. Each pair is compared with CDevice.Equals, with this list's item passed
                ' as the argument.
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then Return False
            Next
            Return True
        End Function

    End Class

End Namespace
