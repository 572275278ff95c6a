' Holds the NetWare network settings of a device's admin configuration as XML-serializable text
' properties, with Boolean views layered over three of the flags. Each setting lives in a private
' field that has a default, and a public string property exposes it. Copy builds an independent
' clone: strings are assigned directly and the two nested lists are cloned through their own Copy.
' Equals walks the same seven values and stops at the first one that differs. The Is* properties
' are marked XmlIgnore, so only the string forms reach the XML, and they read and write the same
' fields as the string properties.
Option Explicit On

Namespace AdminSetting.Network

    ''' <summary>
    ''' Device Admin Network NetWareを保持するクラスです。
    ''' </summary>
    <System.Xml.Serialization.XmlType("NetWare")> _
    Public Class CNetWare

        ''' <summary>
        ''' Kept as the text "True"/"False" rather than a Boolean so it serializes as a plain
        ''' string; IsEnable converts it in both directions.
        ''' </summary>
        Private myEnable As String = "False"
        ''' <summary>NetWare利用設定</summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to the Auto frame type; callers are expected to store one of the FrameType_
        ''' constants, but the setter accepts any text.
        ''' </summary>
        Private myFrameType As String = FrameType_Auto
        ''' <summary>フレームタイプ</summary>
        Public Property FrameType() As String
            Get
                Return myFrameType
            End Get
            Set(ByVal Value As String)
                myFrameType = Value
            End Set
        End Property


        ''' <summary>
        ''' Defaults to print-server mode; the other mode offered by the constants below is
        ''' NPrinter.
        ''' </summary>
        Private myPrintMode As String = PrintMode_PServer
        ''' <summary>プリントモード</summary>
        Public Property PrintMode() As String
            Get
                Return myPrintMode
            End Get
            Set(ByVal Value As String)
                myPrintMode = Value
            End Set
        End Property


        ''' <summary>
        ''' Assigning the Boolean True to a String field converts it implicitly to "True", so the
        ''' default already has the text form that IsEnableAuthenticationSystem parses.
        ''' </summary>
        Private myEnableAuthenticationSystem As String = True
        ''' <summary>高速認証の利用設定</summary>
        Public Property EnableAuthenticationSystem() As String
            Get
                Return myEnableAuthenticationSystem
            End Get
            Set(ByVal Value As String)
                myEnableAuthenticationSystem = Value
            End Set
        End Property

        ''' <summary>
        ''' Likewise, False becomes the text "False" here.
        ''' </summary>
        Private myEnableIpx As String = False
        ''' <summary>IPX/SPXの利用</summary>
        Public Property EnableIpx() As String
            Get
                Return myEnableIpx
            End Get
            Set(ByVal Value As String)
                myEnableIpx = Value
            End Set
        End Property

        ''' <summary>
        ''' Created up front so a new instance has an empty list, and Copy and Equals can call into
        ''' it without a Nothing check; assigning Nothing through the setter removes that guarantee.
        ''' </summary>
        Private myPServerList As Parameter.CPServerList = New Parameter.CPServerList
        ''' <summary>プリントサーバー一覧</summary>
        Public Property PServerList() As Parameter.CPServerList
            Get
                Return myPServerList
            End Get
            Set(ByVal Value As Parameter.CPServerList)
                myPServerList = Value
            End Set
        End Property

        Private myNPrinterList As Parameter.CNPrinterList = New Parameter.CNPrinterList
        ''' <summary>NetWareプリンター一覧</summary>
        Public Property NPrinterList() As Parameter.CNPrinterList
            Get
                Return myNPrinterList
            End Get
            Set(ByVal Value As Parameter.CNPrinterList)
                myNPrinterList = Value
            End Set
        End Property


        ''' <summary>
        ''' Size limits offered to callers; nothing in this class checks the lists against them.
        ''' </summary>
        Public Const PServerList_MAX As Integer = 1
        Public Const NPrinterList_MAX As Integer = 1

        Public Const FrameType_Auto As String = "Auto"
        Public Const FrameType_Ethernet802_3 As String = "Ethernet802_3"
        Public Const FrameType_EthernetII As String = "EthernetII"
        Public Const FrameType_Ethernet802_2 As String = "Ethernet802_2"
        Public Const FrameType_EthernetSnap As String = "EthernetSnap"

        Public Const PrintMode_PServer As String = "PServer"
        Public Const PrintMode_NPrinter As String = "NPrinter"

        ''' <summary>
        ''' インスタンスをコピーします。
        ''' </summary>
        Public Function Copy() As CNetWare
            ' A fresh instance starts with its own empty lists, which are then replaced by copies
            ' of this instance's lists.
            Dim buf As CNetWare = New CNetWare
            With buf
                .Enable = Enable
                .FrameType = FrameType
                .PrintMode = PrintMode
                .EnableAuthenticationSystem = EnableAuthenticationSystem
                .EnableIpx = EnableIpx
                ' The lists go through their own Copy so the clone and the source do not share a
                ' list object; strings need no such step because they are immutable.
                .PServerList = PServerList.Copy
                .NPrinterList = NPrinterList.Copy
            End With
            Return buf
        End Function

        ''' <summary>
        ''' 現在の値が指定した値と一致する場合、TRUEを返します。
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        Overloads Function Equals(ByVal objInfo As CNetWare) As Boolean
            ' Overloads rather than overrides Object.Equals, so only calls typed as CNetWare reach
            ' it. objInfo and every compared value must be non-Nothing, string comparison is
            ' case-sensitive, and the lists decide their own equality.
            With objInfo
                If Not Enable.Equals(.Enable) Then Return False
                If Not FrameType.Equals(.FrameType) Then Return False
                If Not PrintMode.Equals(.PrintMode) Then Return False
                If Not EnableAuthenticationSystem.Equals(.EnableAuthenticationSystem) Then Return False
                If Not EnableIpx.Equals(.EnableIpx) Then Return False
                If Not PServerList.Equals(.PServerList) Then Return False
                If Not NPrinterList.Equals(.NPrinterList) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        '''  Enable Value Boolean Expression
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CType from String to Boolean accepts "True" or "False" in any case and also
                ' numeric text; other text throws InvalidCastException.
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                ' Converting a Boolean to String yields "True" or "False", so a write followed by
                ' a read returns the same value.
                myEnable = CType(Value, String)
            End Set
        End Property

        ''' <summary>
        '''  EnableIpx Value Boolean Expression
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnableIpx() As Boolean
            Get
                Return CType(myEnableIpx, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myEnableIpx = CType(Value, String)
            End Set
        End Property

        ''' <summary>
        '''  EnableAuthenticationSystem Value Boolean Expression
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnableAuthenticationSystem() As Boolean
            Get
                Return CType(myEnableAuthenticationSystem, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myEnableAuthenticationSystem = CType(Value, String)
            End Set
        End Property

    End Class

End Namespace
