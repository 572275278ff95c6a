' Holds ID, message and type text together with a link-button list and an authentication object,
' with XML serialization, copying through each part's Copy, and part-by-part comparison.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Imports System.Xml.Serialization

Namespace UserAuth
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.UserAuth")> _
Public Class CScreenInf

#Region " Properies "
    ''' <summary>
    ''' ID, Message and Type start as empty strings rather than Nothing, so Equals can call their
    ''' Equals on a fresh instance.
    ''' </summary>
    Private myID As String = ""
    Public Property ID() As String
        Get
            Return Me.myID
        End Get
        Set(ByVal value As String)
            Me.myID = value
        End Set
    End Property

    Private myMessage As String = ""
    Public Property Message() As String
        Get
            Return Me.myMessage
        End Get
        Set(ByVal value As String)
            Me.myMessage = value
        End Set
    End Property

    Private myType As String = ""
    Public Property Type() As String
        Get
            Return Me.myType
        End Get
        Set(ByVal value As String)
            Me.myType = value
        End Set
    End Property

    Private myLinkButtonList As New CLinkButtonList
    Public Property LinkButtonList() As CLinkButtonList
        Get
            Return Me.myLinkButtonList
        End Get
        Set(ByVal value As CLinkButtonList)
            Me.myLinkButtonList = value
        End Set
    End Property

    ''' <summary>
    ''' Created with the instance, so Copy and Equals can call into it without a Nothing check.
    ''' </summary>
    Private myAutheintication As New CMiddleServerAuthentication
    Public Property Autheintication() As CMiddleServerAuthentication
        Get
            Return Me.myAutheintication
        End Get
        Set(ByVal value As CMiddleServerAuthentication)
            Me.myAutheintication = value
        End Set
    End Property


#End Region

#Region " Function "
    ''' <summary>
    ''' Strings are assigned directly and the two object parts are rebuilt with their own Copy, so
    ''' neither is shared with this instance.
    ''' </summary>
    Public Function Copy() As CScreenInf
        Dim objInfo As New CScreenInf
        With objInfo
            .ID = Me.ID
            .Message = Me.Message
            .Type = Me.Type
            .LinkButtonList = Me.LinkButtonList.Copy
            .Autheintication = Me.Autheintication.Copy
        End With
        Return objInfo
    End Function

    ''' <summary>
    ''' Compares the strings with ordinal, case-sensitive String.Equals, then the two parts,
    ''' stopping at the first difference; the argument must not be Nothing. For example, equal IDs
    ''' but Message a against A gives False.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CScreenInf) As Boolean
        With objInfo
            If Not Me.ID.Equals(.ID) Then Return False
            If Not Me.Message.Equals(.Message) Then Return False
            If Not Me.Type.Equals(.Type) Then Return False
            If Not Me.LinkButtonList.Equals(.LinkButtonList) Then Return False
            If Not Me.Autheintication.Equals(.Autheintication) Then Return False
        End With
        Return True
    End Function


#End Region

End Class
End Namespace
