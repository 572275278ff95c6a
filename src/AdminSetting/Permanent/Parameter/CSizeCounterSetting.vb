' Describes one size counter entry as three strings, Index, SizeCode and Media, and a list type
' that holds several entries in order. Each entry copies and compares field by field. The list's
' Copy duplicates every element through that Copy, and its Equals compares positions pairwise
' through the entry's Equals. Because the list wraps CollectionBase, it also exposes Count, Clear
' and RemoveAt alongside the typed members defined here.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    Public Class CSizeCounterSetting

        ''' <summary>
        ''' All three fields default to empty strings, so two freshly created entries are equal.
        ''' </summary>
        Private myIndex As String = ""
        Public Property Index() As String
            Get
                Return Me.myIndex
            End Get
            Set(ByVal Value As String)
                Me.myIndex = Value
            End Set
        End Property

        Private mySizeCode As String = ""
        Public Property SizeCode() As String
            Get
                Return Me.mySizeCode
            End Get
            Set(ByVal Value As String)
                Me.mySizeCode = Value
            End Set
        End Property

        Private myMedia As String = ""
        Public Property Media() As String
            Get
                Return Me.myMedia
            End Get
            Set(ByVal Value As String)
                Me.myMedia = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CSizeCounterSetting
            Dim tmp As New CSizeCounterSetting

            With tmp
                .Index = Me.Index
                .SizeCode = Me.SizeCode
                .Media = Me.Media
            End With

            Copy = tmp
        End Function

        ''' <summary>
        ''' Fields are checked in the order Index, SizeCode, Media with ordinal String.Equals, and
        ''' the first difference returns False.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSizeCounterSetting) As Boolean
            With objInfo
                If Not Me.Index.Equals(.Index) Then Return False
                If Not Me.SizeCode.Equals(.SizeCode) Then Return False
                If Not Me.Media.Equals(.Media) Then Return False
            End With

            Return True
        End Function

    End Class

    Public Class CSizeCounterSettingCollection
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As CSizeCounterSetting
            Get
                Return CType(Me.List(index), CSizeCounterSetting)
            End Get
            Set(ByVal value As CSizeCounterSetting)
                Me.List(index) = value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Returns the index at which the element was placed, as IList.Add does.
        ''' </summary>
        Public Function Add(ByVal value As CSizeCounterSetting) As Integer
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf, Remove and Contains match by reference, since the entry's typed Equals does not
        ''' override Object.Equals; a copied entry with identical fields is not found.
        ''' </summary>
        Public Function IndexOf(ByVal value As CSizeCounterSetting) As Integer
            Return Me.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CSizeCounterSetting)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CSizeCounterSetting)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CSizeCounterSetting) As Boolean
            Return Me.List.Contains(value)
        End Function

        Public Function Copy() As CSizeCounterSettingCollection
            Dim tmp As New CSizeCounterSettingCollection
            Dim i As Integer
            For i = 0 To Me.Count - 1
                tmp.Add(Me(i).Copy)
            Next

            Copy = tmp
        End Function

        ''' <summary>
        ''' Example: two lists that each hold one entry with Index "1" and matching other fields
        ''' compare equal. Adding a second entry to only one of them makes the count check return
        ''' False without looking at any element.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSizeCounterSettingCollection) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Me.Count Then Return False
            Dim i As Integer
            For i = 0 To Me.Count - 1
                If Not objInfo(i).Equals(Me(i)) Then Return False
            Next

            Return True
        End Function

    End Class

End Namespace
