' Holds one wireless interface's settings: nine strings plus a nested CWep that carries a key
' list. Copy assigns the strings and clones Wep, which in turn clones its KeyList and each CKey,
' so the whole tree is duplicated. Equals compares the nine strings first and then hands the WEP
' part to CWep.Equals, stopping at the first difference.
Namespace AdminSetting.InterfaceSetting

#Region "CWireless"

    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.InterfaceSetting")> _
    Public Class CWireless

        ''' <summary>
        ''' All string fields start as "", and myWep starts as a new instance, so Copy and Equals
        ''' work on a freshly built object.
        ''' </summary>
        Private myEnable As String = ""
        Private myType As String = ""
        ''' <summary>
        ''' Compared ordinally, so the SSIDs "Office" and "office" are unequal.
        ''' </summary>
        Private mySsid As String = ""
        ''' <summary>
        ''' Kept as text, so "6" and "06" differ in Equals.
        ''' </summary>
        Private myChannel As String = ""
        Private myMode As String = ""
        Private myDataRate As String = ""
        Private myAuthenticationType As String = ""
        Private myMacAddress As String = ""
        Private myTimeOut As String = ""
        ''' <summary>
        ''' Not Nothing by default. Assigning Nothing to Wep makes both Copy and Equals raise
        ''' NullReferenceException.
        ''' </summary>
        Private myWep As New CWep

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
        ''' SSID
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Ssid() As String
            Get
                Return mySsid
            End Get
            Set(ByVal value As String)
                mySsid = value
            End Set
        End Property

        ''' <summary>
        ''' チャンネル
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Channel() As String
            Get
                Return myChannel
            End Get
            Set(ByVal value As String)
                myChannel = value
            End Set
        End Property

        ''' <summary>
        ''' ﾓｰﾄﾞ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Mode() As String
            Get
                Return myMode
            End Get
            Set(ByVal value As String)
                myMode = value
            End Set
        End Property

        ''' <summary>
        ''' ﾃﾞｰﾀﾚｰﾄ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DataRate() As String
            Get
                Return myDataRate
            End Get
            Set(ByVal value As String)
                myDataRate = value
            End Set
        End Property

        ''' <summary>
        ''' 認証方式
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AuthenticationType() As String
            Get
                Return myAuthenticationType
            End Get
            Set(ByVal value As String)
                myAuthenticationType = value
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

        ''' <summary>
        ''' ＷＥＰの設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Wep() As CWep
            Get
                Return myWep
            End Get
            Set(ByVal value As CWep)
                myWep = value
            End Set
        End Property

#Region " Function & Method "

        ''' <summary>
        ''' The nine strings are assigned directly. Only Wep needs its own Copy, because it holds a
        ''' mutable key list.
        ''' </summary>
        Public Function Copy() As CWireless
            Dim tmpObjInfo As New CWireless
            With tmpObjInfo
                .Enable = Me.Enable
                .Type = Me.Type
                .Ssid = Me.Ssid
                .Channel = Me.Channel
                .Mode = Me.Mode
                .DataRate = Me.DataRate
                .AuthenticationType = Me.AuthenticationType
                .MacAddress = Me.MacAddress
                .TimeOut = Me.TimeOut
                ' Copy runs CWep.Copy, then CKeyList.Copy, then CKey.Copy for each key, so the
                ' clone shares no key objects with the source.
                .Wep = Me.Wep.Copy()
            End With
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' Ordinal, case-sensitive, field by field. The argument must not be Nothing, because its
        ''' members are read without a check.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWireless) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If Me.Type.Equals(.Type) = False Then
                    Return False
                End If
                If Me.Ssid.Equals(.Ssid) = False Then
                    Return False
                End If
                If Me.Channel.Equals(.Channel) = False Then
                    Return False
                End If
                If Me.Mode.Equals(.Mode) = False Then
                    Return False
                End If
                If Me.DataRate.Equals(.DataRate) = False Then
                    Return False
                End If
                If Me.AuthenticationType.Equals(.AuthenticationType) = False Then
                    Return False
                End If
                If Me.MacAddress.Equals(.MacAddress) = False Then
                    Return False
                End If
                If Me.TimeOut.Equals(.TimeOut) = False Then
                    Return False
                End If
                ' The nested comparison runs last. Two settings that differ only in key order come
                ' out unequal through CKeyList.Equals.
                If Me.Wep.Equals(.Wep) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class

#End Region

End Namespace
