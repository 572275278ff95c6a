' Pairs a title string with a CExtensionSetting for XML serialization in the given namespace. The
' constructor supplies an empty title and a new extension setting. Copy takes the title plus
' CExtensionSetting.Copy of the nested object, and Equals compares the title ordinally before
' delegating to the nested object's Equals.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter

    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
   Public Class CMiddleServerAuthentication

#Region "Member"

        Private myTitle As String
        Private myExtensionSetting As CExtensionSetting

#End Region

#Region "Property"

        ''' <summary>
        ''' 連携ユーザ認証設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Title() As String
            Get
                Return Me.myTitle
            End Get
            Set(ByVal Value As String)
                Me.myTitle = Value
            End Set
        End Property

        ''' <summary>
        ''' 連携サーバの設定の拡張部分
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ExtensionSetting() As CExtensionSetting
            Get
                Return Me.myExtensionSetting
            End Get
            Set(ByVal Value As CExtensionSetting)
                Me.myExtensionSetting = Value
            End Set
        End Property

#End Region

#Region "Constructor / Destructor"

        Public Sub New()
            myTitle = ""
            ' Creating the nested setting here lets Copy and Equals call into it on a new object
            ' without a Nothing check.
            myExtensionSetting = New CExtensionSetting
        End Sub

#End Region

#Region "Method"

        Public Function Copy() As CMiddleServerAuthentication
            Dim info As New CMiddleServerAuthentication
            With info
                ' MyClass reads this class's own property implementation even if a derived class
                ' overrides it.
                .Title = MyClass.Title
                ' The nested setting is copied through its own Copy instead of sharing the
                ' reference. It must be non-Nothing here, so assigning Nothing through the setter
                ' would make this line fail.
                .ExtensionSetting = MyClass.ExtensionSetting.Copy
            End With
            Return info
        End Function

        Public Function Equals(ByVal objInfo As CMiddleServerAuthentication) As Boolean

            If Title.Equals(objInfo.Title) = False Then
                Return False
            End If
            ' Whether the nested settings count as equal is decided by CExtensionSetting.Equals.
            ' The title check runs first and can return False before it.
            If ExtensionSetting.Equals(objInfo.ExtensionSetting) = False Then
                Return False
            End If

            Return True
        End Function

#End Region

    End Class
End Namespace
