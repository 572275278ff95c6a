' Holds one token-ring interface's settings as six strings, with the same property names as
' CEthernet but no named Type values. Copy assigns each string to a new instance, giving an
' independent copy. Equals compares the six values in order and returns False at the first
' difference, so callers get no indication of which value differs.
Namespace AdminSetting.InterfaceSetting

#Region "CTokenRing"

    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.InterfaceSetting")> _
    Public Class CTokenRing

        ''' <summary>
        ''' All fields start as "", so Copy and Equals can call members on a new instance without
        ''' null checks. A property set to Nothing would make Equals raise NullReferenceException.
        ''' </summary>
        Private myEnable As String = ""
        Private myType As String = ""
        Private myMacAddress As String = ""
        Private mySpeedConfig As String = ""
        Private myCurrentSpeed As String = ""
        Private myTimeOut As String = ""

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
        ''' Every field is a string, so plain assignment yields a clone that shares nothing editable
        ''' with the source.
        ''' </summary>
        Public Function Copy() As CTokenRing
            Dim tmpObjInfo As New CTokenRing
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
        ''' The comparison is ordinal and case-sensitive. The argument must not be Nothing, since
        ''' its members are read without a check.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTokenRing) As Boolean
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
                ' TimeOut is compared as text, so "60" against "060" returns False even though the
                ' numbers match.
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
