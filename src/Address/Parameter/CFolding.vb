' Holds a folding setting as an Enable value and a fold type, both text, under the XML type name
' Folding. It is nested inside the finishing settings. Copy gives a new instance with the same two
' values, and Equals requires both to match.
Namespace Address.Parameter
    ''' <summary>
    ''' Folding.vb
    ''' VSIP1.5
    ''' 2013.01.xx
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Folding")> _
Public Class CFolding

#Region "Declaration"

    Private myEnable As String
    Private myType As String

#End Region

#Region "Property"

    ''' <summary>
    ''' 有効無効
    ''' </summary>
    Public Property Enable() As String
        Get
            Return myEnable
        End Get
        Set(ByVal Value As String)
            myEnable = Value
        End Set
    End Property

    ''' <summary>
    ''' タイプ
    ''' </summary>
    Public Property Type() As String
        Get
            Return myType
        End Get
        Set(ByVal Value As String)
            myType = Value
        End Set
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()

        ' Empty strings, so Equals has non-null values to compare on a new instance.
        myEnable = ""
        myType = ""

    End Sub
#End Region

#Region "Public Method"

    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CFolding

        ' Built through the constructor, so both fields start empty before they are overwritten.
        Dim devResult As New CFolding

        With devResult

            .Enable = Me.Enable
            .Type = Me.Type

        End With

        Return devResult

    End Function

    ''' <summary>
    ''' 等しいかどうか
    ''' </summary>
    ''' <param name="objInfo">比較対象</param>
    ''' <returns>等しいかどうか</returns>
    Public Overloads Function Equals(ByVal objInfo As CFolding) As Boolean

        With objInfo
            ' Ordinal, case-sensitive checks, Enable first and then Type, returning at the first
            ' difference.
            If Me.Enable.Equals(.Enable) = False Then Return (False)
            If Me.Type.Equals(.Type) = False Then Return (False)
        End With

        Return (True)

    End Function

#End Region

End Class
End Namespace
