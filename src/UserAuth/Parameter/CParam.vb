' Plain data holders for user-authentication parameters: server settings, size counters, S/MIME
' certificate fields, several kinds of input-control values, and print and send limits, each
' mapped to XML through XmlType attributes. Each class pairs a Copy that builds a new object field
' by field, calling Copy on nested objects and collections, with an Equals that compares selected
' fields in a fixed order and stops at the first mismatch. The three collection classes wrap
' CollectionBase with typed members, and their Copy and Equals walk the items by position. Several
' classes keep flags and numbers as text so the XML holds the raw strings, and add XmlIgnore
' properties that convert that text to Boolean or Integer on each read or write. CServerSetting
' also turns its 1-based default text into a lookup in its domain list.
Namespace UserAuth.Parameter

    ''' <summary>
    ''' XmlSerializer writes this list in the given XML namespace as a sequence of its items and
    ''' reads them back through Add and the typed Item indexer, so both must stay public. The
    ''' CollectionBase base type rejects Nothing in Add, Insert, Remove and the indexer setter with
    ''' ArgumentNullException.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CSelectionList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' An index outside 0 to Count - 1 raises ArgumentOutOfRangeException from the base list,
        ''' whether reading or writing.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CSelectionData
            Get
                Return CType(List.Item(index), CSelectionData)
            End Get
            Set(ByVal Value As CSelectionData)
                List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the zero-based position of the new item, which is the Count from before the
        ''' call, so adding to an empty list returns 0.
        ''' </summary>
        Public Function Add(ByVal value As CSelectionData) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' The base list matches items through Object.Equals, not through any typed Equals, and
        ''' returns -1 when no item matches.
        ''' </summary>
        Public Function IndexOf(ByVal value As CSelectionData) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CSelectionData)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' The base CollectionBase raises ArgumentException when the value is not in the list, so
        ''' call Contains first if absence is possible.
        ''' </summary>
        Public Sub Remove(ByVal value As CSelectionData)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CSelectionData) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' A deep copy: each item is replaced by its own Copy, so later edits to the copy's items
        ''' do not reach this list. An empty list gives an empty copy.
        ''' </summary>
        Public Function Copy() As CSelectionList
            Dim [myclass] As New CSelectionList
            For i As Integer = 0 To Me.Count - 1
                [myclass].Add(Me.Item(i).Copy)
            Next
            Return [myclass]
        End Function

        ''' <summary>
        ''' Comparison is by position and depends on order. Two lists holding A, B and B, A have the
        ''' same count but fail at index 0. Each check calls Equals on the argument's item and
        ''' passes this list's item.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CSelectionList) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If

            If objInfo.Count <> Count Then
                Return False
            End If

            For i As Integer = 0 To Count - 1
                If Not objInfo.Item(i).Equals(Item(i)) Then
                    Return False
                End If
            Next

            Return True
        End Function


    End Class


    ''' <summary>
    ''' Unlike the other classes in this namespace, this attribute sets only a type name and no XML
    ''' namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="ServerSetting")> _
    Public Class CServerSetting
        Private myServerType As String = ""
        Private myActiveDirectoryDomain As String = ""
        Private myNtlmDomain As String = ""
        Private myNdsTree As String = ""
        Private myNdsContext As String = ""
        ''' <summary>
        ''' Starts as the Input value. The setter accepts any string, so the three
        ''' AuthenticationWithPassword constants are the intended values but are not enforced.
        ''' </summary>
        Private myAuthenticationWithPassword As String = AuthenticationWithPassword_Input
        ''' <summary>
        ''' Nested objects start out created, so Copy and Equals can call into them without checks.
        ''' Setting one to Nothing makes both methods raise NullReferenceException.
        ''' </summary>
        Private myFunctionLimit As New CFunctionLimit()
        ''' <summary>
        ''' A 1-based position into myActiveDirectoryDomainInfoList, kept as text.
        ''' DefaultActiveDirectoryDomainInfo resolves it to a domain name.
        ''' </summary>
        Private myDefaultActiveDirectoryDomain As String = "1"
        Private myActiveDirectoryDomainInfoList As New CActiveDirectoryDomainInfoList()
        ''' <summary>
        ''' A 1-based server number kept as text. DefaultServerNumber reads it as an Integer.
        ''' </summary>
        Private myDefaultServer As String = "1"
        Private myActiveDirectoryTicket As New CActiveDirectoryTicket()
        ''' <summary>
        ''' Copy does not carry this flag, so a copy starts with False, and Equals does not look at
        ''' it.
        ''' </summary>
        Private myDefaultServerModifyFlag As Boolean
        Private myAuthenticationServerInfoList As New CAuthenticationServerInfoList()


        ''' <summary>
        ''' These constants are the values that ServerType is meant to hold. The setter accepts any
        ''' string, and a fourth value, ServerType_NdsOverTcpIp, is declared further down.
        ''' </summary>
        Public Const ServerType_Ntlm As String = "Ntlm"
        Public Const ServerType_Nds As String = "Nds"
        Public Const ServerType_ActiveDirectory As String = "ActiveDirectory"
        Public Const AuthenticationWithPassword_Input As String = "Input"
        Public Const AuthenticationWithPassword_UserAuthentication As String = "UserAuthentication"
        Public Const AuthenticationWithPassword_DynamicAuthentication As String = "DynamicAuthentication"


        Public Property ServerType() As String
            Get
                Return myServerType
            End Get
            Set(ByVal Value As String)
                myServerType = Value
            End Set
        End Property
        Public Property ActiveDirectoryDomain() As String
            Get
                Return myActiveDirectoryDomain
            End Get
            Set(ByVal Value As String)
                myActiveDirectoryDomain = Value
            End Set
        End Property
        Public Property NtlmDomain() As String
            Get
                Return myNtlmDomain
            End Get
            Set(ByVal Value As String)
                myNtlmDomain = Value
            End Set
        End Property
        Public Property NdsTree() As String
            Get
                Return myNdsTree
            End Get
            Set(ByVal Value As String)
                myNdsTree = Value
            End Set
        End Property
        Public Property NdsContext() As String
            Get
                Return myNdsContext
            End Get
            Set(ByVal Value As String)
                myNdsContext = Value
            End Set
        End Property
        Public Property AuthenticationWithPassword() As String
            Get
                Return myAuthenticationWithPassword
            End Get
            Set(ByVal Value As String)
                myAuthenticationWithPassword = Value
            End Set
        End Property
        Public Property FunctionLimit() As CFunctionLimit
            Get
                Return myFunctionLimit
            End Get
            Set(ByVal Value As CFunctionLimit)
                myFunctionLimit = Value
            End Set
        End Property
        Public Property DefaultActiveDirectoryDomain() As String
            Get
                Return myDefaultActiveDirectoryDomain
            End Get
            Set(ByVal Value As String)
                myDefaultActiveDirectoryDomain = Value
            End Set
        End Property
        Public Property ActiveDirectoryDomainInfoList() As CActiveDirectoryDomainInfoList
            Get
                Return myActiveDirectoryDomainInfoList
            End Get
            Set(ByVal Value As CActiveDirectoryDomainInfoList)
                myActiveDirectoryDomainInfoList = Value
            End Set
        End Property
        Public Property DefaultServer() As String
            Get
                Return myDefaultServer
            End Get
            Set(ByVal Value As String)
                myDefaultServer = Value
            End Set
        End Property
        Public Property ActiveDirectoryTicket() As CActiveDirectoryTicket
            Get
                Return myActiveDirectoryTicket
            End Get
            Set(ByVal Value As CActiveDirectoryTicket)
                myActiveDirectoryTicket = Value
            End Set
        End Property
        Public Property AuthenticationServerInfoList() As CAuthenticationServerInfoList
            Get
                Return myAuthenticationServerInfoList
            End Get
            Set(ByVal Value As CAuthenticationServerInfoList)
                myAuthenticationServerInfoList = Value
            End Set
        End Property

        Public Property DefaultServerModifyFlag() As Boolean
            Get
                Return myDefaultServerModifyFlag
            End Get
            Set(ByVal Value As Boolean)
                myDefaultServerModifyFlag = Value
            End Set
        End Property

        ''' <summary>
        ''' Another value for ServerType. The property itself does not check its input against these
        ''' constants.
        ''' </summary>
        Public Const ServerType_NdsOverTcpIp As String = "NdsOverTcpIp"


        ''' <summary>
        ''' Strings are immutable, so assigning them shares the text without any risk of shared
        ''' edits. The four nested objects go through their own Copy, so the copy holds no
        ''' references to this instance's objects.
        ''' </summary>
        Public Function Copy() As CServerSetting
            Dim [myclass] As New CServerSetting
            With [myclass]
                .ServerType = Me.ServerType
                .ActiveDirectoryDomain = Me.ActiveDirectoryDomain
                .NtlmDomain = Me.NtlmDomain
                .NdsTree = Me.NdsTree
                .NdsContext = Me.NdsContext
                .AuthenticationWithPassword = Me.AuthenticationWithPassword
                .FunctionLimit = Me.FunctionLimit.Copy
                .DefaultActiveDirectoryDomain = Me.DefaultActiveDirectoryDomain
                .ActiveDirectoryDomainInfoList = Me.ActiveDirectoryDomainInfoList.Copy
                .DefaultServer = Me.DefaultServer
                .ActiveDirectoryTicket = Me.ActiveDirectoryTicket.Copy
                .AuthenticationServerInfoList = Me.AuthenticationServerInfoList.Copy
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' Only FunctionLimit, DefaultServer, ActiveDirectoryTicket and
        ''' AuthenticationServerInfoList take part in the result. Two settings that differ only in
        ''' ServerType, the domain strings, AuthenticationWithPassword or the domain info list
        ''' compare equal. A Nothing argument raises NullReferenceException at the first member read
        ''' through With.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CServerSetting) As Boolean
            With objInfo
                If Not Me.FunctionLimit.Equals(.FunctionLimit) Then
                    Return False
                End If

                If Not Me.DefaultServer.Equals(.DefaultServer) Then
                    Return False
                End If

                If Not Me.ActiveDirectoryTicket.Equals(.ActiveDirectoryTicket) Then
                    Return False
                End If

                If Not Me.AuthenticationServerInfoList.Equals(.AuthenticationServerInfoList) Then
                    Return False
                End If

            End With
            Return True
        End Function

        ''' <summary>
        ''' Converts the 1-based text to a zero-based index and returns that entry's domain name, or
        ''' "" in every other case. Example: with the default "1" and a three-entry list, the index
        ''' is 0 and the first entry's domain is returned. With "0" the index is -1, so the result
        ''' is "". With non-numeric text such as "" the lookup is skipped.
        ''' </summary>
        Public Function DefaultActiveDirectoryDomainInfo() As String
            Dim myValue As String = ""


            If IsNumeric(myDefaultActiveDirectoryDomain) Then

                ' CInt rounds fractional text to the nearest even integer at .5, so "2.5" gives 2
                ' and an index of 1. Numeric text beyond the Integer range passes IsNumeric but
                ' raises OverflowException here.
                Dim index As Integer = CInt(myDefaultActiveDirectoryDomain) - 1

                If -1 < index AndAlso index < myActiveDirectoryDomainInfoList.Count Then
                    ' A position past the end of the domain list leaves the result as "", so the
                    ' default "1" with an empty list gives "".
                    myValue = myActiveDirectoryDomainInfoList.Item(index).ActiveDirectoryDomain
                End If

            End If
            Return myValue
        End Function

        ''' <summary>
        ''' Returns 0 for text that is not numeric, such as "", so 0 means no usable server number.
        ''' "3" gives 3. Numeric text outside the Integer range raises OverflowException from CInt.
        ''' </summary>
        Public Function DefaultServerNumber() As Integer
            If Not IsNumeric(myDefaultServer) Then
                Return 0
            End If

            Return CInt(myDefaultServer)

        End Function

    End Class

    ''' <summary>
    ''' SizeCode and Count are both stored and compared as plain text. This Count is a String
    ''' property and has nothing to do with the Count of the collection class that holds these
    ''' objects.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CSizeCounter

        Private mySizeCode As String = ""
        Private myCount As String = ""

        Public Property SizeCode() As String
            Get
                Return mySizeCode
            End Get
            Set(ByVal Value As String)
                mySizeCode = Value
            End Set
        End Property
        Public Property Count() As String
            Get
                Return myCount
            End Get
            Set(ByVal Value As String)
                myCount = Value
            End Set
        End Property

        Public Function Copy() As CSizeCounter
            Dim [myclass] As New CSizeCounter
            With [myclass]
                .SizeCode = Me.SizeCode
                .Count = Me.Count
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' String.Equals is ordinal and case-sensitive, so "A4" and "a4" differ. A Nothing
        ''' argument, or a field set to Nothing on this instance, raises NullReferenceException.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CSizeCounter) As Boolean
            With objInfo
                If Not Me.SizeCode.Equals(.SizeCode) Then
                    Return False
                End If

                If Not Me.Count.Equals(.Count) Then
                    Return False
                End If

            End With
            Return True
        End Function
    End Class

    ''' <summary>
    ''' A typed CollectionBase wrapper with the same rules as CSelectionList: Nothing is rejected,
    ''' Remove of an absent item throws, and XmlSerializer depends on the public Add and indexer.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CSizeCounterCollection
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As CSizeCounter
            Get
                Return CType(List.Item(index), CSizeCounter)
            End Get
            Set(ByVal Value As CSizeCounter)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CSizeCounter) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' CSizeCounter declares only a typed Equals and does not override Object.Equals, so this
        ''' lookup matches by reference. A field-for-field equal copy returns -1.
        ''' </summary>
        Public Function IndexOf(ByVal value As CSizeCounter) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CSizeCounter)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CSizeCounter)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CSizeCounter) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Each item is duplicated through CSizeCounter.Copy, so the new collection shares no item
        ''' objects with this one.
        ''' </summary>
        Public Function Copy() As CSizeCounterCollection
            Dim [myclass] As New CSizeCounterCollection
            For i As Integer = 0 To Me.Count - 1
                [myclass].Add(Me.Item(i).Copy)
            Next
            Return [myclass]
        End Function

        ''' <summary>
        ''' Uses the typed CSizeCounter.Equals by position, unlike IndexOf and Contains, which match
        ''' by reference. Order matters, and a Nothing argument returns False instead of throwing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CSizeCounterCollection) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If

            If objInfo.Count <> Count Then
                Return False
            End If

            For i As Integer = 0 To Count - 1
                If Not objInfo.Item(i).Equals(Item(i)) Then
                    Return False
                End If
            Next

            Return True
        End Function

    End Class

    ''' <summary>
    ''' Holds one certificate entry as four strings: the address kind, its number, the size and the
    ''' data.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CSMime
        Private myAddressType As String = ""
        Private myAddressNo As String = ""
        ''' <summary>
        ''' CertSize is separate text. Nothing in this class derives it from CertData or checks that
        ''' the two agree.
        ''' </summary>
        Private myCertSize As String = ""
        Private myCertData As String = ""

        Public Property AddressType() As String
            Get
                Return myAddressType
            End Get
            Set(ByVal Value As String)
                myAddressType = Value
            End Set
        End Property
        Public Property AddressNo() As String
            Get
                Return myAddressNo
            End Get
            Set(ByVal Value As String)
                myAddressNo = Value
            End Set
        End Property
        Public Property CertSize() As String
            Get
                Return myCertSize
            End Get
            Set(ByVal Value As String)
                myCertSize = Value
            End Set
        End Property
        Public Property CertData() As String
            Get
                Return myCertData
            End Get
            Set(ByVal Value As String)
                myCertData = Value
            End Set
        End Property


        Public Function Copy() As CSMime
            Dim [myclass] As New CSMime
            With [myclass]
                .AddressType = Me.AddressType
                .AddressNo = Me.AddressNo
                .CertSize = Me.CertSize
                .CertData = Me.CertData
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' All four fields must match exactly, with an ordinal, case-sensitive comparison. A
        ''' Nothing argument or a Nothing field on this instance raises NullReferenceException.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CSMime) As Boolean
            With objInfo
                If Not Me.AddressType.Equals(.AddressType) Then
                    Return False
                End If

                If Not Me.AddressNo.Equals(.AddressNo) Then
                    Return False
                End If

                If Not Me.CertSize.Equals(.CertSize) Then
                    Return False
                End If

                If Not Me.CertData.Equals(.CertData) Then
                    Return False
                End If

            End With
            Return True
        End Function
    End Class

    ''' <summary>
    ''' A control that keeps several chosen values, ValueList, alongside the list of available
    ''' selections, SelectionList. CStaticSelectionControl below keeps a single Value instead.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CStaticMultipleSelectionControl
        Private myValueList As New CStaticMultipleValueList()
        Private myListType As String = ""
        Private mySelectionList As New CSelectionList()

        Public Property ValueList() As CStaticMultipleValueList
            Get
                Return myValueList
            End Get
            Set(ByVal Value As CStaticMultipleValueList)
                myValueList = Value
            End Set
        End Property
        Public Property ListType() As String
            Get
                Return myListType
            End Get
            Set(ByVal Value As String)
                myListType = Value
            End Set
        End Property
        Public Property SelectionList() As CSelectionList
            Get
                Return mySelectionList
            End Get
            Set(ByVal Value As CSelectionList)
                mySelectionList = Value
            End Set
        End Property

        ''' <summary>
        ''' Both lists go through their own Copy. ValueList duplicates its string list, and
        ''' SelectionList copies each of its items.
        ''' </summary>
        Public Function Copy() As CStaticMultipleSelectionControl
            Dim [myclass] As New CStaticMultipleSelectionControl
            With [myclass]
                .ValueList = Me.ValueList.Copy
                .ListType = Me.ListType
                .SelectionList = Me.SelectionList.Copy
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' Both list comparisons depend on order. The same chosen values in a different sequence
        ''' make the controls unequal.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CStaticMultipleSelectionControl) As Boolean
            With objInfo
                If Not Me.ValueList.Equals(.ValueList) Then
                    Return False
                End If
                If Not Me.ListType.Equals(.ListType) Then
                    Return False
                End If
                If Not Me.SelectionList.Equals(.SelectionList) Then
                    Return False
                End If

            End With
            Return True
        End Function

    End Class
    ''' <summary>
    ''' A typed string list over CollectionBase. The base type rejects Nothing, so every stored item
    ''' is a real string.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CStaticMultipleValueList
        Inherits System.Collections.CollectionBase

        Default Public Property Item(ByVal index As Integer) As String
            Get
                Return CType(List.Item(index), String)
            End Get
            Set(ByVal Value As String)
                List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As String) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' String overrides Object.Equals, so unlike the object collections in this file, this
        ''' lookup matches by value with an ordinal, case-sensitive comparison.
        ''' </summary>
        Public Function IndexOf(ByVal value As String) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As String)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As String)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As String) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Strings are immutable, so adding the same string instances to the new list still gives a
        ''' copy that is independent of this one.
        ''' </summary>
        Public Function Copy() As CStaticMultipleValueList
            Dim [myclass] As New CStaticMultipleValueList
            For i As Integer = 0 To Me.Count - 1
                [myclass].Add(Me.Item(i))
            Next
            Return [myclass]
        End Function

        ''' <summary>
        ''' The counts must match, and then every string must match at the same position,
        ''' case-sensitively. Two empty lists are equal, and a Nothing argument returns False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CStaticMultipleValueList) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If

            If objInfo.Count <> Count Then
                Return False
            End If

            For i As Integer = 0 To Count - 1
                If Not objInfo.Item(i).Equals(Item(i)) Then
                    Return False
                End If
            Next

            Return True
        End Function


    End Class
    ''' <summary>
    ''' A single selected Value plus the list of available selections. Nothing here checks that
    ''' Value appears in SelectionList.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CStaticSelectionControl
        Private myValue As String = ""
        Private myListType As String = ""
        Private mySelectionList As New CSelectionList()

        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal Value As String)
                myValue = Value
            End Set
        End Property
        Public Property ListType() As String
            Get
                Return myListType
            End Get
            Set(ByVal Value As String)
                myListType = Value
            End Set
        End Property
        Public Property SelectionList() As CSelectionList
            Get
                Return mySelectionList
            End Get
            Set(ByVal Value As CSelectionList)
                mySelectionList = Value
            End Set
        End Property

        ''' <summary>
        ''' Value and ListType are strings and are assigned directly. SelectionList is deep-copied
        ''' through CSelectionList.Copy.
        ''' </summary>
        Public Function Copy() As CStaticSelectionControl
            Dim [myclass] As New CStaticSelectionControl
            With [myclass]
                .Value = Me.Value
                .ListType = Me.ListType
                .SelectionList = Me.SelectionList.Copy
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' A Nothing argument raises NullReferenceException, while a Nothing SelectionList on the
        ''' argument only makes the last check return False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CStaticSelectionControl) As Boolean
            With objInfo
                If Not Me.Value.Equals(.Value) Then
                    Return False
                End If

                If Not Me.ListType.Equals(.ListType) Then
                    Return False
                End If

                If Not Me.SelectionList.Equals(.SelectionList) Then
                    Return False
                End If

            End With
            Return True
        End Function


    End Class
    ''' <summary>
    ''' Holds a text value with a list type and a list button label, all three as plain strings.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CStringControl
        Private myValue As String = ""
        Private myListType As String = ""
        Private myListButtonName As String = ""

        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal Value As String)
                myValue = Value
            End Set
        End Property
        Public Property ListType() As String
            Get
                Return myListType
            End Get
            Set(ByVal Value As String)
                myListType = Value
            End Set
        End Property
        Public Property ListButtonName() As String
            Get
                Return myListButtonName
            End Get
            Set(ByVal Value As String)
                myListButtonName = Value
            End Set
        End Property

        Public Function Copy() As CStringControl
            Dim [myclass] As New CStringControl
            With [myclass]
                .Value = Me.Value
                .ListType = Me.ListType
                .ListButtonName = Me.ListButtonName
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' All three strings must match exactly and case-sensitively. The first mismatch returns
        ''' False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CStringControl) As Boolean
            With objInfo
                If Not Me.Value.Equals(.Value) Then
                    Return False
                End If
                If Not Me.ListType.Equals(.ListType) Then
                    Return False
                End If
                If Not Me.ListButtonName.Equals(.ListButtonName) Then
                    Return False
                End If

            End With
            Return True
        End Function
    End Class

    ''' <summary>
    ''' Min and Max are kept as text. Nothing in this class parses them or checks Value against
    ''' them.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CStringInputControl
        Private myValue As String = ""
        Private myDisplayType As String = ""
        Private myKeyBoardType As String = ""
        Private myMin As String = ""
        Private myMax As String = ""

        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal Value As String)
                myValue = Value
            End Set
        End Property
        Public Property DisplayType() As String
            Get
                Return myDisplayType
            End Get
            Set(ByVal Value As String)
                myDisplayType = Value
            End Set
        End Property
        Public Property KeyBoardType() As String
            Get
                Return myKeyBoardType
            End Get
            Set(ByVal Value As String)
                myKeyBoardType = Value
            End Set
        End Property
        Public Property Min() As String
            Get
                Return myMin
            End Get
            Set(ByVal Value As String)
                myMin = Value
            End Set
        End Property
        Public Property Max() As String
            Get
                Return myMax
            End Get
            Set(ByVal Value As String)
                myMax = Value
            End Set
        End Property

        Public Function Copy() As CStringInputControl
            Dim [myclass] As New CStringInputControl
            With [myclass]
                .Value = Me.Value
                .DisplayType = Me.DisplayType
                .KeyBoardType = Me.KeyBoardType
                .Min = Me.Min
                .Max = Me.Max
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' All five fields are compared as strings, so "5" and "05" for Min count as different.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CStringInputControl) As Boolean
            With objInfo
                If Not Me.Value.Equals(.Value) Then
                    Return False
                End If
                If Not Me.DisplayType.Equals(.DisplayType) Then
                    Return False
                End If
                If Not Me.KeyBoardType.Equals(.KeyBoardType) Then
                    Return False
                End If
                If Not Me.Min.Equals(.Min) Then
                    Return False
                End If
                If Not Me.Max.Equals(.Max) Then
                    Return False
                End If

            End With
            Return True
        End Function
    End Class
    ''' <summary>
    ''' Holds a single text value.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CTextControl
        Private myValue As String = ""

        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal Value As String)
                myValue = Value
            End Set
        End Property

        Public Function Copy() As CTextControl
            Dim [myclass] As New CTextControl
            With [myclass]
                .Value = Me.Value
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' Case-sensitive, ordinal comparison. A Nothing argument raises NullReferenceException.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTextControl) As Boolean
            With objInfo
                If Not Me.Value.Equals(.Value) Then
                    Return False
                End If

            End With
            Return True
        End Function


    End Class
    ''' <summary>
    ''' Unlike the text-flag classes below, this one stores its state as a real Boolean, so
    ''' XmlSerializer writes it as an XML boolean.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CToggleControl
        Private myValue As Boolean = False
        Private myTrueButtonName As String = ""
        Private myFalseButtonName As String = ""

        Public Property Value() As Boolean
            Get
                Return myValue
            End Get
            Set(ByVal Value As Boolean)
                myValue = Value
            End Set
        End Property
        Public Property TrueButtonName() As String
            Get
                Return myTrueButtonName
            End Get
            Set(ByVal Value As String)
                myTrueButtonName = Value
            End Set
        End Property
        Public Property FalseButtonName() As String
            Get
                Return myFalseButtonName
            End Get
            Set(ByVal Value As String)
                myFalseButtonName = Value
            End Set
        End Property

        Public Function Copy() As CToggleControl
            Dim [myclass] As New CToggleControl
            With [myclass]
                .Value = Me.Value
                .TrueButtonName = Me.TrueButtonName
                .FalseButtonName = Me.FalseButtonName
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' Value is a Boolean, so its comparison cannot fail on bad text. The two button labels are
        ''' compared case-sensitively.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CToggleControl) As Boolean
            With objInfo
                If Not Me.Value.Equals(.Value) Then
                    Return False
                End If

                If Not Me.TrueButtonName.Equals(.TrueButtonName) Then
                    Return False
                End If

                If Not Me.FalseButtonName.Equals(.FalseButtonName) Then
                    Return False
                End If

            End With
            Return True
        End Function

    End Class
    ''' <summary>
    ''' XmlSerializer writes Limit and LimitOn as text. The XmlIgnore properties IsLimitOn and
    ''' LimitValue convert that text on each access.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="TotalPrint")> _
    Public Class CTotalPrint
        Private myLimit As String = ""
        ''' <summary>
        ''' Text such as "True" or "False", read through CBool in IsLimitOn.
        ''' </summary>
        Private myLimitOn As String = "False"


        Public Property Limit() As String
            Get
                Return myLimit
            End Get
            Set(ByVal Value As String)
                myLimit = Value
            End Set
        End Property
        Public Property LimitOn() As String
            Get
                Return myLimitOn
            End Get
            Set(ByVal Value As String)
                myLimitOn = Value
            End Set
        End Property

        Public Function Copy() As CTotalPrint
            Dim [myclass] As New CTotalPrint
            With [myclass]
                .Limit = Me.Limit
                .LimitOn = Me.LimitOn
            End With
            Return [myclass]
        End Function


        ''' <summary>
        ''' Limit is compared as raw text, but the on flag is compared through IsLimitOn, so "false"
        ''' and "False" count as equal. LimitOn text that CBool cannot read raises
        ''' InvalidCastException.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTotalPrint) As Boolean
            With objInfo
                If Not Me.Limit.Equals(.Limit) Then
                    Return False
                End If

                If Me.IsLimitOn <> .IsLimitOn Then
                    Return False
                End If

            End With
            Return True
        End Function

        ''' <summary>
        ''' Returns to the starting state: no limit text, and the flag off.
        ''' </summary>
        Public Sub SetDefault()
            myLimit = ""
            ' The Boolean False is turned into the text "False" here, the same as the field's
            ' starting value.
            myLimitOn = False
        End Sub

        ''' <summary>
        ''' Reading accepts "True" or "False" in any letter case, or numeric text, where "0" is
        ''' False. Other text, including "", raises InvalidCastException. Writing stores "True" or
        ''' "False".
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsLimitOn() As Boolean
            Get
                Return CBool(myLimitOn)
            End Get
            Set(ByVal Value As Boolean)
                myLimitOn = Value.ToString.Trim
            End Set
        End Property

        ''' <summary>
        ''' Non-numeric or empty Limit text reads as 0. "12" reads as 12, and "12.5" reads as 12
        ''' because CInt rounds to even. Writing 5 stores "5".
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property LimitValue() As Integer

            Get
                If Not IsNumeric(myLimit) Then
                    Return 0
                End If

                Return CInt(myLimit)
            End Get

            Set(ByVal Value As Integer)
                myLimit = Value.ToString.Trim
            End Set

        End Property
    End Class

    ''' <summary>
    ''' XmlSerializer writes this class under the type name BoxNumberLimit. The flag is stored as
    ''' the words "On" and "Off", not as Boolean text.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="BoxNumberLimit")> _
    Public Class CTrackBoxLimit
        ''' <summary>
        ''' Starts switched off with a limit of "0". SetDefault returns to these same values.
        ''' </summary>
        Private myLimitOn As String = "Off"
        Private myLimit As String = "0"

        Public Property LimitOn() As String
            Get
                Return myLimitOn
            End Get
            Set(ByVal Value As String)
                myLimitOn = Value
            End Set
        End Property

        Public Property Limit() As String
            Get
                Return myLimit
            End Get
            Set(ByVal Value As String)
                myLimit = Value
            End Set
        End Property

        Public Function Copy() As CTrackBoxLimit
            Dim [myclass] As New CTrackBoxLimit
            With [myclass]
                .LimitOn = Me.LimitOn
                .Limit = Me.Limit
            End With
            Return [myclass]
        End Function


        ''' <summary>
        ''' LimitOn must match as text. Limit is compared only when this instance's flag is on.
        ''' Example: with both flags "Off", limits "0" and "7" are equal. With both "On", they are
        ''' not. The test reads only this instance's flag, so swapping which object Equals is called
        ''' on can change the result.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTrackBoxLimit) As Boolean
            With objInfo
                If Not Me.LimitOn.Equals(.LimitOn) Then
                    Return False
                End If

                If Me.IsLimitOn Then
                    If Not Me.Limit.Equals(.Limit) Then
                        Return False
                    End If
                End If

            End With
            Return True
        End Function

        Public Sub SetDefault()
            myLimitOn = "Off"
            myLimit = "0"
        End Sub

        ''' <summary>
        ''' Only the exact text "Off" reads as False. "On", "", or any other text reads as True.
        ''' Writing stores "On" or "Off".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsLimitOn() As Boolean

            Get
                If myLimitOn = "Off" Then
                    Return False
                End If

                Return True
            End Get

            Set(ByVal Value As Boolean)

                If Value Then
                    myLimitOn = "On"
                Else
                    myLimitOn = "Off"
                End If

            End Set

        End Property

        ''' <summary>
        ''' Non-numeric or empty text reads as 0, and "3" reads as 3. Numeric text outside the
        ''' Integer range raises OverflowException from CInt. Writing 3 stores "3".
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property LimitValue() As Integer

            Get
                If Not IsNumeric(myLimit) Then
                    Return 0
                End If
                Return CInt(myLimit)
            End Get

            Set(ByVal Value As Integer)
                myLimit = Value.ToString.Trim
            End Set

        End Property

    End Class


    ''' <summary>
    ''' Both flags are stored as Boolean text, "True" or "False", and Limit as free text with no
    ''' numeric view.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CTrackBwSend

        Private mySend As String = "False"
        Private myLimitOn As String = "False"
        Private myLimit As String = ""

        Public Property Send() As String
            Get
                Return mySend
            End Get
            Set(ByVal Value As String)
                mySend = Value
            End Set
        End Property

        Public Property LimitOn() As String
            Get
                Return myLimitOn
            End Get
            Set(ByVal Value As String)
                myLimitOn = Value
            End Set
        End Property

        Public Property Limit() As String
            Get
                Return myLimit
            End Get
            Set(ByVal Value As String)
                myLimit = Value
            End Set
        End Property

        Public Function Copy() As CTrackBwSend
            Dim [myclass] As New CTrackBwSend
            With [myclass]
                .Send = Me.Send
                .LimitOn = Me.LimitOn
                .Limit = Me.Limit
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' All three fields are compared as raw, case-sensitive text, so "true" and "True" for Send
        ''' make two objects unequal, even though IsSend reads both as True.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTrackBwSend) As Boolean
            With objInfo
                If Not Me.Send.Equals(.Send) Then
                    Return False
                End If
                If Not Me.LimitOn.Equals(.LimitOn) Then
                    Return False
                End If
                If Not Me.Limit.Equals(.Limit) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' Boolean.ToString gives "False", so this restores the starting text of both flags and
        ''' clears the limit.
        ''' </summary>
        Public Sub SetDefault()
            mySend = False.ToString.Trim
            myLimitOn = False.ToString.Trim
            myLimit = ""
        End Sub

        ''' <summary>
        ''' CBool accepts "True" or "False" in any letter case, or numeric text. "" or other words
        ''' raise InvalidCastException on read.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsSend() As Boolean

            Get
                Return CBool(mySend)
            End Get
            Set(ByVal Value As Boolean)
                mySend = Value.ToString.Trim
            End Set

        End Property


        ''' <summary>
        ''' Same conversion as IsSend, applied to the LimitOn text.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsLimitOn() As Boolean

            Get
                Return CBool(myLimitOn)
            End Get
            Set(ByVal Value As Boolean)
                myLimitOn = Value.ToString.Trim
            End Set

        End Property

    End Class
    ''' <summary>
    ''' XmlSerializer writes this class under the type name ColorSend, with its only field stored as
    ''' Boolean text.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="ColorSend")> _
    Public Class CTrackColorSend
        Private mySend As String = "False"

        Public Property Send() As String
            Get
                Return mySend
            End Get
            Set(ByVal Value As String)
                mySend = Value
            End Set
        End Property

        Public Function Copy() As CTrackColorSend
            Dim [myclass] As New CTrackColorSend
            With [myclass]
                .Send = Me.Send
            End With
            Return [myclass]
        End Function

        ''' <summary>
        ''' The comparison goes through IsSend, so "true" and "True" are equal. Send text that CBool
        ''' cannot read raises InvalidCastException, and a Nothing argument raises
        ''' NullReferenceException.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTrackColorSend) As Boolean
            With objInfo
                If Not Me.IsSend.Equals(.IsSend) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' Boolean.ToString gives "False", which matches the field's starting value.
        ''' </summary>
        Public Sub SetDefault()
            mySend = False.ToString.Trim
        End Sub

        ''' <summary>
        ''' Reading parses the text through CBool. Writing stores "True" or "False", which is what
        ''' the XML then holds.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsSend() As Boolean

            Get
                Return CBool(mySend)
            End Get

            Set(ByVal Value As Boolean)
                mySend = Value.ToString.Trim
            End Set
        End Property
    End Class
End Namespace
