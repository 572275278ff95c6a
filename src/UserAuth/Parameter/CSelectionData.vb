' Pairs an ID string with a name string, serialized in the given XML namespace. Both start empty,
' Copy transfers them, and Equals compares ID and then Name ordinally.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter

    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
   Public Class CSelectionData

#Region "Member"

        Private myID As String
        Private myName As String

#End Region

#Region "Property"
        ''' <summary>
        ''' ID
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ID() As String
            Get
                Return Me.myID
            End Get
            Set(ByVal Value As String)
                Me.myID = Value
            End Set
        End Property

        ''' <summary>
        ''' 名称
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                Return Me.myName
            End Get
            Set(ByVal Value As String)
                Me.myName = Value
            End Set
        End Property

#End Region

#Region "Constructor / Destructor"

        Public Sub New()
            myID = ""
            myName = ""
        End Sub

#End Region

#Region "Methods"
        Public Function Copy() As CSelectionData
            Dim info As New CSelectionData
            With info
                ' The unqualified ID and Name on the right refer to this instance. Inside With,
                ' only the dotted names refer to info.
                .ID = ID
                .Name = Name
            End With
            Return info
        End Function

        ''' <summary>
        ''' Entries with equal IDs but different names are unequal. The comparison is case-sensitive
        ''' and needs this object's ID and Name to be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CSelectionData) As Boolean

            If ID.Equals(objInfo.ID) = False Then
                Return False
            End If

            If Name.Equals(objInfo.Name) = False Then
                Return False
            End If

            Return True

        End Function
#End Region

    End Class
End Namespace
