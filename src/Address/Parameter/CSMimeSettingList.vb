Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Only the namespace is set, so the XML type name stays "CSMimeSettingList". CollectionBase
    ''' holds the CSMimeSetting items.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CSMimeSettingList : Inherits System.Collections.CollectionBase

        'Default constructor
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' External interface to property
        ''' </summary>
        Public Default Property Item(ByVal index As Integer) As CSMimeSetting
            Get
                ' An index outside 0 to Count-1 throws ArgumentOutOfRangeException from the
                ' underlying list.
                Return CType(List.Item(index), CSMimeSetting)
            End Get
            Set(ByVal Value As CSMimeSetting)
                List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' add a CSMimeSetting instance to collection
        ''' </summary>
        ''' <param name="value">Instance to want to add to collection</param>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CSMimeSetting) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' Return index number of collection by object
        ''' </summary>
        ''' <param name="value">Object that want to get index number</param>
        ''' <returns>Index of object</returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CSMimeSetting) As Integer
            ' CSMimeSetting declares Equals(CSMimeSetting) as an overload and does not override
            ' Object.Equals. IndexOf, Contains and Remove therefore match by reference, not by
            ' content.
            Return List.IndexOf(value)
        End Function

        ''' <summary>
        ''' Insert a CSMimeSetting instance to collection with position
        ''' </summary>
        ''' <param name="index">Index to insert</param>
        ''' <param name="value">Instance to insert</param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CSMimeSetting)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Remove a CSMimeSetting instance in collection
        ''' </summary>
        ''' <param name="value">Instance to want to remove</param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CSMimeSetting)
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' Check specify instance exists in collectionm
        ''' </summary>
        ''' <param name="value">Object that want to check</param>
        ''' <returns>True: Exist    False: Not exist</returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CSMimeSetting) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Copy collection
        ''' </summary>
        ''' <returns>Instance of CSMimeSettingList</returns> 
        ''' <remarks></remarks>
        Public Function Copy() As CSMimeSettingList
            Dim buf As New CSMimeSettingList

            ' Each item is copied through CSMimeSetting.Copy, so a Nothing item throws.
            For mIndex As Integer = 0 To Me.Count - 1
                buf.Add(Me(mIndex).Copy)
            Next
            Return buf
        End Function

        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CSMimeSettingList instance</param>
        ''' <returns>True: Equal    False: Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSMimeSettingList) As Boolean
            ' A Nothing argument compares as not equal rather than throwing.
            If (objInfo Is Nothing) Then
                Return False
            End If
            ' Order matters: the same items in a different order compare as not equal.
            If Not (objInfo.Count = Me.Count) Then
                Return False
            End If
            For mIndex As Integer = 0 To Me.Count - 1
                If Not (objInfo(mIndex).Equals(Me(mIndex))) Then
                    Return False
                End If
            Next
            Return True
        End Function

    End Class
End Namespace
