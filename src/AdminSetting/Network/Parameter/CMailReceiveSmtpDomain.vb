' Models SMTP-receive domain filtering as XML-serializable settings. A filter holds an admission
' and a rejection domain set, and each set is an On/Off switch plus a list of domain entries.
' State is kept as strings for XmlSerializer, with XmlIgnore Boolean views for code. Copy
' duplicates the whole tree down to each entry. Equals compares it level by level, stops at the
' first difference, and compares list entries by position.
Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' Only Namespace is set here, so the XML type name stays the class name, whereas the other
    ''' types in this namespace set TypeName.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.Network.Parameter")> _
    Public Class CMailReceiveSmtpDomain
        ''' <summary>
        ''' A new set is switched "Off" and has an empty list. Copy and Equals call into the list
        ''' without a Nothing check.
        ''' </summary>
        Private myEnable As String = "Off"
        Private myDomainInfoList As CMailReceiveSmtpDomainInfoList = New CMailReceiveSmtpDomainInfoList

        Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property
        Property DomainInfoList() As CMailReceiveSmtpDomainInfoList
            Get
                Return myDomainInfoList
            End Get
            Set(ByVal value As CMailReceiveSmtpDomainInfoList)
                myDomainInfoList = value
            End Set
        End Property


        Public Sub New()
        End Sub

        ''' <summary>
        ''' Enable is an immutable string, so plain assignment is enough. The list goes through its
        ''' own Copy, so the entries are duplicated rather than shared.
        ''' </summary>
        Public Function Copy() As CMailReceiveSmtpDomain
            Dim ret As New CMailReceiveSmtpDomain
            With ret
                .Enable = Me.Enable
                .DomainInfoList = Me.DomainInfoList.Copy
            End With
            Return ret

        End Function

        ''' <summary>
        ''' Checks Enable with ordinal, case-sensitive comparison first, then the list. objInfo must
        ''' not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpDomain) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then Return False
                If Me.DomainInfoList.Equals(.DomainInfoList) = False Then Return False
            End With
            Return True

        End Function


        <System.Xml.Serialization.XmlIgnore()> _
        Property IsEnable() As Boolean
            Get
                ' Only exact "Off" reads as False. "On", or any other text, reads as True.
                If myEnable = "Off" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    ' The setter writes only "On" or "Off", so reading back after a Boolean
                    ' assignment is consistent.
                    myEnable = "On"
                Else
                    myEnable = "Off"
                End If
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds two independent domain sets. Each starts switched "Off" with an empty list. Nothing
    ''' here links the admission set to the rejection set.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="DomainFilter")> _
    Public Class CMailReceiveSmtpDomainFilter
        Private myAdmissionDomain As CMailReceiveSmtpDomain = New CMailReceiveSmtpDomain
        Private myRejectionDomain As CMailReceiveSmtpDomain = New CMailReceiveSmtpDomain


        Property AdmissionDomain() As CMailReceiveSmtpDomain
            Get
                Return myAdmissionDomain
            End Get
            Set(ByVal value As CMailReceiveSmtpDomain)
                myAdmissionDomain = value
            End Set
        End Property
        Property RejectionDomain() As CMailReceiveSmtpDomain
            Get
                Return myRejectionDomain
            End Get
            Set(ByVal value As CMailReceiveSmtpDomain)
                myRejectionDomain = value
            End Set
        End Property


        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies each set separately, so the copy's two sets never share a list with each other or
        ''' with the source.
        ''' </summary>
        Public Function Copy() As CMailReceiveSmtpDomainFilter
            Dim ret As New CMailReceiveSmtpDomainFilter
            With ret
                .AdmissionDomain = Me.AdmissionDomain.Copy
                .RejectionDomain = Me.RejectionDomain.Copy
            End With
            Return ret

        End Function

        ''' <summary>
        ''' Compares admission first, then rejection. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpDomainFilter) As Boolean
            With objInfo
                If Me.AdmissionDomain.Equals(.AdmissionDomain) = False Then Return False
                If Me.RejectionDomain.Equals(.RejectionDomain) = False Then Return False
            End With
            Return True

        End Function
    End Class

    ''' <summary>
    ''' One domain entry. Index is a string key, Entry holds Boolean text for XML, and Domain is
    ''' free text.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="DomainInfo")> _
    Public Class CMailReceiveSmtpDomainInfo
        Private myIndex As String = ""
        Private myEntry As String = Boolean.FalseString
        Private myDomain As String = ""

        Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal value As String)
                myIndex = value
            End Set
        End Property
        Property Entry() As String
            Get
                Return myEntry
            End Get
            Set(ByVal value As String)
                myEntry = value
            End Set
        End Property
        Property Domain() As String
            Get
                Return myDomain
            End Get
            Set(ByVal value As String)
                myDomain = value
            End Set
        End Property


        Public Sub New()
        End Sub

        Public Function Copy() As CMailReceiveSmtpDomainInfo
            Dim ret As New CMailReceiveSmtpDomainInfo
            With ret
                .Index = Me.Index
                .Entry = Me.Entry
                .Domain = Me.Domain
            End With
            Return ret

        End Function

        ''' <summary>
        ''' Compares all three fields as text with ordinal String.Equals. objInfo must not be
        ''' Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpDomainInfo) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.Entry.Equals(.Entry) = False Then Return False
                If Me.Domain.Equals(.Domain) = False Then Return False
            End With
            Return True

        End Function


        <System.Xml.Serialization.XmlIgnore()> _
        Property IsEntry() As Boolean
            Get
                ' Implicit String-to-Boolean conversion over the same field that Entry exposes.
                ' Non-Boolean, non-numeric text throws InvalidCastException. Setting a Boolean
                ' stores "True" or "False".
                Return myEntry
            End Get
            Set(ByVal value As Boolean)
                myEntry = value
            End Set
        End Property
    End Class

    <System.Xml.Serialization.XmlType(TypeName:="DomainInfoList")> _
    Public Class CMailReceiveSmtpDomainInfoList
        Inherits CollectionBase

        ''' <summary>
        ''' Upper bound of 50 entries. Add and Insert here do not consult it.
        ''' </summary>
        Public Const MAX_COUNT As Integer = 50
        Default Public Property Item(ByVal index As Integer) As CMailReceiveSmtpDomainInfo
            Get
                Return CType(Me.List.Item(index), CMailReceiveSmtpDomainInfo)
            End Get
            Set(ByVal Value As CMailReceiveSmtpDomainInfo)
                Me.List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the zero-based position. CollectionBase rejects Nothing with
        ''' ArgumentNullException.
        ''' </summary>
        Public Function Add(ByVal value As CMailReceiveSmtpDomainInfo) As Integer
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' Matching is by reference, because entries only overload Equals. A Copy of a stored entry
        ''' is not found.
        ''' </summary>
        Public Function IndexOf(ByVal value As CMailReceiveSmtpDomainInfo) As Integer
            Return Me.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CMailReceiveSmtpDomainInfo)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CMailReceiveSmtpDomainInfo)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CMailReceiveSmtpDomainInfo) As Boolean
            Return Me.List.Contains(value)
        End Function

        ''' <summary>
        ''' Builds a new list of copied entries in the same order.
        ''' </summary>
        Public Function Copy() As CMailReceiveSmtpDomainInfoList
            Dim ret As New CMailReceiveSmtpDomainInfoList
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ret.Add(Me.Item(i).Copy)
            Next
            Return ret

        End Function

        ''' <summary>
        ''' Nothing or a different Count gives False. After that, entries are compared position by
        ''' position, so order matters.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpDomainInfoList) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False
            Dim i As Integer
            For i = 0 To Count - 1
                If objInfo.Item(i).Equals(Item(i)) = False Then Return False
            Next
            Return True

        End Function
    End Class
End Namespace
