' Stores an X and Y pair as text under the XML type name Dimension2. A new instance has both
' values empty, while SetDefault sets both to "0". Equals therefore treats a new instance and a
' reset one as different values.
Namespace Address.Parameter

    ''' <summary>
    ''' Dimension2.vb
    ''' 2次元情報のデータ定義クラス
    ''' VSIP1.5
    ''' 2012.02.13
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Dimension2")> _
Public Class CDimension2

#Region "Declaration"

    Private myX As String
    Private myY As String

#End Region

#Region "Property"

    ''' <summary>
    ''' X軸
    ''' </summary>
    Public Property X() As String
        Get
            Return myX
        End Get
        Set(ByVal Value As String)
            myX = Value
        End Set
    End Property

    ''' <summary>
    ''' Y軸
    ''' </summary>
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
        ' Empty here but "0" after SetDefault, so a new instance and a reset one compare unequal
        ' because "" differs from "0".
        myX = ""
        myY = ""
    End Sub

#End Region

#Region "Public Method"

    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CDimension2

        Dim devResult As New CDimension2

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
    Public Overloads Function Equals(ByVal objInfo As CDimension2) As Boolean

        With objInfo

            ' Both axes must match exactly as text, so "10" and "10.0" count as different.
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

        ' Overwrites the fields in place, so any code holding this instance sees the reset values.
        myX = "0"
        myY = "0"

    End Sub

#End Region

End Class
End Namespace
