Imports System.Xml.Serialization

Namespace Box
    ''' <summary>
    ''' BOX構成設定クラス
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    <XmlType(Namespace:="DataObjectV42.Device.Box")> _
    Public Class CBoxConfigurationSetting
#Region " Member "


        ''' <summary>
        ''' Counts are kept as text and start empty.
        ''' </summary>
        Private myNumberOfBox As String

        ''' <summary>
        ''' The upper limit is also held as text, and nothing here parses it or checks NumberOfBox
        ''' against it.
        ''' </summary>
        Private myMaxNumberOfBox As String
#End Region
#Region " Constractor "
        ''' <summary>
        ''' XmlSerializer needs this public parameterless constructor to rebuild the object from
        ''' XML.
        ''' </summary>
        Public Sub New()

            myNumberOfBox = ""
            myMaxNumberOfBox = ""
        End Sub

#End Region
#Region " Property "


        ''' <summary>
        ''' The setter stores any text unchanged, including Nothing, without parsing it as a number.
        ''' </summary>
        Public Property NumberOfBox() As String
            Get
                Return myNumberOfBox
            End Get
            Set(ByVal value As String)
                myNumberOfBox = value
            End Set
        End Property


        Public Property MaxNumberOfBox() As String
            Get
                Return myMaxNumberOfBox
            End Get
            Set(ByVal value As String)
                myMaxNumberOfBox = value
            End Set
        End Property


#End Region
#Region " Function "
        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CBoxConfigurationSetting
            ' This copies field by field, and because strings are immutable, later changes to
            ' either instance never reach the other.
            Dim instance As New CBoxConfigurationSetting
            With instance

                .NumberOfBox = Me.NumberOfBox
                .MaxNumberOfBox = Me.MaxNumberOfBox
            End With

            Return instance
        End Function

        ''' <summary>
        ''' This overloads rather than overrides, so Object.Equals and GetHashCode keep reference
        ''' semantics, and this runs only for arguments typed as CBoxConfigurationSetting.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBoxConfigurationSetting) As Boolean
            With objInfo

                ' Ordinal text comparison, so "05" and "5" differ. Throws if objInfo is Nothing.
                If NumberOfBox.Equals(.NumberOfBox) = False Then Return False
                ' This also throws if this instance's own value is Nothing, and True needs both
                ' fields to match.
                If MaxNumberOfBox.Equals(.MaxNumberOfBox) = False Then Return False

            End With

            Return True
        End Function

#End Region

    End Class
End Namespace
