' Holds the language choice for searchable PDF output as a code string, plus a list type that
' carries several such entries through XML serialization. Each entry stores one string and offers
' Copy and Equals for value-style duplication and comparison. The list wraps CollectionBase with
' typed accessors. Its Copy builds new entries through each element's Copy, and its Equals walks
' both lists in step. The XmlType attributes fix the type names that XmlSerializer writes and
' reads, regardless of the class names.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    <XmlType(TypeName:="SearchablePdfLanguage")> _
    Public Class CSearchablePdfLanguage

        ''' <summary>
        ''' Starts empty, so a fresh instance compares equal only to another entry whose Language is
        ''' also empty.
        ''' </summary>
        Private myLanguage As String = ""
        Public Property Language() As String
            Get
                Return Me.myLanguage
            End Get
            Set(ByVal Value As String)
                Me.myLanguage = Value
            End Set
        End Property

        ''' <summary>
        ''' Code values for Language; nothing in this class restricts Language to this set, so any
        ''' string read from XML is kept as given.
        ''' </summary>
        Public Const Language_Ja As String = "Ja"
        Public Const Language_En As String = "En"
        Public Const Language_Fr As String = "Fr"
        Public Const Language_It As String = "It"
        Public Const Language_De As String = "De"
        Public Const Language_Es As String = "Es"
        Public Const Language_Zh_Cn As String = "Zh_Cn"
        Public Const Language_Zh_Tw As String = "Zh_Tw"
        Public Const Language_Ko As String = "Ko"
        Public Const Language_Nl As String = "Nl"
        Public Const Language_Da As String = "Da"
        Public Const Language_No As String = "No"
        Public Const Language_Sv As String = "Sv"
        Public Const Language_Fi As String = "Fi"
        Public Const Language_Pt As String = "Pt"
        Public Const Language_Tr As String = "Tr"
        Public Const Language_El As String = "El"
        Public Const Language_Cs As String = "Cs"
        Public Const Language_Pl As String = "Pl"
        Public Const Language_Hu As String = "Hu"
        Public Const Language_Sk As String = "Sk"
        Public Const Language_Ru As String = "Ru"
        Public Const Language_Ca As String = "Ca"
        Public Const Language_Lt As String = "Lt"
        Public Const Language_Et As String = "Et"
        Public Const Language_Lv As String = "Lv"
        Public Const Language_Sl As String = "Sl"
        Public Const Language_Ro As String = "Ro"
        Public Const Language_Uk As String = "Uk"
        Public Const Language_Bg As String = "Bg"
        Public Const Language_Hr As String = "Hr"

        ''' <summary>
        ''' XmlSerializer creates instances through this public parameterless constructor while
        ''' reading XML.
        ''' </summary>
        Public Sub New()

        End Sub

        Public Function Copy() As CSearchablePdfLanguage
            Dim tmp As New CSearchablePdfLanguage

            With tmp
                .Language = Language
            End With

            Copy = tmp
        End Function

        ''' <summary>
        ''' Compares only Language, with String.Equals, so the match is ordinal and case-sensitive:
        ''' "Ja" equals "Ja" but not "ja".
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSearchablePdfLanguage) As Boolean
            With objInfo
                If Not Me.Language.Equals(.Language) Then Return False
            End With

            Return True
        End Function

    End Class

    <XmlType(TypeName:="SearchablePdfLanguageList")> _
    Public Class CSearchablePdfLanguageCollection
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As CSearchablePdfLanguage
            Get
                Return CType(Me.List(index), CSearchablePdfLanguage)
            End Get
            Set(ByVal value As CSearchablePdfLanguage)
                Me.List(index) = value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' XmlSerializer rebuilds the list element by element through Add, Item and the
        ''' parameterless constructor.
        ''' </summary>
        Public Function Add(ByVal value As CSearchablePdfLanguage) As Integer
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf, Remove and Contains go through the inner list, which matches by Object.Equals.
        ''' The typed Equals overload does not override that, so these find only the same instance,
        ''' not an equal copy.
        ''' </summary>
        Public Function IndexOf(ByVal value As CSearchablePdfLanguage) As Integer
            Return Me.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CSearchablePdfLanguage)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CSearchablePdfLanguage)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CSearchablePdfLanguage) As Boolean
            Return Me.List.Contains(value)
        End Function

        ''' <summary>
        ''' Produces a deep copy: each element is duplicated through its own Copy, so editing an
        ''' entry of the result does not change the entries of this list.
        ''' </summary>
        Public Function Copy() As CSearchablePdfLanguageCollection
            Dim tmp As New CSearchablePdfLanguageCollection
            Dim i As Integer
            For i = 0 To Me.Count - 1
                tmp.Add(Me(i).Copy)
            Next

            Copy = tmp
        End Function

        ''' <summary>
        ''' Order matters: lists ["Ja","En"] and ["En","Ja"] have equal counts but fail at index 0.
        ''' A Nothing argument or a count mismatch returns False before any element is compared.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSearchablePdfLanguageCollection) As Boolean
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
