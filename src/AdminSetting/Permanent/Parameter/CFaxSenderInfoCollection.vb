' A typed wrapper over CollectionBase that stores CFaxSenderInfo items and casts them on the way
' out. It adds Copy, which copies each item, and Equals, which compares items in order.
Imports System.Xml.Serialization
Imports System.Xml.Schema

Namespace AdminSetting.Permanent.Parameter
Public Class CFaxSenderInfoCollection
    Inherits CollectionBase

#Region " Public メソッド・プロパティ "

    ''' <summary>
    ''' インデクサ
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As CFaxSenderInfo
        Get
            ' The cast holds for any item added through this class's typed members. An index
            ' outside 0 to Count - 1 throws ArgumentOutOfRangeException.
            Return CType(List(index), CFaxSenderInfo)
        End Get
        Set(ByVal Value As CFaxSenderInfo)
            List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' 追加処理
    ''' </summary>
    Public Function Add(ByVal value As CFaxSenderInfo) As Integer
        ' CollectionBase validation rejects Nothing with ArgumentNullException. The return value
        ' is the position of the new item.
        Return CType(List.Add(value), Integer)
    End Function

    ''' <summary>
    ''' IndexOf処理
    ''' </summary>
    Public Function IndexOf(ByVal value As CFaxSenderInfo) As Integer
        ' IndexOf, Remove and Contains rely on Object.Equals, which CFaxSenderInfo only overloads
        ' and does not override. They therefore match the same instance only, not another item
        ' with equal fields, and Remove throws ArgumentException when that instance is absent.
        Return CType(List.IndexOf(value), Integer)
    End Function

    ''' <summary>
    ''' Insert処理
    ''' </summary>
    Public Sub Insert(ByVal index As Integer, ByVal value As CFaxSenderInfo)
        List.Insert(index, value)
    End Sub

    ''' <summary>
    ''' Remove処理
    ''' </summary>
    Public Sub Remove(ByVal value As CFaxSenderInfo)
        List.Remove(value)
    End Sub

    ''' <summary>
    ''' Contains処理
    ''' </summary>
    Public Function Contains(ByVal value As CFaxSenderInfo) As Boolean
        Return CType(List.Contains(value), Boolean)
    End Function

    ''' <summary>
    ''' Copy処理
    ''' </summary>
    Public Function Copy() As CFaxSenderInfoCollection
        Dim objInfo As New CFaxSenderInfoCollection
        Dim i As Integer
        For i = 0 To Count - 1
            ' Each item goes through CFaxSenderInfo.Copy, so the new collection shares no items
            ' with this one.
            objInfo.Add(Me.Item(i).Copy)
        Next
        Return objInfo
    End Function

    ''' <summary>
    ''' Kunin処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CFaxSenderInfoCollection) As Boolean
        ' Items are compared by position with the typed CFaxSenderInfo.Equals. Two empty
        ' collections are equal, and the same items in a different order are not.
        If objInfo Is Nothing Then Return False
        If Not objInfo.Count = Me.Count Then Return False
        Dim lngIndex As Integer
        For lngIndex = 0 To Me.Count - 1
            If Not objInfo.Item(lngIndex).Equals(Me.Item(lngIndex)) Then
                Return False
            End If
        Next
        Return True
    End Function

#End Region

End Class
End Namespace
