''' <summary>
''' Holds a device's box data: three box list objects (user, relay and bulletin board) plus one box
''' configuration object. Copy and Equals visit these four members in the same fixed order and hand
''' each one to that member's own Copy or Equals. CDeviceData keeps one instance of this class and
''' passes its own Copy and Equals calls down into it.
''' </summary>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device")> _
Public Class CDeviceBox
    ' ----------------------------------------------------------------------------------------------------
    ' ### 定数・変数定義
    ' ----------------------------------------------------------------------------------------------------
    Private myUserBoxList As New Box.CUserBoxList()
    ''' <summary>
    ''' Field initializers create empty instances, so Copy and Equals can call members without a
    ''' null check unless a setter stores Nothing.
    ''' </summary>
    Private myRelayBoxList As New Box.CRelayBoxList()
    Private myBulletinBoardBoxList As New Box.CBulletinBoardBoxList()
    Private myBoxConfigurationInfo As New Box.CBoxConfigurationInfo()

    ' ----------------------------------------------------------------------------------------------------
    ' ### プロパティ定義
    ' ----------------------------------------------------------------------------------------------------
    Public Property UserBoxList() As Box.CUserBoxList
        Get
            Return myUserBoxList
        End Get
        Set(ByVal value As Box.CUserBoxList)
            ' The setter keeps the caller's reference rather than a copy, so later changes to that
            ' list object show up through this holder.
            myUserBoxList = value
        End Set
    End Property

    Public Property RelayBoxList() As Box.CRelayBoxList
        Get
            Return myRelayBoxList
        End Get
        Set(ByVal value As Box.CRelayBoxList)
            myRelayBoxList = value
        End Set
    End Property

    Public Property BulletinBoardBoxList() As Box.CBulletinBoardBoxList
        Get
            Return myBulletinBoardBoxList
        End Get
        Set(ByVal value As Box.CBulletinBoardBoxList)
            myBulletinBoardBoxList = value
        End Set
    End Property

    Public Property BoxConfigurationInfo() As Box.CBoxConfigurationInfo
        Get
            Return myBoxConfigurationInfo
        End Get
        Set(ByVal value As Box.CBoxConfigurationInfo)
            myBoxConfigurationInfo = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------------------------
    ' ### Copy
    ' ----------------------------------------------------------------------------------------------------
    Public Function Copy() As CDeviceBox
        Dim myInfo As New CDeviceBox()
        With myInfo
            ' Each slot in the clone gets the corresponding member's Copy result, so the clone
            ' holds none of these four original references.
            .UserBoxList = Me.UserBoxList.Copy()
            .RelayBoxList = Me.RelayBoxList.Copy()
            .BulletinBoardBoxList = Me.BulletinBoardBoxList.Copy()
            .BoxConfigurationInfo = Me.BoxConfigurationInfo.Copy()
        End With
        Return myInfo
    End Function

    ' ----------------------------------------------------------------------------------------------------
    ' ### Equals
    ' ----------------------------------------------------------------------------------------------------
    Public Overloads Function Equals(ByVal objInfo As CDeviceBox) As Boolean
        ' objInfo must not be Nothing, because the With block reads its members directly.
        With objInfo
            ' UserBoxList is compared first. A difference there ends the method before the relay,
            ' bulletin board and configuration members are read.
            If Not Me.UserBoxList.Equals(.UserBoxList) Then Return False
            If Not Me.RelayBoxList.Equals(.RelayBoxList) Then Return False
            If Not Me.BulletinBoardBoxList.Equals(.BulletinBoardBoxList) Then Return False
            If Not Me.BoxConfigurationInfo.Equals(.BoxConfigurationInfo) Then Return False
        End With
        ' True only when all four member comparisons passed.
        Return True
    End Function
End Class
