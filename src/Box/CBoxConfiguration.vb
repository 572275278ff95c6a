' Groups three CBoxConfigurationSetting objects, one each for relay, user and bulletin board
' boxes, and passes copying and comparison on to them. Copy calls each setting's Copy, so the
' result shares no setting object with the source. Equals asks each setting in turn and stops at
' the first one that differs.
Imports System.Xml.Serialization

Namespace Box
    ''' <summary>
    ''' BOX構成クラス
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    <XmlType(Namespace:="DataObjectV42.Device.Box")> _
    Public Class CBoxConfiguration
#Region " Member "
#Region " Current System Setting "

        Private myRelay As CBoxConfigurationSetting
        Private myUser As CBoxConfigurationSetting
        Private myBulletinBoard As CBoxConfigurationSetting
#End Region

#End Region
#Region " Constractor "
        Public Sub New()

            ' Each setting is created up front so Copy and Equals can call into all three without
            ' Nothing checks. Assigning Nothing through a property makes those calls raise
            ' NullReferenceException.
            myRelay = New CBoxConfigurationSetting
            myUser = New CBoxConfigurationSetting
            myBulletinBoard = New CBoxConfigurationSetting
        End Sub
#End Region
#Region " Property "

#Region " Current System Setting "

        Public Property Relay() As CBoxConfigurationSetting
            Get
                Return myRelay
            End Get
            Set(ByVal value As CBoxConfigurationSetting)
                myRelay = value
            End Set
        End Property


        Public Property User() As CBoxConfigurationSetting
            Get
                Return myUser
            End Get
            Set(ByVal value As CBoxConfigurationSetting)
                myUser = value
            End Set
        End Property

        Public Property BulletinBoard() As CBoxConfigurationSetting
            Get
                Return myBulletinBoard
            End Get
            Set(ByVal value As CBoxConfigurationSetting)
                myBulletinBoard = value
            End Set
        End Property

#End Region

#End Region

#Region " Function "
        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CBoxConfiguration
            ' Each setting is duplicated through its own Copy, so changes to the copy's settings
            ' do not reach this instance.
            Dim instance As New CBoxConfiguration
            With instance

                'Current System Setting
                .Relay = Me.Relay.Copy()
                .User = Me.User.Copy()
                .BulletinBoard = Me.BulletinBoard.Copy()

            End With

            Return instance
        End Function

        ''' <summary>
        ''' Checks Relay, then User, then BulletinBoard, and the result depends on how
        ''' CBoxConfigurationSetting.Equals compares its own contents. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBoxConfiguration) As Boolean
            With objInfo


                If Relay.Equals(.Relay) = False Then Return False
                If User.Equals(.User) = False Then Return False
                If BulletinBoard.Equals(.BulletinBoard) = False Then Return False
            End With

            Return True
        End Function

#End Region

    End Class
End Namespace
