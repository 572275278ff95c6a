' Pairs the system-wide box configuration with the per-type CBoxConfiguration and passes Copy and
' Equals on to both parts. Both parts are created in the constructor, so a new instance can be
' copied or compared right away.
Imports System.Xml.Serialization

Namespace Box
    ''' <summary>
    ''' BOX構成情報クラス
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    <XmlType(Namespace:="DataObjectV42.Device.Box")> _
    Public Class CBoxConfigurationInfo
#Region " Member "

        Private mySystemBoxConfiguration As CSystemBoxConfiguration
        Private myBoxConfiguration As CBoxConfiguration
#End Region
#Region " Constractor "

        Public Sub New()

            mySystemBoxConfiguration = New CSystemBoxConfiguration
            myBoxConfiguration = New CBoxConfiguration
        End Sub
#End Region
#Region " Property "
        ''' <summary>
        ''' The setters accept any instance, including Nothing, which Copy and Equals then cannot
        ''' handle.
        ''' </summary>
        Public Property SystemBoxConfiguration() As CSystemBoxConfiguration
            Get
                Return mySystemBoxConfiguration
            End Get
            Set(ByVal value As CSystemBoxConfiguration)
                mySystemBoxConfiguration = value
            End Set
        End Property


        Public Property BoxConfiguration() As CBoxConfiguration
            Get
                Return myBoxConfiguration
            End Get
            Set(ByVal value As CBoxConfiguration)
                myBoxConfiguration = value
            End Set
        End Property


#End Region

#Region " Function "
        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CBoxConfigurationInfo
            Dim instance As New CBoxConfigurationInfo
            With instance

                ' Each part is duplicated through its own Copy, so the copy holds new part objects
                ' instead of references to this instance's parts.
                .SystemBoxConfiguration = Me.SystemBoxConfiguration.Copy()
                .BoxConfiguration = Me.BoxConfiguration.Copy()


            End With

            Return instance
        End Function

        Public Overloads Function Equals(ByVal objInfo As CBoxConfigurationInfo) As Boolean
            With objInfo

                ' SystemBoxConfiguration is compared first, and BoxConfiguration only if that
                ' matched. objInfo and both parts must not be Nothing.
                If SystemBoxConfiguration.Equals(.SystemBoxConfiguration) = False Then Return False
                If BoxConfiguration.Equals(.BoxConfiguration) = False Then Return False

            End With

            Return True
        End Function

#End Region

    End Class
End Namespace
