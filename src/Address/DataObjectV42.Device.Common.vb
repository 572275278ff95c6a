' Holds data objects for address entries, built to round-trip through XmlSerializer. The file
' defines a typed collection of program keys, a list of abbreviation-number strings, a per-entry
' address record, and small settings objects for authorization, color balance, base color and
' binding. Most classes share one pattern: a constructor that sets defaults, plain property
' accessors, a Copy that builds a new instance and assigns it field by field, calling Copy on
' nested objects, and an Equals overload that compares field by field and returns at the first
' difference. Most of these classes also have a SetDefault that restores constructor values in
' place. Several on/off options are stored as strings so they serialize as text, with Boolean
' properties converting them on read and write.
Imports System.Xml.Serialization

Namespace Address
    ''' <summary>
    ''' XmlType puts this collection in its own XML namespace for serialization. CollectionBase
    ''' supplies Count, Clear, RemoveAt and the untyped inner List, and every member below wraps
    ''' that List with a CProgramKey-typed signature.
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Address")> _
    Public Class CProgramKeyCollection
        Inherits Collections.CollectionBase

        ''' <summary>
        ''' Upper bound on the number of entries, published as a constant. Nothing in this class
        ''' reads it.
        ''' </summary>
        Public Const COUNT_MAX As Integer = 2000

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Typed indexer over the inner list. An index outside 0 to Count - 1 raises
        ''' ArgumentOutOfRangeException from CollectionBase, and the getter converts the stored
        ''' Object back to CProgramKey.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CProgramKey
            Get
                Return Me.List(index)
            End Get
            Set(ByVal value As CProgramKey)
                Me.List(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the zero-based position of the new entry, so the first Add on an empty
        ''' collection returns 0. CollectionBase validation rejects Nothing with
        ''' ArgumentNullException, so entries added here are never Nothing.
        ''' </summary>
        Public Function Add(ByVal value As CProgramKey) As Integer
            Return Me.List.Add(value)
        End Function

        ''' <summary>
        ''' Finds the item through the inner list's Equals(Object) lookup, not through KeyNo
        ''' matching as ContainsKey does. Returns -1 when no entry matches.
        ''' </summary>
        Public Function IndexOf(ByVal value As CProgramKey) As Integer
            Return Me.List.IndexOf(value)
        End Function

        ''' <summary>
        ''' Later entries shift up by one. An index equal to Count appends.
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CProgramKey)
            Me.List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Removes only the first matching entry. CollectionBase raises ArgumentException when the
        ''' value is not present.
        ''' </summary>
        Public Sub Remove(ByVal value As CProgramKey)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CProgramKey) As Boolean
            Return Me.List.Contains(value)
        End Function

        'OBJECTコピー関数
        Public Function Copy() As CProgramKeyCollection
            ' Deep copy: each entry is duplicated through its own Copy and added in the same
            ' order, so edits to the clone's keys do not reach this collection. An empty
            ' collection yields an empty clone.
            Dim objClone As New CProgramKeyCollection()
            Dim sub1 As Integer
            For sub1 = 0 To Me.Count - 1
                objClone.Add(Me.Item(sub1).Copy())
            Next
            Return objClone
        End Function

        '同値比較関数
        Public Overloads Function Equals(ByVal objInfo As CProgramKeyCollection) As Boolean
            ' Nothing and a differing count are rejected before any entry is visited. After that,
            ' entries are compared pairwise by position, so the same keys in another order count
            ' as unequal.
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            Dim sub1 As Integer
            For sub1 = 0 To Me.Count - 1
                ' Calls the argument's entry Equals with this collection's entry at the same index
                ' and stops at the first mismatch.
                If objInfo.Item(sub1).Equals(Me.Item(sub1)) = False Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' Counts only entries whose EditFlag equals Registered and skips every other flag value.
        ''' For example, five entries with three registered return 3.
        ''' </summary>
        Public Function GetEntryCount() As Integer
            Dim i As Integer = 0
            Dim ix As Integer
            For ix = 0 To Count - 1
                If Me.Item(ix).EditFlag = Device.Common.CEnumDefine.EEditFlag.Registered Then
                    i += 1
                End If
            Next
            Return i
        End Function

        ''' <summary>
        ''' Returns True as soon as any entry reports an error, without checking the rest. An empty
        ''' collection returns False.
        ''' </summary>
        Public Function IsError() As Boolean
            Dim sub1 As Integer
            For sub1 = 0 To Me.Count - 1
                If Me.Item(sub1).IsError() Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' Same short-circuit scan as IsError, but for edits. An empty collection returns False.
        ''' </summary>
        Public Function IsEdited() As Boolean
            Dim sub1 As Integer
            For sub1 = 0 To Me.Count - 1
                If Me.Item(sub1).IsEdited() Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' Linear search returning the first entry whose KeyNo equals key under ordinal,
        ''' case-sensitive String.Equals. key must not be Nothing because Equals is called on it. A
        ''' key that is not found returns Nothing rather than throwing.
        ''' </summary>
        Public ReadOnly Property ItemByKeyNo(ByVal key As String) As CProgramKey
            Get
                Dim sub1 As Integer
                For sub1 = 0 To Me.Count - 1
                    If key.Equals(Me.Item(sub1).KeyNo) Then
                        Return Me.Item(sub1)
                    End If
                Next
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' Matches on KeyNo alone, so a different object carrying the same KeyNo counts as present.
        ''' A Nothing target, or a Nothing or empty KeyNo, returns False without scanning.
        ''' </summary>
        Public Function ContainsKey(ByVal target As CProgramKey) As Boolean
            If target Is Nothing Then
                Return False
            End If
            If target.KeyNo Is Nothing OrElse target.KeyNo.Equals("") Then
                Return False
            End If
            Dim sub1 As Integer
            For sub1 = 0 To Me.Count - 1
                If target.KeyNo.Equals(Me.Item(sub1).KeyNo) Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' Counts entries whose SendConfiguration.AddressInfo.CertificationData is a non-empty
        ''' string; Nothing and empty both count as absent. Each entry needs SendConfiguration and
        ''' its AddressInfo set, because the chain is read without checks.
        ''' </summary>
        Public Function GetSmimeDataCount() As Integer
            Dim i As Integer = 0
            Dim adr As CProgramKey
            For Each adr In Me.List
                If adr.SendConfiguration.AddressInfo.CertificationData IsNot Nothing AndAlso _
                    adr.SendConfiguration.AddressInfo.CertificationData.Length > 0 Then
                    i += 1
                End If
            Next
            Return i
        End Function

    End Class
End Namespace

Namespace Address.Parameter
    ''' <summary>
    ''' Ordered list of strings under the Parameter XML namespace, wrapping CollectionBase with
    ''' String-typed members. Unlike CProgramKeyCollection, it has no key lookup and no state
    ''' queries.
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CAbbrNoList
        Inherits Collections.CollectionBase

        Public Sub New()
        End Sub

        Default Public Property Item(ByVal index As Integer) As String
            Get
                ' The stored Object is cast back to String. An out-of-range index raises
                ' ArgumentOutOfRangeException.
                Return CType(Me.List(index), String)
            End Get
            Set(ByVal value As String)
                Me.List(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the new zero-based position. CollectionBase validation rejects Nothing.
        ''' </summary>
        Public Function Add(ByVal value As String) As Integer
            Return Me.List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As String) As Integer
            Return Me.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As String)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As String)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As String) As Boolean
            Return Me.List.Contains(value)
        End Function

        'OBJECTコピー関数
        Public Function Copy() As CAbbrNoList
            ' Copies each string reference in order. Strings are immutable, so later edits to
            ' either list's slots do not affect the other.
            Dim objClone As New CAbbrNoList()
            Dim sub1 As Integer
            For sub1 = 0 To Me.Count - 1
                objClone.Add(Me.Item(sub1))
            Next
            Return objClone
        End Function

        '同値比較関数
        Public Overloads Function Equals(ByVal objInfo As CAbbrNoList) As Boolean
            ' Order-sensitive, ordinal, case-sensitive comparison, so "12" and "012" differ, as do
            ' the same strings in another order. A count mismatch returns False before any element
            ' is read.
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            Dim sub1 As Integer
            For sub1 = 0 To Me.Count - 1
                If objInfo.Item(sub1).Equals(Me.Item(sub1)) = False Then
                    Return False
                End If
            Next
            Return True
        End Function
    End Class

    ''' <summary>
    ''' Destination record for one address entry. SendMode picks which per-method sub-object is
    ''' meaningful, but all of them are created up front and carried together. XmlType names the
    ''' type AddressInfo for serialization.
    ''' </summary>
    <XmlType(TypeName:="AddressInfo")> _
    Public Class CAddressInfo

        'メンバー変数

        '--------------------------------
        'アドレス／メール用メンバー変数
        '--------------------------------
        Private mySendMode As String
        ''' <summary>
        ''' One sub-object per send method. They must stay non-Nothing, because Copy, Equals and
        ''' SetDefault call into each of them without checks.
        ''' </summary>
        Private myEmailMode As CEmailMode
        Private myFtpServerMode As CFtpServerMode
        Private mySmbMode As CSmbMode
        Private myBoxMode As CBoxMode
        Private myFaxMode As CFaxMode
        Private myIfaxMode As CIfaxMode
        Private mySipFaxMode As CSipFaxMode
        Private myIPAddressFaxMode As CIPAddressFaxMode
        ''' <summary>
        ''' Abbreviation numbers are kept as digit text, defaulting to "0". Equals compares them
        ''' only through their padded Disp forms.
        ''' </summary>
        Private myAbbrNo As String
        Private myGroupAbbrNo As String
        ''' <summary>
        ''' Holds SmimeData_Exist or SmimeData_NoExist; IsSmimeExist reads it.
        ''' </summary>
        Private mySmimeData As String
        Private mySMimeSetting As CSMimeSetting
        ''' <summary>
        ''' ImageType chooses between an icon, identified by myIconID, and a photo, held in
        ''' myPhotoData with its size text in myPhotoSize.
        ''' </summary>
        Private myImageType As String
        Private myIconID As String
        Private myPhotoData As String
        Private myPhotoSize As String
        Private myPhotoEditFlag As Device.Common.CEnumDefine.EEditFlag
        Private myWebDavMode As CWebDavMode
        ''' <summary>
        ''' Certificate text. GetKeyString includes it for email entries, and
        ''' CProgramKeyCollection.GetSmimeDataCount counts entries where it is non-empty.
        ''' </summary>
        Private myCertificationData As String

        ''' <summary>
        ''' Two sets of search-key strings, one suffixed _Japan and one _Other. Both use "Other" for
        ''' their catch-all key, so the value alone does not tell which set it came from. None of
        ''' these is read in this file.
        ''' </summary>
        Public Const SearchKey_Aa_Japan As String = "Aa"
        Public Const SearchKey_Ka_Japan As String = "Ka"
        Public Const SearchKey_Sa_Japan As String = "Sa"
        Public Const SearchKey_Ta_Japan As String = "Ta"
        Public Const SearchKey_Na_Japan As String = "Na"
        Public Const SearchKey_Ha_Japan As String = "Ha"
        Public Const SearchKey_Ma_Japan As String = "Ma"
        Public Const SearchKey_Ya_Japan As String = "Ya"
        Public Const SearchKey_RaWa_Japan As String = "RaWa"
        Public Const SearchKey_Ascii_Japan As String = "Ascii"
        Public Const SearchKey_Other_Japan As String = "Other"

        Public Const SearchKey_Abc_Other As String = "Abc"
        Public Const SearchKey_Def_Other As String = "Def"
        Public Const SearchKey_Ghi_Other As String = "Ghi"
        Public Const SearchKey_Jkl_Other As String = "Jkl"
        Public Const SearchKey_Mno_Other As String = "Mno"
        Public Const SearchKey_Pqrs_Other As String = "Pqrs"
        Public Const SearchKey_Tuv_Other As String = "Tuv"
        Public Const SearchKey_Wxyz_Other As String = "Wxyz"
        Public Const SearchKey_Other_Other As String = "Other"

        ''' <summary>
        ''' Values SendMode may hold; GetKeyString switches on them. SendMode_None and
        ''' SendMode_NoRegistered are distinct values, and the constructor and SetDefault both
        ''' choose None.
        ''' </summary>
        Public Const SendMode_Email As String = "Email"
        Public Const SendMode_Ftp As String = "Ftp"
        Public Const SendMode_Smb As String = "Smb"
        Public Const SendMode_Fax As String = "Fax"
        Public Const SendMode_Box As String = "Box"
        Public Const SendMode_Ifax As String = "Ifax"
        Public Const SendMode_Abbr As String = "Abbr"
        Public Const SendMode_GroupAbbr As String = "GroupAbbr"
        Public Const SendMode_UniversalSend As String = "UniversalSend"
        Public Const SendMode_None As String = "None"
        Public Const SendMode_NoRegistered As String = ""
        Public Const SendMode_BoxBody As String = "BoxBody"
        Public Const SendMode_BoxFiery As String = "BoxFiery"
        Public Const SendMode_SipFax As String = "SipFax"
        Public Const SendMode_IPAddressFax As String = "IPAddressFax"
        Public Const SendMode_WebDav As String = "WebDav"

        ''' <summary>
        ''' Only SmimeData_Exist makes IsSmimeExist return True.
        ''' </summary>
        Public Const SmimeData_Exist As String = "Exist"
        Public Const SmimeData_NoExist As String = "NoExist"

        ''' <summary>
        ''' Only ImageType_Photo makes IsPhotoExist return True. The constructor starts with
        ''' ImageType_Icon.
        ''' </summary>
        Public Const ImageType_Notset As String = "Notset"
        Public Const ImageType_Icon As String = "Icon"
        Public Const ImageType_Photo As String = "Photo"
        Public Const ImageType_Unidentified As String = "Unidentified"

        '--------------------------------
        'アドレス／メール用コンストラクタ
        '--------------------------------
        Public Sub New()
            ' Every nested object is created here, so a new instance never returns Nothing from
            ' its mode or S/MIME properties. SendMode starts at None, the abbreviation numbers at
            ' "0", and the image as icon "1" with empty photo data of size "0".
            mySendMode = SendMode_None

            myEmailMode = New CEmailMode()
            myFtpServerMode = New CFtpServerMode()
            mySmbMode = New CSmbMode()
            myBoxMode = New CBoxMode()
            myFaxMode = New CFaxMode()
            myIfaxMode = New CIfaxMode()

            mySipFaxMode = New CSipFaxMode()
            myIPAddressFaxMode = New CIPAddressFaxMode()
            myAbbrNo = "0"
            myGroupAbbrNo = "0"
            mySmimeData = SmimeData_NoExist 'リカバリあり項目の初期値のセット
            mySMimeSetting = New CSMimeSetting()
            myImageType = ImageType_Icon ' リカバリあり項目の初期値のセット
            myIconID = "1"
            myPhotoData = ""
            myPhotoSize = "0"

            ' No photo has been registered until this flag is changed.
            myPhotoEditFlag = Device.Common.CEnumDefine.EEditFlag.NotRegistered
            myWebDavMode = New CWebDavMode()
            myCertificationData = "" 'リカバリあり項目の初期値のセット
        End Sub


        'プロパティ
        Public Property SendMode() As String
            Get
                Return mySendMode
            End Get
            Set(ByVal Value As String)
                mySendMode = Value
            End Set
        End Property

        Public Property EmailMode() As CEmailMode
            Get
                Return myEmailMode
            End Get
            Set(ByVal Value As CEmailMode)
                myEmailMode = Value
            End Set
        End Property

        Public Property FtpServerMode() As CFtpServerMode
            Get
                Return myFtpServerMode
            End Get
            Set(ByVal Value As CFtpServerMode)
                myFtpServerMode = Value
            End Set
        End Property

        Public Property SmbMode() As CSmbMode
            Get
                Return mySmbMode
            End Get
            Set(ByVal Value As CSmbMode)
                mySmbMode = Value
            End Set
        End Property

        Public Property BoxMode() As CBoxMode
            Get
                Return myBoxMode
            End Get
            Set(ByVal Value As CBoxMode)
                myBoxMode = Value
            End Set
        End Property

        Public Property FaxMode() As CFaxMode
            Get
                Return myFaxMode
            End Get
            Set(ByVal Value As CFaxMode)
                myFaxMode = Value
            End Set
        End Property

        Public Property IfaxMode() As CIfaxMode
            Get
                Return myIfaxMode
            End Get
            Set(ByVal Value As CIfaxMode)
                myIfaxMode = Value
            End Set
        End Property

        Public Property SipFaxMode() As CSipFaxMode
            Get
                Return mySipFaxMode
            End Get
            Set(ByVal Value As CSipFaxMode)
                mySipFaxMode = Value
            End Set
        End Property

        Public Property IPAddressFaxMode() As CIPAddressFaxMode
            Get
                Return myIPAddressFaxMode
            End Get
            Set(ByVal Value As CIPAddressFaxMode)
                myIPAddressFaxMode = Value
            End Set
        End Property

        ''' <summary>
        ''' Raw stored text. DispAbbrNo gives the zero-padded form that Equals compares.
        ''' </summary>
        Public Property AbbrNo() As String
            Get
                Return myAbbrNo
            End Get
            Set(ByVal Value As String)
                myAbbrNo = Value
            End Set
        End Property

        Public Property GroupAbbrNo() As String
            Get
                Return myGroupAbbrNo
            End Get
            Set(ByVal Value As String)
                myGroupAbbrNo = Value
            End Set
        End Property


        Public Property SmimeData() As String
            Get
                Return mySmimeData
            End Get
            Set(ByVal Value As String)
                mySmimeData = Value
            End Set
        End Property

        Public Property CertificationData() As String
            Get
                Return myCertificationData
            End Get
            Set(ByVal Value As String)
                myCertificationData = Value
            End Set
        End Property

        Public Property SmimeSetting() As CSMimeSetting
            Get
                Return mySMimeSetting
            End Get
            Set(ByVal Value As CSMimeSetting)
                mySMimeSetting = Value
            End Set
        End Property

        Public Property ImageType() As String
            Get
                Return myImageType
            End Get
            Set(ByVal Value As String)
                myImageType = Value
            End Set
        End Property

        Public Property IconID() As String
            Get
                Return myIconID
            End Get
            Set(ByVal Value As String)
                myIconID = Value
            End Set
        End Property

        Public Property PhotoData() As String
            Get
                Return myPhotoData
            End Get
            Set(ByVal Value As String)
                myPhotoData = Value
            End Set
        End Property

        Public Property PhotoSize() As String
            Get
                Return myPhotoSize
            End Get
            Set(ByVal Value As String)
                myPhotoSize = Value
            End Set
        End Property

        Public Property PhotoEditFlag() As Device.Common.CEnumDefine.EEditFlag
            Get
                Return myPhotoEditFlag
            End Get
            Set(ByVal Value As Device.Common.CEnumDefine.EEditFlag)
                myPhotoEditFlag = Value
            End Set
        End Property

        Public Property WebDavMode() As CWebDavMode
            Get
                Return myWebDavMode
            End Get
            Set(ByVal Value As CWebDavMode)
                myWebDavMode = Value
            End Set
        End Property

        'OBJECTコピー関数
        Public Function Copy() As CAddressInfo
            ' Builds a fresh instance, then overwrites each property. Nested mode objects and
            ' SmimeSetting are duplicated through their own Copy, while string fields and
            ' PhotoEditFlag are assigned directly.
            Dim objClone As New CAddressInfo()
            With objClone
                .SendMode = Me.SendMode
                .EmailMode = Me.EmailMode.Copy()
                .FtpServerMode = Me.FtpServerMode.Copy()
                .SmbMode = Me.SmbMode.Copy()
                .BoxMode = Me.BoxMode.Copy()
                .FaxMode = Me.FaxMode.Copy()
                .IfaxMode = Me.IfaxMode.Copy()
                .SipFaxMode = Me.SipFaxMode.Copy()
                .IPAddressFaxMode = Me.IPAddressFaxMode.Copy()
                .AbbrNo = Me.AbbrNo
                .GroupAbbrNo = Me.GroupAbbrNo
                .SmimeData = Me.SmimeData
                .CertificationData = Me.CertificationData
                .SmimeSetting = Me.SmimeSetting.Copy()
                .ImageType = Me.ImageType
                .IconID = Me.IconID
                .PhotoData = Me.PhotoData
                .PhotoSize = Me.PhotoSize
                .PhotoEditFlag = Me.PhotoEditFlag
                .WebDavMode = Me.WebDavMode.Copy()
            End With

            Return objClone
        End Function

        Public Overloads Function Equals(ByVal objInfo As CAddressInfo) As Boolean
            Dim objSource As CAddressInfo
            objSource = objInfo
            ' Compares fields in a fixed order and returns False at the first difference. objInfo
            ' must not be Nothing, and each string field on this side must be set, because Equals
            ' is called on them directly.
            If Not Me.SendMode.Equals(objSource.SendMode) Then
                Return False
            End If
            If Not Me.EmailMode.Equals(objSource.EmailMode) Then
                Return False
            End If
            If Not Me.FtpServerMode.Equals(objSource.FtpServerMode) Then
                Return False
            End If
            If Not Me.SmbMode.Equals(objSource.SmbMode) Then
                Return False
            End If
            If Not Me.BoxMode.Equals(objSource.BoxMode) Then
                Return False
            End If
            If Not Me.FaxMode.Equals(objSource.FaxMode) Then
                Return False
            End If
            If Not Me.IfaxMode.Equals(objSource.IfaxMode) Then
                Return False
            End If
            ' Comparing the padded forms means values that differ only in leading zeros, and fit
            ' within the padding length, compare equal. Any two non-numeric values both become
            ' empty and also match.
            If Not Me.DispAbbrNo.Equals(objSource.DispAbbrNo) Then
                Return False
            End If
            If Not Me.DispGroupAbbrNo.Equals(objSource.DispGroupAbbrNo) Then
                Return False
            End If
            If Not Me.SipFaxMode.Equals(objSource.SipFaxMode) Then
                Return False
            End If
            If Not Me.IPAddressFaxMode.Equals(objSource.IPAddressFaxMode) Then
                Return False
            End If

            If Not Me.SmimeData.Equals(objSource.SmimeData) Then
                Return False
            End If

            If Not Me.SmimeSetting.Equals(objSource.SmimeSetting) Then
                Return False
            End If

            If Not Me.ImageType.Equals(objSource.ImageType) Then
                Return False
            End If
            If Not Me.IconID.Equals(objSource.IconID) Then
                Return False
            End If
            If Not Me.PhotoData.Equals(objSource.PhotoData) Then
                Return False
            End If
            If Not Me.PhotoSize.Equals(objSource.PhotoSize) Then
                Return False
            End If
            If Not Me.PhotoEditFlag.Equals(objSource.PhotoEditFlag) Then
                Return False
            End If
            If Not Me.WebDavMode.Equals(objSource.WebDavMode) Then
                Return False
            End If
            objSource = Nothing
            Return True
        End Function

        ''' <summary>
        ''' Keeps the same nested instances and resets each one through its own SetDefault.
        ''' SmimeData, SmimeSetting, PhotoData, PhotoSize and CertificationData are left as they
        ''' were.
        ''' </summary>
        Public Sub SetDefault()
            mySendMode = SendMode_None
            myEmailMode.SetDefault()
            myFtpServerMode.SetDefault()
            mySmbMode.SetDefault()
            myBoxMode.SetDefault()
            myFaxMode.SetDefault()
            myIfaxMode.SetDefault()
            myAbbrNo = "0"
            myGroupAbbrNo = "0"
            mySipFaxMode.SetDefault()
            myIPAddressFaxMode.SetDefault()

            myImageType = ImageType_Icon ' リカバリあり項目の初期値のセット
            myIconID = "1"
            myPhotoEditFlag = Device.Common.CEnumDefine.EEditFlag.NotRegistered
            myWebDavMode.SetDefault()
        End Sub

        ''' <summary>
        ''' Numeric text is left-padded with zeros to CAbbr.LENGTH_NUMBER; for a length of 3, "7"
        ''' becomes "007". Text already that long is returned unchanged, and anything IsNumeric
        ''' rejects yields an empty string. XmlIgnore keeps this derived value out of the serialized
        ''' form.
        ''' </summary>
        <XmlIgnore()> _
        Public ReadOnly Property DispAbbrNo() As String
            Get
                If IsNumeric(myAbbrNo) Then
                    Return myAbbrNo.PadLeft(CAbbr.LENGTH_NUMBER, "0"c)
                End If
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' Same padding rule as DispAbbrNo, using CGroupAbbr.LENGTH_NUMBER for the group number.
        ''' </summary>
        <XmlIgnore()> _
        Public ReadOnly Property DispGroupAbbrNo() As String
            Get
                If IsNumeric(myGroupAbbrNo) Then
                    Return myGroupAbbrNo.PadLeft(CGroupAbbr.LENGTH_NUMBER, "0"c)
                End If
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' Only the exact, case-sensitive text SmimeData_Exist gives True. Nothing, empty,
        ''' SmimeData_NoExist and any other text give False.
        ''' </summary>
        Public Function IsSmimeExist() As Boolean
            If mySmimeData Is Nothing OrElse mySmimeData.Length = 0 Then
                Return False
            ElseIf SmimeData_Exist.Equals(mySmimeData) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Case-sensitive match on ImageType_Photo. Icon, Notset, Unidentified and Nothing all
        ''' return False.
        ''' </summary>
        Public Function IsPhotoExist() As Boolean
            If myImageType Is Nothing Then
                Return False
            ElseIf ImageType_Photo.Equals(myImageType) Then
                Return True
            Else
                Return False
            End If
        End Function


        ''' <summary>
        ''' Builds a text key: SendMode, a CRLF, then the key text of the sub-object that SendMode
        ''' selects. For example, "Fax" yields "Fax", a CRLF, then FaxMode.GetKeyString. Email adds
        ''' a second CRLF and CertificationData, so two email entries that differ only in
        ''' certificate get different keys.
        ''' </summary>
        Public Function GetKeyString() As String
            Dim sb As New Text.StringBuilder()

            sb.Append(SendMode)
            sb.Append(vbCrLf)

            Select Case SendMode
                Case SendMode_Email
                    sb.Append(EmailMode.GetKeyString)
                    sb.Append(vbCrLf)
                    sb.Append(CertificationData)
                Case SendMode_Smb
                    sb.Append(SmbMode.GetKeyString)
                Case SendMode_Box
                    sb.Append(BoxMode.GetKeyString)
                Case SendMode_Ifax
                    sb.Append(IfaxMode.GetKeyString)
                Case SendMode_Fax
                    sb.Append(FaxMode.GetKeyString)
                ' Empty Case branches do not fall through in Visual Basic. UniversalSend, None and
                ' NoRegistered add nothing after the first line. Modes without a Case here, such
                ' as Abbr, GroupAbbr, BoxBody and BoxFiery, end the same way.
                Case SendMode_UniversalSend
                Case SendMode_Ftp
                    sb.Append(FtpServerMode.GetKeyString)
                Case SendMode_None
                Case SendMode_NoRegistered
                Case SendMode_SipFax
                    sb.Append(SipFaxMode.GetKeyString)
                Case SendMode_IPAddressFax
                    sb.Append(IPAddressFaxMode.GetKeyString)
                Case SendMode_WebDav
                    sb.Append(WebDavMode.GetKeyString)

            End Select
            Return sb.ToString
        End Function
    End Class

    ''' <summary>
    ''' Holds only the two address-kind strings, Public and User. It has no instance state.
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CAddressKind
        Public Const ADDRESSKIND_PUBLIC As String = "Public"
        Public Const ADDRESSKIND_USER As String = "User"
    End Class

    ''' <summary>
    ''' Authorization options for an entry. The two on/off options are kept as strings so they
    ''' serialize as text, and IsEnableAuthority and IsEnableExtractImage convert them.
    ''' </summary>
    <XmlType(TypeName:="AuthorizeSetting")> _
    Public Class CAuthorizeSetting
        '--------------------------------
        'メンバー変数
        '--------------------------------
        Private myEnableAuthority As String
        ''' <summary>
        ''' myEnableAuthority and myExtractImage hold Boolean text. Assigning False stores "False"
        ''' through Visual Basic's implicit Boolean-to-String conversion.
        ''' </summary>
        Private myChangeAuthorizePassword As String
        Private myPermitPrintLevel As String
        Private myPermitChangeLevel As String
        Private myExtractImage As String

        '--------------------------------
        'コンストラクタ
        '--------------------------------
        Public Sub New()
            ' Defaults are authority off, an empty password, PermitPrintLevel_Deneid,
            ' PermitChangeLevel_Type1 and image extraction off. SetDefault repeats the same
            ' values.
            myEnableAuthority = False
            myChangeAuthorizePassword = ""
            myPermitPrintLevel = PermitPrintLevel_Deneid
            myPermitChangeLevel = PermitChangeLevel_Type1
            myExtractImage = False
        End Sub

        '--------------------------------
        '定数
        '--------------------------------
        Public Const PermitPrintLevel_Deneid As String = "deneid"
        ''' <summary>
        ''' Values stored as-is in PermitPrintLevel. The constructor picks PermitPrintLevel_Deneid.
        ''' </summary>
        Public Const PermitPrintLevel_LowResolution As String = "LowResolution"
        Public Const PermitPrintLevel_Admit As String = "admit"
        Public Const PermitPrintLevel_Unidentified As String = "Unidentified"

        ''' <summary>
        ''' Values stored as-is in PermitChangeLevel: six typed levels plus Unidentified. The
        ''' default is Type1.
        ''' </summary>
        Public Const PermitChangeLevel_Type1 As String = "Type1"
        Public Const PermitChangeLevel_Type2 As String = "Type2"
        Public Const PermitChangeLevel_Type3 As String = "Type3"
        Public Const PermitChangeLevel_Type4 As String = "Type4"
        Public Const PermitChangeLevel_Type5 As String = "Type5"
        Public Const PermitChangeLevel_Type6 As String = "Type6"
        Public Const PermitChangeLevel_Unidentified As String = "Unidentified"
        '--------------------------------


        'プロパティ
        Public Property EnableAuthority() As String
            Get
                Return myEnableAuthority
            End Get
            Set(ByVal Value As String)
                myEnableAuthority = Value
            End Set
        End Property

        Public Property ChangeAuthorizePassword() As String
            Get
                Return myChangeAuthorizePassword
            End Get
            Set(ByVal Value As String)
                myChangeAuthorizePassword = Value
            End Set
        End Property

        Public Property PermitPrintLevel() As String
            Get
                Return myPermitPrintLevel
            End Get
            Set(ByVal Value As String)
                myPermitPrintLevel = Value
            End Set
        End Property

        Public Property PermitChangeLevel() As String
            Get
                Return myPermitChangeLevel
            End Get
            Set(ByVal Value As String)
                myPermitChangeLevel = Value
            End Set
        End Property

        Public Property ExtractImage() As String
            Get
                Return myExtractImage
            End Get
            Set(ByVal Value As String)
                myExtractImage = Value
            End Set
        End Property

        'OBJECTコピー関数
        Public Function Copy() As CAuthorizeSetting
            ' Every field is a string, so assigning each property gives the clone its own values.
            Dim objClone As New CAuthorizeSetting()
            With objClone
                .EnableAuthority = Me.EnableAuthority
                .ChangeAuthorizePassword = Me.ChangeAuthorizePassword
                .PermitPrintLevel = Me.PermitPrintLevel
                .PermitChangeLevel = Me.PermitChangeLevel
                .ExtractImage = Me.ExtractImage
            End With
            Return objClone
        End Function

        '同値比較関数
        Public Overloads Function Equals(ByVal objInfo As CAuthorizeSetting) As Boolean
            Dim objSource As CAuthorizeSetting
            objSource = objInfo
            ' Compares the raw strings, so "false" and "False" count as different here, even
            ' though IsEnableAuthority reads both as False. objInfo and this side's strings must
            ' be non-Nothing.
            If Not Me.EnableAuthority.Equals(objSource.EnableAuthority) Then
                Return False
            End If
            If Not Me.ChangeAuthorizePassword.Equals(objSource.ChangeAuthorizePassword) Then
                Return False
            End If
            If Not Me.PermitPrintLevel.Equals(objSource.PermitPrintLevel) Then
                Return False
            End If
            If Not Me.PermitChangeLevel.Equals(objSource.PermitChangeLevel) Then
                Return False
            End If
            If Not Me.ExtractImage.Equals(objSource.ExtractImage) Then
                Return False
            End If
            objSource = Nothing
            Return True
        End Function

        ''' <summary>
        ''' Converts the stored text with CType: "True" or "False" in any letter case, or numeric
        ''' text such as "1", converts. Other text, including an empty string, raises
        ''' InvalidCastException. Setting True stores "True".
        ''' </summary>
        Public Property IsEnableAuthority() As Boolean
            Get
                Return CType(myEnableAuthority, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myEnableAuthority = Value
            End Set
        End Property


        ''' <summary>
        ''' Same string-to-Boolean conversion rules as IsEnableAuthority, applied to myExtractImage.
        ''' </summary>
        Public Property IsEnableExtractImage() As Boolean
            Get
                Return CType(myExtractImage, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myExtractImage = Value
            End Set
        End Property

        Public Sub SetDefault()
            myEnableAuthority = False
            myChangeAuthorizePassword = ""
            myPermitPrintLevel = PermitPrintLevel_Deneid
            myPermitChangeLevel = PermitChangeLevel_Type1
            myExtractImage = False
        End Sub

    End Class

    ''' <summary>
    ''' Four color values kept as strings, each defaulting to "0". There is no Boolean view, so
    ''' Equals compares the text exactly.
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
       Public Class CBalance
        Private myYellow As String
        Private myMagenta As String
        Private myCyan As String
        Private myBlack As String

        Public Property Yellow() As String
            Get
                Return myYellow
            End Get
            Set(ByVal Value As String)
                myYellow = Value
            End Set
        End Property

        Public Property Magenta() As String
            Get
                Return myMagenta
            End Get
            Set(ByVal Value As String)
                myMagenta = Value
            End Set
        End Property

        Public Property Cyan() As String
            Get
                Return myCyan
            End Get
            Set(ByVal Value As String)
                myCyan = Value
            End Set
        End Property

        Public Property Black() As String
            Get
                Return myBlack
            End Get
            Set(ByVal Value As String)
                myBlack = Value
            End Set
        End Property

        Public Sub New()
            myYellow = "0"
            myMagenta = "0"
            myCyan = "0"
            myBlack = "0"
        End Sub

        'OBJECTコピー関数
        Public Function Copy() As CBalance
            Dim objClone As New CBalance()
            With objClone
                .Yellow = Me.Yellow
                .Magenta = Me.Magenta
                .Cyan = Me.Cyan
                .Black = Me.Black
            End With
            Return objClone
        End Function

        '同値比較関数
        Public Overloads Function Equals(ByVal objInfo As CBalance) As Boolean
            Dim objSource As CBalance
            objSource = objInfo
            ' objInfo must not be Nothing. Each channel is compared as ordinal text, so "0" and
            ' "00" differ.
            If Not Me.Yellow.Equals(objSource.Yellow) Then
                Return False
            End If
            If Not Me.Magenta.Equals(objSource.Magenta) Then
                Return False
            End If
            If Not Me.Cyan.Equals(objSource.Cyan) Then
                Return False
            End If
            If Not Me.Black.Equals(objSource.Black) Then
                Return False
            End If
            objSource = Nothing
            Return True
        End Function

        Public Sub SetDefault()
            myYellow = "0"
            myMagenta = "0"
            myCyan = "0"
            myBlack = "0"
        End Sub
    End Class

    ''' <summary>
    ''' An on/off flag stored as text plus a color name. A new instance holds "False" and "Red".
    ''' </summary>
    <XmlType(TypeName:="BaseColor")> _
    Public Class CBaseColor
        Private myEnable As String
        Private myColor As String

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property
        Public Property Color() As String
            Get
                Return myColor
            End Get
            Set(ByVal Value As String)
                myColor = Value
            End Set
        End Property

        Public Sub New()
            myEnable = False
            myColor = "Red"
        End Sub

        'OBJECTコピー関数
        Public Function Copy() As CBaseColor
            Dim objClone As New CBaseColor()
            With objClone
                .Enable = Me.Enable
                .Color = Me.Color
            End With
            Return objClone
        End Function

        '同値比較関数
        Public Overloads Function Equals(ByVal objInfo As CBaseColor) As Boolean
            Dim objSource As CBaseColor
            objSource = objInfo
            ' Raw text comparison, so differences in letter case of Enable make instances unequal.
            If Not Me.Enable.Equals(objSource.Enable) Then
                Return False
            End If
            If Not Me.Color.Equals(objSource.Color) Then
                Return False
            End If
            objSource = Nothing
            Return True
        End Function

        Public Sub SetDefault()
            myEnable = False
            myColor = "Red"
        End Sub
    End Class

    ''' <summary>
    ''' Binding options. Auto and enable flags are kept as Boolean text, with a direction of
    ''' Bind_Top or Bind_Left and a value string.
    ''' </summary>
    <XmlType(TypeName:="Bind")> _
    Public Class CBind

        'メンバー変数
        Private myAutoInfo As String
        Private myEnable As String
        Private myDirection As String
        Private myValue As String

        '定数
        Public Const Bind_Top As String = "Top"
        Public Const Bind_Left As String = "Left"

        '-------------------
        'コンストラクタ
        '-------------------
        Public Sub New()
            ' Defaults are auto on, stored as "True", enable off, stored as "False", direction Top
            ' and value "0". SetDefault repeats them.
            myAutoInfo = True
            myEnable = False
            myDirection = Bind_Top
            myValue = "0"
        End Sub

        'OBJECTコピー関数
        Public Function Copy() As CBind
            Dim objClone As New CBind()
            With objClone
                .AutoInfo = Me.AutoInfo
                .Enable = Me.Enable
                .Direction = Me.Direction
                .Value = Me.Value
            End With
            Return objClone
        End Function

        '同値比較関数
        Public Overloads Function Equals(ByVal objInfo As CBind) As Boolean
            Dim objSource As CBind
            objSource = objInfo
            ' AutoInfo and Enable are compared through their Boolean views, so "true" and "True"
            ' match. Text that does not convert raises InvalidCastException. Direction and Value
            ' are compared as raw text.
            If Not Me.IsAutoInfo.Equals(objSource.IsAutoInfo) Then
                Return False
            End If
            If Not Me.IsEnable.Equals(objSource.IsEnable) Then
                Return False
            End If
            If Not Me.Direction.Equals(objSource.Direction) Then
                Return False
            End If
            If Not Me.Value.Equals(objSource.Value) Then
                Return False
            End If
            objSource = Nothing
            Return True
        End Function

        Public Sub SetDefault()
            myAutoInfo = True
            myEnable = False
            myDirection = Bind_Top
            myValue = "0"
        End Sub

        ''' <summary>
        ''' XmlElement serializes this property under the element name Auto instead of AutoInfo.
        ''' </summary>
        <XmlElement("Auto")> _
        Public Property AutoInfo() As String
            Get
                Return myAutoInfo
            End Get
            Set(ByVal Value As String)
                myAutoInfo = Value
            End Set
        End Property
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property
        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal Value As String)
                myDirection = Value
            End Set
        End Property
        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal Value As String)
                myValue = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the Boolean views out of the XML, so only the string forms are written.
        ''' Reading raises InvalidCastException when the stored text does not convert to Boolean.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsAutoInfo() As Boolean
            Get
                Return CType(myAutoInfo, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myAutoInfo = Value
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myEnable = Value
            End Set
        End Property
    End Class
End Namespace
