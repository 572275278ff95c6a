' The same typed CollectionBase wrapper for CFaxSenderInfo items as CFaxSenderInfoCollection, and
' it is the type CFaxSender serializes as its sender array. Copy copies each item, and Equals
' compares items by position.
Imports System.Xml.Serialization
Imports System.Xml.Schema

Namespace AdminSetting.Permanent.Parameter
Public Class CFaxSenderInfoList
    Inherits CollectionBase

#Region " Public メソッド・プロパティ "

    ''' <summary>
    ''' インデクサ
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As CFaxSenderInfo
        Get
            ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException.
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
        ' Adding Nothing throws ArgumentNullException through CollectionBase validation. Otherwise
        ' the result is the item's new position.
        Return CType(List.Add(value), Integer)
    End Function

    ''' <summary>
    ''' IndexOf処理
    ''' </summary>
    Public Function IndexOf(ByVal value As CFaxSenderInfo) As Integer
        ' Lookup uses Object.Equals, which here means reference identity, so an item with equal
        ' fields but a different instance is reported as absent. Remove also throws
        ' ArgumentException in that case.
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
    Public Function Copy() As CFaxSenderInfoList
        Dim objInfo As New CFaxSenderInfoList
        Dim i As Integer
        For i = 0 To Count - 1
            ' CFaxSender.Copy depends on this per-item Copy to keep the copied sender list
            ' independent of the original.
            objInfo.Add(Me.Item(i).Copy)
        Next
        Return objInfo
    End Function

    ''' <summary>
    ''' Kunin処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CFaxSenderInfoList) As Boolean
        ' A Nothing argument or a different Count returns False before any item is checked. After
        ' that, the first item that differs at the same position ends the comparison.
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
