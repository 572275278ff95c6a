' Top-level holder for constraint data: a trigger key text, a CXmlVersion and a CConstraintsList,
' serialized by XmlSerializer in the namespace given on the type. Copy builds a new instance and
' fills the two parts from XmlVersion.Copy and ConstraintsList.Copy. Equals checks the key, then
' the version, then the list, and stops at the first mismatch.
Imports System.Xml.Serialization

Namespace Constraints

    ''' <summary>
    ''' The XML namespace is part of the serialized form, so changing this text changes what
    ''' XmlSerializer writes and expects.
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Constraints")> _
    Public Class CConstraintsData

        ''' <summary>
        ''' Defaults to the text "CCommonVersion" rather than empty text, so a new instance equals
        ''' only another instance whose key still holds that text.
        ''' </summary>
        Private myTriggerKey As String = "CCommonVersion"
        Public Property TriggerKey() As String
            Get
                Return myTriggerKey
            End Get
            Set(ByVal Value As String)
                myTriggerKey = Value
            End Set
        End Property

        ''' <summary>XMLバージョン </summary>
        Private myXmlVersion As New CXmlVersion
        Public Property XmlVersion() As CXmlVersion
            Get
                Return myXmlVersion
            End Get
            Set(ByVal Value As CXmlVersion)
                myXmlVersion = Value
            End Set
        End Property

        ''' <summary>制約リスト </summary>
        Private myConstraintsList As New CConstraintsList
        Public Property ConstraintsList() As CConstraintsList
            Get
                Return myConstraintsList
            End Get
            Set(ByVal Value As CConstraintsList)
                myConstraintsList = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CConstraintsData
            Dim buf As New CConstraintsData
            With buf
                .TriggerKey = TriggerKey
                .XmlVersion = XmlVersion.Copy
                .ConstraintsList = ConstraintsList.Copy
            End With
            Return buf
        End Function

        Public Overloads Function Equals(ByVal objInfo As CConstraintsData) As Boolean
            With objInfo
                If Not TriggerKey.Equals(.TriggerKey) Then
                    Return False
                ElseIf Not XmlVersion.Equals(.XmlVersion) Then
                    Return False
                ElseIf Not ConstraintsList.Equals(.ConstraintsList) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
