' Typed collection of COutputTray built on CollectionBase. Copy and Equals extend the tray Copy
' and Equals to the whole list in order. The other members cast or forward to the List view.
Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' COutputTray 
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class COutputTrayStatusList
        Inherits System.Collections.CollectionBase

        Public Function Copy() As COutputTrayStatusList
            ' Each tray is copied through COutputTray.Copy, so the lists share no tray objects.
            Dim objInfo As COutputTrayStatusList = New COutputTrayStatusList
            Dim index As Integer
            For index = 0 To Count - 1
                objInfo.Add(Me.Item(index).Copy())
            Next index
            Return objInfo
        End Function

        Public Function Equals(ByVal objInfo As COutputTrayStatusList) As Boolean
            ' Nothing or a different count returns False at once; otherwise trays are compared at
            ' matching positions.
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False

            Dim index As Integer
            For index = 0 To Count - 1
                If Not objInfo.Item(index).Equals(Me.Item(index)) Then
                    Return False
                End If
            Next index
            Return True
        End Function

        Public Sub New()
        End Sub

        Default Public Property Item(ByVal index As Integer) As COutputTray
            Get
                ' An index outside 0 to Count - 1 throws from List.
                Return CType(List.Item(index), COutputTray)
            End Get
            Set(ByVal Value As COutputTray)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As COutputTray) As Integer
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As COutputTray) As Integer
            ' Lookup goes through Object.Equals, which COutputTray does not override, so a
            ' separate tray with equal values is not found.
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As COutputTray)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As COutputTray)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As COutputTray) As Boolean
            Return List.Contains(value)
        End Function
    End Class
End Namespace
