' Keeps an automatic flag and a direction value, both as text, under the XML type name Direction.
' Copy and Equals cover both fields, so adding a field means extending the constructor, Copy and
' Equals together.
Namespace Address.Parameter
    ''' <summary>
    ''' CDirection.vb
    ''' Direction
    ''' VSIP1.5
    ''' 2012.02.13
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Direction")> _
Public Class CDirection

#Region "Declaration"

    Private myAuto As String
    Private myDirection As String

#End Region

#Region "Property"

    ''' <summary>
    ''' Auto情報
    ''' </summary>
    Public Property AutoInfo() As String
        Get
            Return myAuto
        End Get
        Set(ByVal Value As String)
            myAuto = Value
        End Set
    End Property

    ''' <summary>
    ''' 方向
    ''' </summary>
    Public Property Direction() As String
        Get
            Return myDirection
        End Get
        Set(ByVal Value As String)
            myDirection = Value
        End Set
    End Property

#End Region

#Region "Constructor"

    Public Sub New()

        ' Both start as empty strings, so the String.Equals calls in Equals never see Nothing for
        ' a new instance.
        myAuto = ""
        myDirection = ""

    End Sub

#End Region

#Region "Public Method"

    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CDirection

        Dim devResult As New CDirection

        With devResult

            ' Strings are immutable, so assigning them gives the copy no mutable state shared with
            ' this instance.
            .AutoInfo = Me.AutoInfo
            .Direction = Me.Direction

        End With

        Return devResult

    End Function

    ''' <summary>
    ''' 等しいかどうか
    ''' </summary>
    ''' <param name="objInfo">比較対象</param>
    ''' <returns>等しいかどうか</returns>
    Public Overloads Function Equals(ByVal objInfo As CDirection) As Boolean

        With objInfo

            ' Checks AutoInfo before Direction and returns at the first mismatch. The comparison
            ' is ordinal and case-sensitive.
            If Me.AutoInfo.Equals(.AutoInfo) = False Then Return (False)
            If Me.Direction.Equals(.Direction) = False Then Return (False)

        End With

        Return (True)

    End Function

#End Region

End Class
End Namespace
