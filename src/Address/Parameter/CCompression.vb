' Holds the compression methods a destination supports, one text field per method. MH, MR, MMR and
' JBIG are stored as "True"/"False". JPEG color and gray are stored as On/Off and use the COMMON
' constants. Each field has a Boolean view ignored by XmlSerializer, and the JPEG views translate
' between Boolean and On/Off. Equals compares the first four case-insensitively and the JPEG pair
' exactly.
Namespace Address.Parameter

    ''' <summary>
    ''' [参照] Compression Classを表現する
    ''' </summary>
    <System.Xml.Serialization.XmlType("Compression")> _
    Public Class CCompression
        ''' <summary>
        ''' The text values the two JPEG fields take. Only "On" exactly reads as true.
        ''' </summary>
        Public Const COMMON_ON = "On"
        Public Const COMMON_OFF = "Off"

        ''' <summary>[定義] MH</summary>
        Private myMh As String

        ''' <summary>[定義] MR</summary>
        Private myMr As String

        ''' <summary>[定義] MMR</summary>
        Private myMmr As String

        ''' <summary>[定義] JBIG</summary>
        Private myJbig As String

        ''' <summary>[定義] JPEG(カラー)</summary>
        Private myJpegColor As String

        ''' <summary>[定義] JPEG(グレー)</summary>
        Private myJpegGray As String

        ''' <summary>[取得/設定] MH</summary>
        Public Property Mh() As String
            Get
                Return Me.myMh
            End Get
            Set(ByVal Value As String)
                Me.myMh = Value
            End Set
        End Property

        ''' <summary>[取得/設定] MR</summary>
        Public Property Mr() As String
            Get
                Return Me.myMr
            End Get
            Set(ByVal Value As String)
                Me.myMr = Value
            End Set
        End Property

        ''' <summary>[取得/設定] MMR</summary>
        Public Property Mmr() As String
            Get
                Return Me.myMmr
            End Get
            Set(ByVal Value As String)
                Me.myMmr = Value
            End Set
        End Property

        ''' <summary>[取得/設定] JBIG</summary>
        Public Property Jbig() As String
            Get
                Return Me.myJbig
            End Get
            Set(ByVal Value As String)
                Me.myJbig = Value
            End Set
        End Property

        ''' <summary>[取得/設定] JPEG(カラー)</summary>
        Public Property JpegColor() As String
            Get
                Return Me.myJpegColor
            End Get
            Set(ByVal Value As String)
                Me.myJpegColor = Value
            End Set
        End Property

        ''' <summary>[取得/設定] JPEG(グレー)</summary>
        Public Property JpegGray() As String
            Get
                Return Me.myJpegGray
            End Get
            Set(ByVal Value As String)
                Me.myJpegGray = Value
            End Set
        End Property

        ''' <summary>[コンストラクタ]</summary>
        Public Sub New()
            ' The Boolean literals become the text "True" and "False". The JPEG fields use On/Off
            ' text instead.
            myMh = True
            myMr = False
            myMmr = False
            myJbig = False
            myJpegColor = COMMON_OFF
            myJpegGray = COMMON_OFF
        End Sub

        ''' <summary>[複製]</summary>
        Public Function Copy() As CCompression
            Dim objInfo As New CCompression
            With objInfo
                .Mh = Me.Mh
                .Mr = Me.Mr
                .Mmr = Me.Mmr
                .Jbig = Me.Jbig
                .JpegColor = Me.JpegColor
                .JpegGray = Me.JpegGray
            End With
            Return objInfo
        End Function

        ''' <summary>[比較]</summary>
        Public Overloads Function Equals(ByVal objInfo As CCompression) As Boolean
            With objInfo
                ' The four Boolean-text fields are compared upper-cased, so "true" equals "True".
                If Not Me.Mh.ToUpper.Equals(.Mh.ToUpper) Then Return False
                If Not Me.Mr.ToUpper.Equals(.Mr.ToUpper) Then Return False
                If Not Me.Mmr.ToUpper.Equals(.Mmr.ToUpper) Then Return False
                If Not Me.Jbig.ToUpper.Equals(.Jbig.ToUpper) Then Return False
                ' The JPEG fields are compared exactly, so "on" and "On" differ here.
                If Not Me.JpegColor.Equals(.JpegColor) Then Return False
                If Not Me.JpegGray.Equals(.JpegGray) Then Return False
            End With
            Return True
        End Function

        ''' <summary>[初期化]</summary>
        Public Overloads Sub SetDefault()
            myMh = True
            myMr = False
            myMmr = False
            myJbig = False
            myJpegColor = COMMON_OFF
            myJpegGray = COMMON_OFF
        End Sub

        ''' <summary>[取得/設定] MH</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsMh() As Boolean
            Get
                ' CType parses the stored text and throws InvalidCastException if it is not
                ' Boolean-like. The setter stores "True" or "False".
                Return CType(Me.myMh, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me.myMh = Value
            End Set
        End Property

        ''' <summary>[取得/設定] MR</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsMr() As Boolean
            Get
                Return CType(Me.myMr, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me.myMr = Value
            End Set
        End Property

        ''' <summary>[取得/設定] MMR</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsMmr() As Boolean
            Get
                Return CType(Me.myMmr, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me.myMmr = Value
            End Set
        End Property

        ''' <summary>[取得/設定] JBIG</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsJbig() As Boolean
            Get
                Return CType(Me.myJbig, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me.myJbig = Value
            End Set
        End Property

        ''' <summary>[取得/設定] JPEG(カラー)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsJpegColor() As Boolean
            Get
                ' A missing or empty value is treated as Off and written back, so reading this
                ' property can change the stored field.
                If Me.myJpegColor = Nothing OrElse Me.myJpegColor.Length = 0 Then
                    Me.myJpegColor = COMMON_OFF
                End If
                ' The match is case-sensitive: "on" or any other text reads as False.
                If Me.myJpegColor.Equals(COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' The Boolean is turned into the On/Off text that XmlSerializer writes through
                ' JpegColor.
                If Value Then
                    Me.myJpegColor = COMMON_ON
                Else
                    Me.myJpegColor = COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>[取得/設定] JPEG(グレー)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsJpegGray() As Boolean
            Get
                ' As with the color field, a missing or empty value is written back as Off before
                ' it is tested.
                If Me.myJpegGray = Nothing OrElse Me.myJpegGray.Length = 0 Then
                    Me.myJpegGray = COMMON_OFF
                End If
                If Me.myJpegGray.Equals(COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' True stores "On" and False stores "Off", keeping the field in the form the
                ' getter recognizes.
                If Value Then
                    Me.myJpegGray = COMMON_ON
                Else
                    Me.myJpegGray = COMMON_OFF
                End If
            End Set
        End Property
    End Class

End Namespace
