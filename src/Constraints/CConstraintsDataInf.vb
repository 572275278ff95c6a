' Has the same members, defaults, XML namespace, and Copy and Equals behavior as CConstraintsData,
' but is a separate type. Instances of the two cannot be assigned to one another or compared
' through these overloads, and moving data between them needs member-by-member assignment. Copy
' takes the XmlVersion and ConstraintsList from their own Copy methods.
Imports System.Xml.Serialization

Namespace Constraints

    ''' <summary>
    ''' Shares its XML namespace with CConstraintsData; the two are told apart by their type names,
    ''' which default to the class names.
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Constraints")> _
    Public Class CConstraintsDataInf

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

        Public Function Copy() As CConstraintsDataInf
            Dim buf As New CConstraintsDataInf
            With buf
                .TriggerKey = TriggerKey
                .XmlVersion = XmlVersion.Copy
                .ConstraintsList = ConstraintsList.Copy
            End With
            Return buf
        End Function

        ''' <summary>
        ''' The nested parts are compared with the Equals of CXmlVersion and CConstraintsList, and
        ''' the key is compared ordinally. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CConstraintsDataInf) As Boolean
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
