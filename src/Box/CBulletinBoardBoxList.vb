' A typed CollectionBase list of CBoxInfo entries for bulletin board boxes, with an entry-by-entry
' Copy and a positional Equals. Copy calls CBoxInfo.Copy on each entry, so the new list shares no
' box object with the original.
Imports System.Xml.Serialization

Namespace Box
    ''' <summary>
    ''' 掲示板BOXリスト
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    <XmlType(Namespace:="DataObjectV42.Device.Box")> _
Public Class CBulletinBoardBoxList
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As CBoxInfo
            Get
                Return CType(MyBase.List(index), CBoxInfo)
            End Get
            Set(ByVal value As CBoxInfo)
                MyBase.List(index) = value
            End Set
        End Property


        Public Function Add(ByVal value As CBoxInfo) As Integer
            Return (MyBase.List.Add(value))
        End Function
        ''' <summary>
        ''' CBoxInfo.Equals is an overload, not an override of Object.Equals, so IndexOf, Contains
        ''' and Remove find boxes by reference.
        ''' </summary>
        Public Function IndexOf(ByVal value As CBoxInfo) As Integer
            Return (MyBase.List.IndexOf(value))
        End Function
        Public Sub Insert(ByVal index As Integer, ByVal value As CBoxInfo)
            MyBase.List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As CBoxInfo)
            MyBase.List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As CBoxInfo) As Boolean
            Return (MyBase.List.Contains(value))
        End Function

        ''' <summary>
        ''' Keeps the original order and returns an empty list when this one is empty.
        ''' </summary>
        Public Function Copy() As CBulletinBoardBoxList

            Dim returnvalue As New CBulletinBoardBoxList
            For index = 0 To Me.Count - 1
                returnvalue.Add(Me.Item(index).Copy)
            Next
            Return returnvalue

        End Function

        ''' <summary>
        ''' Nothing or a different Count gives False. Otherwise boxes are compared at the same
        ''' index, so equal boxes in a different order make the lists unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBulletinBoardBoxList) As Boolean
            'Is it the same?
            If objInfo Is Nothing Then Return False
            If Not (objInfo.Count = Me.Count) Then Return False
            'Compare data that existed
            With objInfo
                For ii As Integer = 0 To Me.Count - 1
                    If Not (.Item(ii).Equals(Me.Item(ii))) Then Return False
                Next
            End With
            Return True
        End Function

    End Class
End Namespace
