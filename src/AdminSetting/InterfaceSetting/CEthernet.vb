' Holds one Ethernet interface's settings as an XML-serializable object whose six values are all
' strings. Copy assigns each string to a new instance, which yields a complete copy because
' strings cannot be changed in place. Equals compares the six values in a fixed order and returns
' False at the first difference.
Namespace AdminSetting.InterfaceSetting

#Region "CEthernet"

    ''' <summary>
    ''' The same XML namespace string appears on the other interface classes here, so they all
    ''' serialize into one namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.InterfaceSetting")> _
    Public Class CEthernet

        ''' <summary>
        ''' Enable is kept as text. Nothing here parses it, so any string is accepted and stored as
        ''' given.
        ''' </summary>
        Private myEnable As String = ""
        Private myType As String = ""
        Private myMacAddress As String = ""
        Private mySpeedConfig As String = ""
        Private myCurrentSpeed As String = ""
        Private myTimeOut As String = ""

#Region "public constant"
        ''' <summary>
        ''' Named values for Type. The setter does not check against them, so Type may hold any
        ''' string.
        ''' </summary>
        Public Const EthernetType_10_100BaseT As String = "Ethernet10_100BaseT"
        Public Const EthernetType_10_100_1000BaseT As String = "Ethernet10_100_1000BaseT"
        Public Const EthernetType_100_1000BaseT As String = "Ethernet100_1000BaseT"
#End Region

        ''' <summary>
        ''' 使用可否
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        ''' <summary>
        ''' ｲｰｻﾞﾈｯﾄの種類
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property

        ''' <summary>
        ''' MACｱﾄﾞﾚｽ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property MacAddress() As String
            Get
                Return myMacAddress
            End Get
            Set(ByVal value As String)
                myMacAddress = value
            End Set
        End Property

        ''' <summary>
        ''' 通信速度設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SpeedConfig() As String
            Get
                Return mySpeedConfig
            End Get
            Set(ByVal value As String)
                mySpeedConfig = value
            End Set
        End Property

        ''' <summary>
        ''' 通信速度
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CurrentSpeed() As String
            Get
                Return myCurrentSpeed
            End Get
            Set(ByVal value As String)
                myCurrentSpeed = value
            End Set
        End Property

        ''' <summary>
        ''' ﾒｲﾝﾌﾚｰﾑﾀｲﾑｱｳﾄ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal value As String)
                myTimeOut = value
            End Set
        End Property

#Region " Function & Method "

        ''' <summary>
        ''' Every field is a string, so plain assignment is enough. The returned object can be
        ''' edited without changing the source.
        ''' </summary>
        Public Function Copy() As CEthernet
            Dim tmpObjInfo As New CEthernet
            With tmpObjInfo
                .Enable = Me.Enable
                .Type = Me.Type
                .MacAddress = Me.MacAddress
                .SpeedConfig = Me.SpeedConfig
                .CurrentSpeed = Me.CurrentSpeed
                .TimeOut = Me.TimeOut
            End With
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' The comparison is ordinal and case-sensitive. For example, a SpeedConfig of "Auto"
        ''' against "auto" returns False, as does a trailing space on MacAddress. The argument must
        ''' not be Nothing, since its members are read without a check.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CEthernet) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If Me.Type.Equals(.Type) = False Then
                    Return False
                End If
                If Me.MacAddress.Equals(.MacAddress) = False Then
                    Return False
                End If
                If Me.SpeedConfig.Equals(.SpeedConfig) = False Then
                    Return False
                End If
                If Me.CurrentSpeed.Equals(.CurrentSpeed) = False Then
                    Return False
                End If
                If Me.TimeOut.Equals(.TimeOut) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region


    End Class


#End Region


End Namespace
