' Holds a width and a height as unparsed strings, with a Copy method and a field-by-field Equals.
' Both start as empty strings. No numeric format or unit is enforced here, so any text set through
' the properties is stored and compared exactly as given.
Namespace AdminSetting.Permanent.Parameter
    <Serializable()> _
     Public Class CWidthHeightSize

#Region " Member "
        '-------------------------------------------------------------------------
        ' メンバー
        '-------------------------------------------------------------------------
        Private myWidth As String
        Private myHeight As String
#End Region

#Region " Constractor "
        '-------------------------------------------------------------------------
        ' コンストラクタ 
        '-------------------------------------------------------------------------
        ''' <summary>
        ''' デフォルトコンストラクタ（各メンバを初期値で初期化する）
        ''' </summary>
        Public Sub New()
            ' Empty strings instead of Nothing let Equals call String.Equals on both fields of a
            ' new instance without a NullReferenceException.
            myWidth = ""
            myHeight = ""
        End Sub
#End Region

#Region " Property "
        '-------------------------------------------------------------------------
        ' プロパティ
        '-------------------------------------------------------------------------
        ''' <summary>寸法 - 幅</summary>
        Public Property Width() As String
            Get
                Return myWidth
            End Get
            Set(ByVal value As String)
                myWidth = value
            End Set
        End Property
        ''' <summary>寸法 - 高さ</summary>
        Public Property Height() As String
            Get
                Return myHeight
            End Get
            Set(ByVal value As String)
                myHeight = value
            End Set
        End Property

#End Region

#Region " Function "
        '-------------------------------------------------------------------------
        ' 公開関数
        '-------------------------------------------------------------------------
        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CWidthHeightSize
            ' Both values are immutable strings, so assigning them gives a copy that is fully
            ' independent of this instance.
            Dim instance As New CWidthHeightSize
            With instance
                .Width = Me.Width
                .Height = Me.Height
            End With

            Return instance
        End Function

        ''' <summary>
        ''' Uses ordinal string comparison, so "10" and "10.0" are different sizes. Width is checked
        ''' before Height, and objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWidthHeightSize) As Boolean
            With objInfo
                If Width.Equals(.Width) = False Then Return False
                If Height.Equals(.Height) = False Then Return False
            End With

            Return True
        End Function

#End Region

    End Class
End Namespace
