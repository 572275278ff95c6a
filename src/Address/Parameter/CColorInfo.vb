' Holds color-processing settings: an auto-detect flag, a color mode, a bi-color choice, a gloss
' flag, a text level, and nested mono and full-color parameter objects. The two flags are stored
' as text for XML, and IsAutoInfo and IsGlossMode parse them to Booleans; Equals compares those
' parsed values. The constructor creates the nested objects, while SetDefault resets them in
' place. Copy duplicates them through their own Copy.
Namespace Address.Parameter
    ''' <summary>
    ''' [参照] ColorInfo Classを表現する
    ''' </summary>
    <System.Xml.Serialization.XmlType("ColorInfo")> _
    Public Class CColorInfo

        Public Const Color_FullColor = "FullColor"
        Public Const Color_Black = "Black"
        Public Const Color_Grayscale = "Grayscale"

        ''' <summary>[定義] 自動検出を許可するか否かを意味する値</summary>
        Private myAutoInfo As String
        ''' <summary>[定義] 処理する色情報を意味する値</summary>
        Private myMode As String
        ''' <summary>[定義] 原稿にBi-Color色があった場合の色を意味する値</summary>
        ''' <remarks>モードがBi-Colorの場合有効</remarks>
        Private myBiColor As String
        ''' <summary>[定義] フィニッシャWF/HCで用紙に光沢フィルムを挿入してコピーを行うか否かを意味する値</summary>
        Private myGlossMode As String
        ''' <summary>[定義] 文字レベルを意味する値</summary>
        ''' <remarks>方式増設でBlack/Grayscaleの場合有効</remarks>
        Private myTextLevel As String
        ''' <summary>[定義] モノカラーのパラメータを意味するインスタンス</summary>
        ''' <remarks>方式増設でBlack/Grayscaleの場合有効</remarks>
        Private myMonoColor As CMonoColor
        ''' <summary>[定義] フルカラーのパラメータを意味するインスタンス</summary>
        ''' <remarks>FullColor、自動検出(Full Color)の場合有効</remarks>
        Private myBaseColor As CBaseColor

        ''' <summary>[取得/設定] 自動検出を許可するか否かを意味する値</summary>
        <System.Xml.Serialization.XmlElement(ElementName:="Auto")> _
        Public Property AutoInfo() As String
            Get
                ' In XML the element is named Auto rather than AutoInfo.
                Return Me.myAutoInfo
            End Get
            Set(ByVal Value As String)
                Me.myAutoInfo = Value
            End Set
        End Property

        ''' <summary>[取得/設定] 処理する色情報を意味する値</summary>
        Public Property Mode() As String
            Get
                Return Me.myMode
            End Get
            Set(ByVal Value As String)
                Me.myMode = Value
            End Set
        End Property

        ''' <summary>[取得/設定] 原稿にBi-Color色があった場合の色を意味する値</summary>
        Public Property BiColor() As String
            Get
                Return Me.myBiColor
            End Get
            Set(ByVal Value As String)
                Me.myBiColor = Value
            End Set
        End Property

        ''' <summary>[取得/設定] フィニッシャWF/HCで用紙に光沢フィルムを挿入してコピーを行うか否かを意味する値</summary>
        Public Property GlossMode() As String
            Get
                Return Me.myGlossMode
            End Get
            Set(ByVal Value As String)
                Me.myGlossMode = Value
            End Set
        End Property

        ''' <summary>[取得/設定] 文字レベルを意味する値</summary>
        '''<remarks>方式増設でBlack/Grayscaleの場合有効</remarks>
        Public Property TextLevel() As String
            Get
                Return Me.myTextLevel
            End Get
            Set(ByVal Value As String)
                Me.myTextLevel = Value
            End Set
        End Property

        ''' <summary>[取得/設定] モノカラーのパラメータを意味するインスタンス</summary>
        '''<remarks>方式増設でBlack/Grayscaleの場合有効</remarks>
        Public Property MonoColor() As CMonoColor
            Get
                Return Me.myMonoColor
            End Get
            Set(ByVal Value As CMonoColor)
                Me.myMonoColor = Value
            End Set
        End Property

        ''' <summary>[取得/設定] フルカラーのパラメータを意味するインスタンス</summary>
        '''<remarks>FullColor、自動検出(Full Color)の場合有効</remarks>
        Public Property BaseColor() As CBaseColor
            Get
                Return Me.myBaseColor
            End Get
            Set(ByVal Value As CBaseColor)
                myBaseColor = Value
            End Set
        End Property

        Public Sub New()
            ' The Booleans True and False are stored here as the text "True" and "False".
            myAutoInfo = True
            myMode = Color_FullColor
            myBiColor = "Red"
            myGlossMode = False
            myTextLevel = "0"
            ' The nested objects are created here, and Copy, Equals and SetDefault all assume they
            ' are non-null.
            myMonoColor = New CMonoColor
            myBaseColor = New CBaseColor
        End Sub

        ''' <summary>[複製] パラメータインスタンスを複製する</summary>
        Public Function Copy() As CColorInfo
            Dim objInfo As New CColorInfo
            With objInfo
                .AutoInfo = Me.AutoInfo
                .Mode = Me.Mode
                .BiColor = Me.BiColor
                .GlossMode = Me.GlossMode
                .TextLevel = Me.TextLevel
                ' The nested color objects are duplicated, not shared with the source.
                .MonoColor = Me.MonoColor.Copy
                .BaseColor = Me.BaseColor.Copy
            End With
            Return objInfo
        End Function

        ''' <summary>[比較] パラメータインスタンスが一致するか検証する</summary>
        Public Overloads Function Equals(ByVal objInfo As CColorInfo) As Boolean
            With objInfo
                ' Both flags are compared after parsing, so letter case in the stored text does
                ' not matter. Text that is not Boolean-like throws.
                If Not Me.IsAutoInfo.Equals(.IsAutoInfo) Then Return False
                If Not Me.Mode.Equals(.Mode) Then Return False
                If Not Me.BiColor.Equals(.BiColor) Then Return False
                If Not Me.IsGlossMode.Equals(.IsGlossMode) Then Return False
                ' Text level is compared as text, so "0" and "00" differ.
                If Not Me.TextLevel.Equals(.TextLevel) Then Return False
                If Not Me.MonoColor.Equals(.MonoColor) Then Return False
                If Not Me.BaseColor.Equals(.BaseColor) Then Return False
            End With
            Return True
        End Function

        Public Overloads Sub SetDefault()
            ' These values must match the constructor's defaults.
            myAutoInfo = True
            myMode = Color_FullColor
            myBiColor = "Red"
            myGlossMode = False
            myTextLevel = "0"
            ' The nested objects are reset rather than replaced, so references held elsewhere stay
            ' valid.
            myMonoColor.SetDefault()
            myBaseColor.SetDefault()
        End Sub

        ''' <summary>[取得/設定] 自動検出を許可するか否かを意味する値</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAutoInfo() As Boolean
            Get
                ' CType accepts "True" or "False" in any letter case, or numeric text; anything
                ' else throws InvalidCastException.
                Return CType(Me.myAutoInfo, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me.myAutoInfo = Value
            End Set
        End Property

        ''' <summary>[取得/設定] フィニッシャWF/HCで用紙に光沢フィルムを挿入してコピーを行うか否かを意味する値</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsGlossMode() As Boolean
            Get
                Return CType(Me.myGlossMode, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                ' The Boolean is stored as "True" or "False", which is the form written to XML
                ' through GlossMode.
                Me.myGlossMode = Value
            End Set
        End Property

    End Class
End Namespace
