' Holds an FTP client proxy's server address and port number, both as strings, serialized under
' the XML type name Proxy. Copy and Equals cover both fields.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="Proxy")> _
    Public Class CFtpClientProxy

#Region "Attributes"
        Private myServerAddress As String = ""
        Public Property ServerAddress() As String
            Get
                Return myServerAddress
            End Get
            Set(ByVal Value As String)
                myServerAddress = Value
            End Set
        End Property

        ''' <summary>
        ''' The port is text, so "21" and "021" are stored and compared as different values; no
        ''' numeric check happens here.
        ''' </summary>
        Private myPortNo As String = ""
        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal Value As String)
                myPortNo = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks>初期化</remarks>
        Public Sub New()

        End Sub

        Public Function Copy() As CFtpClientProxy
            Dim dst As New CFtpClientProxy

            With dst
                .ServerAddress = Me.ServerAddress
                .PortNo = Me.PortNo
            End With

            Return dst
        End Function

        ''' <summary>
        ''' Returns False at the first differing field, comparing the address before the port with
        ''' ordinal string equality.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFtpClientProxy) As Boolean
            With objInfo
                If Me.ServerAddress.Equals(.ServerAddress) = False Then Return False
                If Me.PortNo.Equals(.PortNo) = False Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
