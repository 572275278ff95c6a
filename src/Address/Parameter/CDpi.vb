' Holds horizontal and vertical resolution as text under the XML type name Dpi. Unlike the
' dimension type, both the constructor and SetDefault start the values at "0", so a new instance
' and a reset one compare equal.
Namespace Address.Parameter
    ''' <summary>
    ''' CDpi.vb
    ''' Dpi
    ''' VSIP1.5
    ''' 2012.02.07
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Dpi")> _
Public Class CDpi
#Region "Declaration"
    Private myX As String
    Private myY As String
#End Region

#Region "Property"
    Public Property X() As String
        Get
            Return myX
        End Get
        Set(ByVal Value As String)
            myX = Value
        End Set
    End Property
    Public Property Y() As String
        Get
            Return myY
        End Get
        Set(ByVal Value As String)
            myY = Value
        End Set
    End Property
#End Region

#Region "Constructor"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        ' Starts at "0", the same value SetDefault writes, so Equals treats new and reset objects
        ' alike.
        myX = "0"
        myY = "0"
    End Sub

#End Region


#Region "Public Method"

    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CDpi

        Dim devResult As New CDpi

        With devResult

            .X = Me.X
            .Y = Me.Y

        End With

        Return devResult

    End Function

    ''' <summary>
    ''' 等しいかどうか
    ''' </summary>
    ''' <param name="objInfo">比較対象</param>
    ''' <returns>等しいかどうか</returns>
    Public Overloads Function Equals(ByVal objInfo As CDpi) As Boolean

        With objInfo

            ' Compared as text only, so "300" and "0300" differ even though they name the same
            ' number.
            If Me.X.Equals(.X) = False Then Return (False)
            If Me.Y.Equals(.Y) = False Then Return (False)

        End With

        Return (True)

    End Function


    ''' <summary>
    ''' setDefault
    ''' 値をデフォルトに設定する
    ''' 最終更新 2013/09/19
    ''' </summary>
    Public Sub SetDefault()

        ' Resets in place, so callers holding this instance see the change.
        myX = "0"
        myY = "0"

    End Sub

#End Region

End Class
End Namespace
