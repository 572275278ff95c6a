' Describes one DNS server entry whose index, priority and IP address are all held as strings.
' CDNSServerList and CDNSIpv6ServerList both store this type and rely on its Copy and Equals. It
' has no XmlType attribute, so XmlSerializer uses the class name as its type name.
Option Strict On

Namespace AdminSetting.Network.Parameter
    Public Class CDnsServer

#Region "Attributes"
        Private myIndex As String = ""
        ''' <summary>
        ''' Priority and IP address are stored as given; this class does no parsing or validation.
        ''' </summary>
        Private myPriority As String = ""
        Private myIpAddress As String = ""

#End Region

#Region "Property"

        ''' <summary>
        ''' indexプロパティ
        ''' </summary>
        ''' <value>新規設定値</value>
        ''' <returns>現在値</returns>
        Public Property Index() As String
            Get
                Return Me.myIndex
            End Get
            Set(ByVal Value As String)
                Me.myIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' priorityプロパティ
        ''' </summary>
        ''' <value>新規設定値</value>
        ''' <returns>現在値</returns>
        Public Property Priority() As String
            Get
                Return Me.myPriority
            End Get
            Set(ByVal Value As String)
                Me.myPriority = Value
            End Set
        End Property

        ''' <summary>
        ''' ipAddress プロパティ
        ''' </summary>
        ''' <value>新規設定値</value>
        ''' <returns>現在値</returns>
        Public Property IpAddress() As String
            Get
                Return Me.myIpAddress
            End Get
            Set(ByVal Value As String)
                Me.myIpAddress = Value
            End Set
        End Property

#End Region

#Region "Constructor"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks>初期化</remarks>
        Public Sub New()
        End Sub

#End Region

#Region "copy"
        ''' <summary>
        ''' Field-by-field copy. All three members are immutable strings, so the result shares no
        ''' mutable state with this entry.
        ''' </summary>
        Public Function Copy() As CDnsServer
            Dim dst As New CDnsServer

            With dst
                .Index = Me.Index
                .Priority = Me.Priority
                .IpAddress = Me.IpAddress
            End With

            Return dst
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        ''' Compares the three fields ordinally as text, so priorities "01" and "1" count as
        ''' different even though they hold the same number.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDnsServer) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.Priority.Equals(.Priority) = False Then Return False
                If Me.IpAddress.Equals(.IpAddress) = False Then Return False

            End With

            Return True
        End Function
#End Region

    End Class
End Namespace
