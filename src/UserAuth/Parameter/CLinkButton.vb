' Holds id, name and entry strings for one link button, serialized in the given XML namespace. All
' three start as empty strings. Copy transfers them to a new instance, and Equals compares them
' ordinally, stopping at the first difference. CLinkButtonList calls both methods for its own copy
' and comparison.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter

    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CLinkButton

#Region "Members"
        Private myId As String
        Private myName As String
        Private myEntry As String

#End Region

#Region "Properties"
        ''' <summary>
        ''' リンクボタンID
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Id() As String
            Get
                Return Me.myId
            End Get
            Set(ByVal Value As String)
                Me.myId = Value
            End Set
        End Property

        ''' <summary>
        ''' リンクボタン名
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

        ''' <summary>
        ''' リンクボタンのエントリ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Entry() As String
            Get
                Return Me.myEntry
            End Get
            Set(ByVal Value As String)
                Me.myEntry = Value
            End Set
        End Property

#End Region

#Region "Constructor / Destructor"
        ''' <summary>
        ''' Empty strings instead of Nothing let Equals call String.Equals on a freshly built button
        ''' without failing.
        ''' </summary>
        Public Sub New()
            myId = ""
            myName = ""
            myEntry = ""
        End Sub
#End Region

#Region "Methods"
        ''' <summary>
        ''' Strings are passed straight across, which is enough for an independent copy because the
        ''' class holds nothing else.
        ''' </summary>
        Public Function Copy() As CLinkButton
            Dim info As New CLinkButton
            With info
                .Id = Me.Id
                .Name = Me.Name
                .Entry = Me.Entry
            End With
            Return info
        End Function
        ''' <summary>
        ''' The comparison is case-sensitive, so "Btn" and "btn" differ. This button's three values
        ''' must be non-Nothing, while Nothing on objInfo's side just compares unequal.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CLinkButton) As Boolean

            If Id.Equals(objInfo.Id) = False Then
                Return False
            End If

            If Name.Equals(objInfo.Name) = False Then
                Return False
            End If

            If Entry.Equals(objInfo.Entry) = False Then
                Return False
            End If

            Return True

        End Function
#End Region

    End Class
End Namespace
