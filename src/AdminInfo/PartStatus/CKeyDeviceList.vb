' Typed collection of CKeyDeviceInfo entries over CollectionBase, held by CKeyDevice as its detail
' list. Copy and Equals run the entry Copy and Equals over all positions in order. Unlike the
' other PartStatus lists, it carries no XmlType attribute, and its indexer carries the XmlElement
' name KeyDevice.
Namespace AdminInfo.PartStatus

    ''' <summary>
    ''' CKeyDeviceInfoクラスのコレクションクラス
    ''' </summary>
    Public Class CKeyDeviceList
        Inherits System.Collections.CollectionBase

        Public Function Copy() As CKeyDeviceList
            Dim objInfo As CKeyDeviceList = New CKeyDeviceList
            Dim index As Integer
            ' An empty list yields an empty copy; otherwise every entry is copied through
            ' CKeyDeviceInfo.Copy.
            For index = 0 To Count - 1
                objInfo.Add(Me.Item(index).Copy())
            Next index
            Return objInfo
        End Function

        Public Function Equals(ByVal objInfo As CKeyDeviceList) As Boolean
            ' Returns False for Nothing or unequal counts, then compares entries at matching
            ' positions.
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

        <System.Xml.Serialization.XmlElement(ElementName:="KeyDevice")> _
        Default Public Property Item(ByVal index As Integer) As CKeyDeviceInfo
            Get
                Return CType(List.Item(index), CKeyDeviceInfo)
            End Get
            Set(ByVal Value As CKeyDeviceInfo)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CKeyDeviceInfo) As Integer
            Return List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As CKeyDeviceInfo) As Integer
            ' Matching uses Object.Equals, which CKeyDeviceInfo does not override, so only the
            ' same instance counts as present.
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CKeyDeviceInfo)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CKeyDeviceInfo)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CKeyDeviceInfo) As Boolean
            Return List.Contains(value)
        End Function
    End Class
End Namespace
