' Gathers one settings object for each of six interfaces (parallel, USB, IEEE 1394, Ethernet,
' token ring and wireless) behind read/write properties, each backed by a field initialised with
' New. Copy fills a new instance with each child's own Copy result. Equals compares the same six
' children in the same order and returns False at the first mismatch. Both methods call members on
' every child, so a property set to Nothing makes them throw.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.InterfaceSetting

Namespace AdminSetting
''' <summary>このクラスは、機器本体の画面で見られる各種設定を管理します。</summary>
Public Class CInterfaceSetting
    ''' <summary>パラレルに関する情報を保持するプロパティ</summary>
    Public Property Parallel() As CParallel
        Get
            Return myParallel
        End Get
        Set(ByVal value As CParallel)
            myParallel = value
        End Set
    End Property
    ''' <summary>
    ''' Built here so that a new instance, including the one Copy creates, starts with a default
    ''' child that Copy then replaces.
    ''' </summary>
    Private myParallel As New CParallel()
    ''' <summary>USBに関する情報を保持するプロパティ</summary>
    Public Property USB() As CUSB
        Get
            Return myUSB
        End Get
        Set(ByVal value As CUSB)
            myUSB = value
        End Set
    End Property
    Private myUSB As New CUSB()
    ''' <summary>IEEE1394に関する情報を保持するプロパティ</summary>
    Public Property IEEE1394() As CIEEE1394
        Get
            Return myIEEE1394
        End Get
        Set(ByVal value As CIEEE1394)
            myIEEE1394 = value
        End Set
    End Property
    Private myIEEE1394 As New CIEEE1394()
    ''' <summary>イーサネットに関する情報を保持するプロパティ</summary>
    Public Property Ethernet() As CEthernet
        Get
            Return myEthernet
        End Get
        Set(ByVal value As CEthernet)
            myEthernet = value
        End Set
    End Property
    Private myEthernet As New CEthernet()
    ''' <summary>トークンリンクに関する情報を保持するプロパティ</summary>
    Public Property TokenRing() As CTokenRing
        Get
            Return myTokenRing
        End Get
        Set(ByVal value As CTokenRing)
            myTokenRing = value
        End Set
    End Property
    Private myTokenRing As New CTokenRing()
    ''' <summary>無線LANに関する情報を保持するプロパティ</summary>
    Public Property Wireless() As CWireless
        Get
            Return myWireless
        End Get
        Set(ByVal value As CWireless)
            myWireless = value
        End Set
    End Property
    Private myWireless As New CWireless()
    ''' <summary>インターフェース設定情報を足すラスのコンストラクタです</summary>
    Public Sub New()
    End Sub
    ''' <summary>このオブジェクトのコピーを作成します。</summary>
    Public Function Copy() As CInterfaceSetting
        ' This new instance's initialisers create six default children, and all six are
        ' overwritten below, so none of them reach the returned copy.
        Dim objCopyTarget As New CInterfaceSetting

        With objCopyTarget
            .Parallel = Me.Parallel.Copy
            .USB = Me.USB.Copy
            .IEEE1394 = Me.IEEE1394.Copy
            .Ethernet = Me.Ethernet.Copy
            .TokenRing = Me.TokenRing.Copy
            .Wireless = Me.Wireless.Copy
        End With

        Return objCopyTarget
    End Function
    ''' <summary>比較対象オブジェクトの内容比較を行います。</summary>
    ''' <param name="objInfo">比較対象のオブジェクト</param>
    ''' <returns>比較結果<br/>
    ''' True：全内容一致、False：不一致</returns>
    Public Overloads Function Equals(ByVal objInfo As CInterfaceSetting) As Boolean

        ' If objInfo is Nothing, the first member access in this With block throws a
        ' NullReferenceException. As an Overloads method, it is chosen only when the argument's
        ' static type is CInterfaceSetting; through an Object reference, Equals(Object) runs
        ' instead.
        With objInfo
            If Me.Parallel.Equals(.Parallel) = False Then Return False
            If Me.USB.Equals(.USB) = False Then Return False
            If Me.IEEE1394.Equals(.IEEE1394) = False Then Return False
            If Me.Ethernet.Equals(.Ethernet) = False Then Return False
            If Me.TokenRing.Equals(.TokenRing) = False Then Return False
            If Me.Wireless.Equals(.Wireless) = False Then Return False
        End With

        Return True
    End Function

End Class
End Namespace
