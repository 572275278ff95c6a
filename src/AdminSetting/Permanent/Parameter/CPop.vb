' Holds eight string settings for values such as an address, port, credentials and timing, all
' starting empty and none parsed or checked. Copy clones them one by one, and Equals compares them
' in the same order. The two methods must list the same fields, or a clone could compare unequal
' to its source.
Namespace AdminSetting.Permanent.Parameter
    Public Class CPop
        Private myAddress As String = ""
        Private myServerType As String = ""
        Private myPort As String = ""
        Private myName As String = ""
        Private myPassword As String = ""
        ''' <summary>
        ''' Backs the AutoInfo property and is copied and compared through it.
        ''' </summary>
        Private myAuto As String = ""
        Private myInterval As String = ""
        Private myTimeout As String = ""

        Public Property Address() As String
            Get
                Return Me.myAddress
            End Get
            Set(ByVal Value As String)
                Me.myAddress = Value
            End Set
        End Property

        Public Property ServerType() As String
            Get
                Return Me.myServerType
            End Get
            Set(ByVal Value As String)
                Me.myServerType = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored as text, so "110" and "0110" are different values for Equals even though they
        ''' parse to the same number.
        ''' </summary>
        Public Property Port() As String
            Get
                Return Me.myPort
            End Get
            Set(ByVal Value As String)
                Me.myPort = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.myName
            End Get
            Set(ByVal Value As String)
                Me.myName = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored and copied as plain text, and compared ordinally in Equals like the other fields.
        ''' </summary>
        Public Property Password() As String
            Get
                Return Me.myPassword
            End Get
            Set(ByVal Value As String)
                Me.myPassword = Value
            End Set
        End Property

        Public Property AutoInfo() As String
            Get
                Return Me.myAuto
            End Get
            Set(ByVal Value As String)
                Me.myAuto = Value
            End Set
        End Property

        ''' <summary>
        ''' Interval and Timeout are text, with no unit or range enforced in this class.
        ''' </summary>
        Public Property Interval() As String
            Get
                Return Me.myInterval
            End Get
            Set(ByVal Value As String)
                Me.myInterval = Value
            End Set
        End Property

        Public Property Timeout() As String
            Get
                Return Me.myTimeout
            End Get
            Set(ByVal Value As String)
                Me.myTimeout = Value
            End Set
        End Property

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub


        ''' <summary>
        ''' コピー生成
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPop
            ' Every field is a string, so these assignments give a clone that shares no mutable
            ' state.
            Dim objInfo As New CPop
            With objInfo
                .Address = Me.Address
                .ServerType = Me.ServerType
                .Port = Me.Port
                .Name = Me.Name
                .Password = Me.Password
                .AutoInfo = Me.AutoInfo
                .Interval = Me.Interval
                .Timeout = Me.Timeout
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPop) As Boolean
            With objInfo
                ' Returns False at the first field that differs ordinally. A Nothing argument
                ' throws NullReferenceException, and so does a field of this instance that was set
                ' to Nothing.
                If Me.Address.Equals(.Address) = False Then Return False
                If Me.ServerType.Equals(.ServerType) = False Then Return False
                If Me.Port.Equals(.Port) = False Then Return False
                If Me.Name.Equals(.Name) = False Then Return False
                If Me.Password.Equals(.Password) = False Then Return False
                If Me.AutoInfo.Equals(.AutoInfo) = False Then Return False
                If Me.Interval.Equals(.Interval) = False Then Return False
                If Me.Timeout.Equals(.Timeout) = False Then Return False
            End With
            Return True
        End Function


#End Region

    End Class
End Namespace
