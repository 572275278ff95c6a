' Holds a WEP setting: an enable flag, the key in use, and a CKeyList of keys. Copy clones the
' list through CKeyList.Copy, and Equals delegates the list comparison to CKeyList.Equals.
Namespace AdminSetting.InterfaceSetting

#Region "CWep"

    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.InterfaceSetting")> _
    Public Class CWep

        Private myEnable As String = ""
        Private myUseKey As String = ""
        ''' <summary>
        ''' Created up front so Copy and Equals can call its members on a new instance.
        ''' </summary>
        Private myKeyList As New CKeyList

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
        ''' 使用キー
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property UseKey() As String
            Get
                Return myUseKey
            End Get
            Set(ByVal value As String)
                myUseKey = value
            End Set
        End Property

        ''' <summary>
        ''' 設定キーコレクション
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property KeyList() As CKeyList
            Get
                Return myKeyList
            End Get
            Set(ByVal value As CKeyList)
                myKeyList = value
            End Set
        End Property

#Region " Function & Method "

        Public Function Copy() As CWep
            Dim tmpObjInfo As New CWep
            With tmpObjInfo
                .Enable = Me.Enable
                .UseKey = Me.UseKey
                ' CKeyList.Copy clones each key in turn, so adding or editing keys on the clone
                ' leaves this object's list unchanged.
                .KeyList = Me.KeyList.Copy()
            End With
            Return tmpObjInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CWep) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If Me.UseKey.Equals(.UseKey) = False Then
                    Return False
                End If
                ' Order-sensitive and count-sensitive through CKeyList.Equals. Nothing ties UseKey
                ' to an entry in the list.
                If Me.KeyList.Equals(.KeyList) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class

#End Region

End Namespace
