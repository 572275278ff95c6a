' Stores the network address and port of a SIP fax adapter as strings, each starting from its
' public default constant. The XmlElement attributes serialize them as IpAddress and PortNo rather
' than under the property names. Copy duplicates both strings. Equals compares them ordinally and
' returns False at the first mismatch.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    Public Class CSipFax
        ''' <summary>
        ''' defaultのIPアドレス
        ''' </summary>
        Public Const AdapterIPAddress_Default As String = "127.0.0.1"

        Private myAdapterIPAddress As String = AdapterIPAddress_Default
        <XmlElement(ElementName:="IpAddress")> _
        Public Property AdapterIPAddress() As String
            Get
                Return Me.myAdapterIPAddress
            End Get
            Set(ByVal Value As String)
                Me.myAdapterIPAddress = Value
            End Set
        End Property

        ''' <summary>
        ''' defaultのポート番号
        ''' </summary>
        Public Const AdapterPortNo_Default As String = "0"

        ''' <summary>
        ''' The port is kept as text, so no numeric parsing or range check happens here; any string
        ''' read from XML is kept as given.
        ''' </summary>
        Private myAdapterPortNo As String = AdapterPortNo_Default
        <XmlElement(ElementName:="PortNo")> _
        Public Property AdapterPortNo() As String
            Get
                Return Me.myAdapterPortNo
            End Get
            Set(ByVal Value As String)
                Me.myAdapterPortNo = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CSipFax
            Dim tmp As New CSipFax

            With tmp
                .AdapterIPAddress = Me.AdapterIPAddress
                .AdapterPortNo = Me.AdapterPortNo
            End With

            Copy = tmp
        End Function

        ''' <summary>
        ''' For two adapters to be equal, both fields must match exactly, including case and
        ''' surrounding spaces.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSipFax) As Boolean
            With objInfo
                If Not Me.AdapterIPAddress.Equals(.AdapterIPAddress) Then Return False
                If Not Me.AdapterPortNo.Equals(.AdapterPortNo) Then Return False
            End With

            Return True
        End Function

    End Class

End Namespace
