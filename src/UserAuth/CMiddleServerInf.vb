' Groups a language string, a list of middle-server controls and a screen description into one
' XML-serializable object whose Copy and Equals delegate to each part.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter
Imports System.Xml.Serialization

Namespace UserAuth
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.UserAuth")> _
Public Class CMiddleServerInf

#Region " Properies "
    Private myLanguage As String = ""
    Public Property Language() As String
        Get
            Return Me.myLanguage
        End Get
        Set(ByVal value As String)
            Me.myLanguage = value
        End Set
    End Property
    Private myMiddleServerList As New CMiddleServerList
    Public Property MiddleServerList() As CMiddleServerList
        Get
            Return Me.myMiddleServerList
        End Get
        Set(ByVal value As CMiddleServerList)
            Me.myMiddleServerList = value
        End Set
    End Property

    Private myScreenInf As New CScreenInf
    Public Property ScreenInf() As CScreenInf
        Get
            Return Me.myScreenInf
        End Get
        Set(ByVal value As CScreenInf)
            Me.myScreenInf = value
        End Set
    End Property


#End Region

#Region " Function "
    ''' <summary>
    ''' Language is assigned directly, while the list and screen are rebuilt through their own Copy,
    ''' so no list or screen object is shared.
    ''' </summary>
    Public Function Copy() As CMiddleServerInf
        Dim objInfo As New CMiddleServerInf
        With objInfo
            .Language = Me.Language
            .MiddleServerList = Me.MiddleServerList.Copy
            .ScreenInf = Me.ScreenInf.Copy
        End With
        Return objInfo
    End Function

    ''' <summary>
    ''' Compares Language by exact case-sensitive text, then the list, then the screen, and returns
    ''' False at the first difference; the argument must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CMiddleServerInf) As Boolean
        With objInfo
            If Not Me.Language.Equals(.Language) Then Return False
            If Not Me.MiddleServerList.Equals(.MiddleServerList) Then Return False
            If Not Me.ScreenInf.Equals(.ScreenInf) Then Return False
        End With
        Return True
    End Function

#End Region

End Class
End Namespace
