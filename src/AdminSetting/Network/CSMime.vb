' Holds one S/MIME certificate entry, an address type, address number, certificate size and
' certificate data, all as text. Copy assigns the four strings to a new instance. Equals compares
' them in order and stops at the first mismatch. The XmlType attribute gives the type an XML
' namespace instead of a type name.
Namespace AdminSetting.Network

    ''' <summary>
    ''' Device Admin Network Parameterを保持するクラスです。
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.Network")> _
    Public Class CSMime

#Region "プロパティー"

        ''' <summary>
        ''' All four fields start as empty strings, so Copy and Equals work on a new instance
        ''' without Nothing checks.
        ''' </summary>
        Private myAddressType As String = ""
        Public Property AddressType() As String
            Get
                Return myAddressType
            End Get
            Set(ByVal Value As String)
                myAddressType = Value
            End Set
        End Property

        Private myAddressNo As String = ""
        Public Property AddressNo() As String
            Get
                Return myAddressNo
            End Get
            Set(ByVal Value As String)
                myAddressNo = Value
            End Set
        End Property

        Private myCertSize As String = ""
        Public Property CertSize() As String
            Get
                Return myCertSize
            End Get
            Set(ByVal Value As String)
                myCertSize = Value
            End Set
        End Property

        Private myCertData As String = ""
        Public Property CertData() As String
            Get
                Return myCertData
            End Get
            Set(ByVal Value As String)
                myCertData = Value
            End Set
        End Property

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' インスタンスを初期化します。
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

#Region "公開メソッド"

        ''' <summary>
        ''' 新しいオブジェクト インスタンスに、このインスタンスと等しい参照を返します。
        ''' </summary>
        ''' <returns>
        ''' 新しいオブジェクト インスタンスに、このインスタンスのすべてのプロパティをコピーしたインスタンス
        ''' </returns>
        Public Function Copy() As CSMime
            ' Strings are immutable, so assigning them yields an independent clone.
            Dim buf As New CSMime
            With buf
                .AddressType = Me.AddressType
                .AddressNo = Me.AddressNo
                .CertSize = Me.CertSize
                .CertData = Me.CertData
            End With
            Return buf
        End Function

        ''' <summary>
        ''' 現インスタンスと指定オブジェクトを比較して、値が同じであれば True を返す
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        Overloads Function Equals(ByVal objInfo As CSMime) As Boolean

            With objInfo

                ' Case-sensitive comparison; objInfo and each of this instance's fields must be
                ' non-Nothing.
                If Me.AddressType.Equals(.AddressType) = False Then Return False
                If Me.AddressNo.Equals(.AddressNo) = False Then Return False
                If Me.CertSize.Equals(.CertSize) = False Then Return False
                If Me.CertData.Equals(.CertData) = False Then Return False

            End With

            Return True

        End Function

#End Region

    End Class

End Namespace
