' Typed collection of CFeedTrayStatus built on CollectionBase. Copy and Equals apply the tray Copy
' and Equals across the list in order. The remaining members cast or forward to the List view.
Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' CFeedTrayStatus 
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CFeedTrayStatusList
        Inherits System.Collections.CollectionBase

        Public Function Copy() As CFeedTrayStatusList
            ' Each tray goes through CFeedTrayStatus.Copy, so the new list and this one share no
            ' tray objects. An empty list yields an empty copy.
            Dim objInfo As CFeedTrayStatusList = New CFeedTrayStatusList
            Dim index As Integer
            For index = 0 To Count - 1
                objInfo.Add(Me.Item(index).Copy())
            Next index
            Return objInfo
        End Function

        Public Function Equals(ByVal objInfo As CFeedTrayStatusList) As Boolean
            ' Nothing or a count mismatch returns False before any tray is compared. Equal lists
            ' must hold equal trays at the same positions.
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

        Default Public Property Item(ByVal index As Integer) As CFeedTrayStatus
            Get
                ' An index outside 0 to Count - 1 throws from List, and the cast throws for an
                ' entry of another type.
                Return CType(List.Item(index), CFeedTrayStatus)
            End Get
            Set(ByVal Value As CFeedTrayStatus)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CFeedTrayStatus) As Integer
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As CFeedTrayStatus) As Integer
            ' Lookup uses Object.Equals, which CFeedTrayStatus does not override, so only the same
            ' instance is found and a copy is not.
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CFeedTrayStatus)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CFeedTrayStatus)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CFeedTrayStatus) As Boolean
            Return List.Contains(value)
        End Function
    End Class
End Namespace
