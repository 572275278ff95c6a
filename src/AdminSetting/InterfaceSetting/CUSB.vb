' Holds one USB interface's settings as three strings in an XML-serializable object. Copy assigns
' each string to a new instance. Equals compares Enable, Version and TimeOut in order and stops at
' the first difference.
Namespace AdminSetting.InterfaceSetting

#Region "CUSB"

    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.InterfaceSetting")> _
    Public Class CUSB

        Private myEnable As String = ""
        ''' <summary>
        ''' Kept as text, so "2.0" and "2" compare unequal in Equals.
        ''' </summary>
        Private myVersion As String = ""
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
        ''' USBﾊﾞｰｼﾞｮﾝ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Version() As String
            Get
                Return myVersion
            End Get
            Set(ByVal value As String)
                myVersion = value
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

        Public Function Copy() As CUSB
            Dim tmpObjInfo As New CUSB
            With tmpObjInfo
                .Enable = Me.Enable
                .Version = Me.Version
                .TimeOut = Me.TimeOut
            End With
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' Ordinal and case-sensitive. The argument must not be Nothing, because its members are
        ''' read without a check.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CUSB) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If Me.Version.Equals(.Version) = False Then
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
