' Three settings classes (WebDAV, web services and Windows networking) hold device network options
' as strings for XmlSerializer, with nested Parameter objects for sub-settings. Each constructor
' sets every field, so a new object has its nested objects in place and each string field holds a
' known value. Copy builds a new instance and calls Copy on each nested object, which gives a deep
' copy. The typed Equals overload compares field by field and stops at the first difference.
' XmlIgnore Boolean properties convert the stored "On"/"Off" or "True"/"False" text for callers,
' while the string form is what gets serialized.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network
    ''' <summary>
    ''' WebDav
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="WebDavSetting")> _
    Public Class CWebDavSetting

#Region "変数"
        ''' <summary>
        ''' Holds "On" or "Off" when written through IsEnable. The raw Enable property accepts any
        ''' string, and IsEnable treats everything except exactly "Off" as enabled.
        ''' </summary>
        Private myEnable As String
        ''' <summary>
        ''' Nested proxy settings. The constructor creates the object and Copy deep-copies it, so a
        ''' clone made by Copy does not share its proxy object with the source.
        ''' </summary>
        Private myProxy As CWebDavProxy
        ''' <summary>
        ''' Kept as text. The constructor default is "5", and this class checks no unit or range.
        ''' </summary>
        Private myTimeOut As String                   ' タイムアウト
        Private myCertificationCharSet As String
        ''' <summary>
        ''' Its property has no XmlElement attribute, unlike the neighbouring members, so the
        ''' serializer uses the property name VerificationStrength as the element name.
        ''' </summary>
        Private myVerificationStrength As CVerificationStrength
        ''' <summary>
        ''' Follows the same "On"/"Off" convention as myEnable and is exposed as a Boolean through
        ''' IsChunkSendEnable.
        ''' </summary>
        Private myChunkSend As String
#End Region

#Region "インデクサ"

        ''' <summary>
        ''' Enable
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlElement(ElementName:="Enable")> _
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Proxy
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlElement(ElementName:="Proxy")> _
        Public Property Proxy() As Parameter.CWebDavProxy
            Get
                Return myProxy
            End Get
            Set(ByVal Value As Parameter.CWebDavProxy)
                myProxy = Value
            End Set
        End Property

        ''' <summary>
        ''' タイムアウト
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlElement(ElementName:="TimeOut")> _
        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal Value As String)
                myTimeOut = Value
            End Set
        End Property

        ''' <summary>
        ''' 取得証明書文字コード
        ''' </summary>
        ''' <remarks></remarks>
        Public Const DEF_CERTIFICATIONCHARSET_UTF8 As String = "Utf8"
        ''' <summary>
        ''' These are the two values CertificationCharSet is expected to hold. The constructor picks
        ''' "Other", and nothing here rejects a different string.
        ''' </summary>
        Public Const DEF_CERTIFICATIONCHARSET_OTHER As String = "Other"
        <XmlElement(ElementName:="CertificationCharSet")> _
        Public Property CertificationCharSet() As String
            Get
                Return myCertificationCharSet
            End Get
            Set(ByVal Value As String)
                myCertificationCharSet = Value
            End Set
        End Property

        ''' <summary>
        ''' 検証強度の設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property VerificationStrength() As Parameter.CVerificationStrength
            Get
                Return myVerificationStrength
            End Get
            Set(ByVal Value As Parameter.CVerificationStrength)
                myVerificationStrength = Value
            End Set
        End Property

        ''' <summary>
        ''' ChunkSend
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlElement(ElementName:="ChunkSend")> _
        Public Property ChunkSend() As String
            Get
                Return myChunkSend
            End Get
            Set(ByVal Value As String)
                myChunkSend = Value
            End Set
        End Property

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' デフォルトコンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' FUNC_STATUS_OFF is declared lower in the class, and a VB constant can be used before
            ' its declaration, so both switches start as "Off".
            myEnable = FUNC_STATUS_OFF
            myProxy = New CWebDavProxy
            ' The default timeout is stored as the string "5" to match the string-typed XML
            ' element.
            myTimeOut = "5"
            ' New settings start with the non-UTF-8 charset choice.
            myCertificationCharSet = DEF_CERTIFICATIONCHARSET_OTHER
            myVerificationStrength = New CVerificationStrength
            myChunkSend = FUNC_STATUS_OFF
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CWebDavSetting
            ' buf already has fresh nested objects from its constructor. The With block replaces
            ' them with copies of this instance's objects.
            Dim buf As New CWebDavSetting
            With buf
                .Enable = Enable
                ' Proxy.Copy and VerificationStrength.Copy give the clone its own nested objects,
                ' so later edits to the copy's proxy leave the source untouched. The strings need
                ' no copying because they are immutable.
                .Proxy = Proxy.Copy
                .TimeOut = TimeOut
                .CertificationCharSet = CertificationCharSet
                .VerificationStrength = VerificationStrength.Copy
                .ChunkSend = ChunkSend
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CWebDavSetting) As Boolean
            ' Each comparison calls the instance method on this object's field, so this object's
            ' fields must not be Nothing. String.Equals is ordinal and case-sensitive, so "off"
            ' and "Off" count as different.
            With objInfo
                If Enable.Equals(.Enable) = False Then Return False
                If Proxy.Equals(.Proxy) = False Then Return False
                If TimeOut.Equals(.TimeOut) = False Then Return False
                If CertificationCharSet.Equals(.CertificationCharSet) = False Then Return False
                If VerificationStrength.Equals(.VerificationStrength) = False Then Return False
                If ChunkSend.Equals(.ChunkSend) = False Then Return False
            End With
            ' Reached only when all six fields match.
            Return True
        End Function

#Region "非表示"

        ''' <summary>
        ''' These are the only values that IsEnable and IsChunkSendEnable write. The XML-facing
        ''' properties may still hold any text read from a document.
        ''' </summary>
        Private Const FUNC_STATUS_ON As String = "On"
        Private Const FUNC_STATUS_OFF As String = "Off"

        ''' <summary>
        ''' 全てのクライアントに許可/禁止
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Only the exact string "Off" reads as disabled. "On", an empty string, Nothing
                ' and lower-case "off" all return True, so after deserializing Enable="off",
                ' IsEnable is True.
                If myEnable = FUNC_STATUS_OFF Then
                    Return False
                End If
                Return True
            End Get
            Set(ByVal Value As Boolean)
                ' Normalises the field to one of the two constants, so a Boolean round trip turns
                ' any other stored text into "On" or "Off".
                If Value = True Then
                    myEnable = FUNC_STATUS_ON
                Else
                    myEnable = FUNC_STATUS_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' ChunkSend
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsChunkSendEnable() As Boolean
            Get
                ' Uses the same rule as IsEnable: any text other than exactly "Off" means chunked
                ' sending is on.
                If myChunkSend = FUNC_STATUS_OFF Then
                    Return False
                End If
                Return True
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myChunkSend = FUNC_STATUS_ON
                Else
                    myChunkSend = FUNC_STATUS_OFF
                End If
            End Set
        End Property

#End Region

#End Region

    End Class

    ''' <summary>
    ''' WebService設定
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="WebServiceSetting")> _
    Public Class CWebServiceSetting

#Region "変数"
        ''' <summary>
        ''' The class holds only these three nested service objects, so Copy and Equals reduce to
        ''' three nested calls each.
        ''' </summary>
        Private myWebService As CWebService
        Private myPrintService As CPrintService
        Private myScanService As CScanService
#End Region

#Region "インデクサ"

        ''' <summary>
        ''' WebService
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property WebService() As Parameter.CWebService
            Get
                Return myWebService
            End Get
            Set(ByVal Value As Parameter.CWebService)
                myWebService = Value
            End Set
        End Property

        ''' <summary>
        ''' PrintService
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PrintService() As Parameter.CPrintService
            Get
                Return myPrintService
            End Get
            Set(ByVal Value As Parameter.CPrintService)
                myPrintService = Value
            End Set
        End Property

        ''' <summary>
        ''' ScanService
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ScanService() As Parameter.CScanService
            Get
                Return myScanService
            End Get
            Set(ByVal Value As Parameter.CScanService)
                myScanService = Value
            End Set
        End Property

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' デフォルトコンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Each service object is created up front, so Copy and Equals can call into it without
            ' a Nothing check.
            myWebService = New CWebService
            myPrintService = New CPrintService
            myScanService = New CScanService
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CWebServiceSetting
            ' Deep copy: each nested object is replaced by its own Copy, so the result shares no
            ' service object with this instance.
            Dim buf As New CWebServiceSetting
            With buf
                .WebService = WebService.Copy
                .PrintService = PrintService.Copy
                .ScanService = ScanService.Copy
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CWebServiceSetting) As Boolean
            ' Checks run in the order WebService, PrintService, ScanService and stop at the first
            ' mismatch. This object's members must not be Nothing.
            With objInfo
                If WebService.Equals(.WebService) = False Then Return False
                If PrintService.Equals(.PrintService) = False Then Return False
                If ScanService.Equals(.ScanService) = False Then Return False
            End With
            Return True
        End Function

#End Region

    End Class

    ''' <summary>
    ''' WindowsNetwork
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="WindowsNetwork")> _
    Public Class CWindowsNetwork

#Region "変数"
        ''' <summary>
        ''' The string fields default to empty in the constructor, so Equals can call String.Equals
        ''' on them right after construction.
        ''' </summary>
        Private myWorkGroup As String
        Private myHost As String
        Private myComment As String
        Private myScanFunction As CScanFunction
        Private myPrintFunction As CPrintFunction
        Private myWins As CWins
        ''' <summary>
        ''' This field has no public property and is reached only through IsEnable, which is
        ''' XmlIgnore. XmlSerializer therefore writes no element for it, and the flag is carried
        ''' only by Copy and Equals.
        ''' </summary>
        Private myEnable As String
        ''' <summary>
        ''' "On"/"Off" text, exposed as a Boolean through IsEnableDirectHosting with the same
        ''' convention as the WebDAV switches.
        ''' </summary>
        Private myDirectHosting As String
#End Region

#Region "インデクサ"
        ''' <summary>
        ''' WorkGroup
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property WorkGroup() As String
            Get
                Return myWorkGroup
            End Get
            Set(ByVal Value As String)
                myWorkGroup = Value
            End Set
        End Property

        ''' <summary>
        ''' 名前
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Host() As String
            Get
                Return myHost
            End Get
            Set(ByVal Value As String)
                myHost = Value
            End Set
        End Property

        ''' <summary>
        ''' コメント
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Comment() As String
            Get
                Return myComment
            End Get
            Set(ByVal Value As String)
                myComment = Value
            End Set
        End Property

        ''' <summary>
        ''' ScanFunction
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ScanFunction() As Parameter.CScanFunction
            Get
                Return myScanFunction
            End Get
            Set(ByVal Value As Parameter.CScanFunction)
                myScanFunction = Value
            End Set
        End Property

        ''' <summary>
        ''' PrintFunction
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PrintFunction() As Parameter.CPrintFunction
            Get
                Return myPrintFunction
            End Get
            Set(ByVal Value As Parameter.CPrintFunction)
                myPrintFunction = Value
            End Set
        End Property

        ''' <summary>
        ''' WINS
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Wins() As Parameter.CWins
            Get
                Return myWins
            End Get
            Set(ByVal Value As Parameter.CWins)
                myWins = Value
            End Set
        End Property
        ''' <summary>
        ''' DirectHosting
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DirectHosting() As String
            Get
                Return myDirectHosting
            End Get
            Set(ByVal Value As String)
                myDirectHosting = Value
            End Set
        End Property
#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' デフォルトコンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            myWorkGroup = ""
            myHost = ""
            myComment = ""
            myScanFunction = New CScanFunction
            myPrintFunction = New CPrintFunction
            myWins = New CWins
            ' Assigning the Boolean False to a String field converts it to "False", which is the
            ' form CBool in IsEnable reads back.
            myEnable = False
            ' This FUNC_STATUS_OFF is this class's own private constant, declared further down and
            ' separate from the identical pair in CWebDavSetting.
            myDirectHosting = FUNC_STATUS_OFF
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CWindowsNetwork
            Dim buf As New CWindowsNetwork
            With buf
                .WorkGroup = WorkGroup
                .Host = Host
                .Comment = Comment
                .ScanFunction = ScanFunction.Copy
                .PrintFunction = PrintFunction.Copy
                .Wins = Wins.Copy
                ' DirectHosting is copied as raw text, so any value survives unchanged.
                .DirectHosting = DirectHosting
                ' The enable flag has no string property, so it is copied through IsEnable. CBool
                ' reads the source and CStr writes "True" or "False" into the copy, so a source
                ' field of "1" becomes "True" in the clone.
                .IsEnable = IsEnable
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CWindowsNetwork) As Boolean
            With objInfo
                If WorkGroup.Equals(.WorkGroup) = False Then Return False
                If Host.Equals(.Host) = False Then Return False
                If Comment.Equals(.Comment) = False Then Return False
                If ScanFunction.Equals(.ScanFunction) = False Then Return False
                If PrintFunction.Equals(.PrintFunction) = False Then Return False
                If Wins.Equals(.Wins) = False Then Return False
                If DirectHosting.Equals(.DirectHosting) = False Then Return False
                ' Compared as Booleans, so stored texts that CBool maps to the same value count as
                ' equal, for example "True" and "1".
                If IsEnable <> .IsEnable Then Return False
            End With
            Return True
        End Function

#End Region

#Region "プロパティ(非表示)"

        ''' <summary>
        ''' Private to CWindowsNetwork and used by the constructor and IsEnableDirectHosting.
        ''' </summary>
        Private Const FUNC_STATUS_ON As String = "On"
        Private Const FUNC_STATUS_OFF As String = "Off"

        ''' <summary>
        ''' DirectHostingが有効か
        ''' DirectHosting
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnableDirectHosting() As Boolean
            Get
                ' Exact, case-sensitive match on "Off", as in the WebDAV class. Any other text,
                ' including an empty string, reads as enabled.
                If myDirectHosting = FUNC_STATUS_OFF Then
                    Return False
                End If
                Return True
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myDirectHosting = FUNC_STATUS_ON
                Else
                    myDirectHosting = FUNC_STATUS_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' EnableをBoolean型で保持
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool accepts "True" or "False" in any case, and numeric text. Other strings
                ' such as "On" throw InvalidCastException, so myEnable must keep a value CBool can
                ' read.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr of a Boolean yields "True" or "False", which keeps the field readable by
                ' the getter.
                myEnable = CStr(Value)
            End Set
        End Property

#End Region

    End Class

End Namespace
