' Groups a device capability flag with three nested capability objects, for resolution, paper and
' compression. The string constants name the values those settings use. The flag is stored as
' text, and IsIfaxCapability gives a Boolean view of it that XmlSerializer ignores. Copy and
' Equals pass down to the nested objects' own Copy and Equals. SetDefault resets the nested
' objects in place rather than replacing them, so any outside references to them stay live.
Namespace Address.Parameter

    ''' <summary>
    ''' [参照] Capability Classを表現する
    ''' </summary>
    <System.Xml.Serialization.XmlType("Capability")> _
    Public Class CCapability
        Public Const Resolution_Mmr = "MMR"
        Public Const Resolution_Mr = "MR"
        Public Const Resolution_Mh = "MH"

        Public Const Paper_A3 = "A3"
        Public Const Paper_B4 = "B4"
        Public Const Paper_A4 = "A4"

        Public Const Compression_600_600 = "600_600"
        Public Const Compression_400_400 = "400_400"
        Public Const Compression_300_300 = "300_300"
        Public Const Compression_200_200 = "200_200"
        Public Const Compression_200_100 = "200_100"


        ''' <summary>[定義] 機種定義</summary>
        Private myIfaxCapability As String

        ''' <summary>[定義] Resolution</summary>
        Private myResolutionCapability As CResolutionCapability

        ''' <summary>[定義] Paper</summary>
        Private myPaperCapability As CPaperCapability

        ''' <summary>[定義] Compression</summary>
        Private myCompression As CCompression

        ''' <summary>[取得/設定] 機種定義</summary>
        Public Property IfaxCapability() As String
            Get
                Return Me.myIfaxCapability
            End Get
            Set(ByVal Value As String)
                Me.myIfaxCapability = Value
            End Set
        End Property


        ''' <summary>[取得/設定] Resolution</summary>
        Public Property ResolutionCapability() As CResolutionCapability
            Get
                Return Me.myResolutionCapability
            End Get
            Set(ByVal Value As CResolutionCapability)
                Me.myResolutionCapability = Value
            End Set
        End Property
        ''' <summary>[取得/設定] Paper</summary>
        Public Property PaperCapability() As CPaperCapability
            Get
                Return Me.myPaperCapability
            End Get
            Set(ByVal Value As CPaperCapability)
                Me.myPaperCapability = Value
            End Set
        End Property
        ''' <summary>[取得/設定] Compression</summary>
        Public Property Compression() As CCompression
            Get
                Return Me.myCompression
            End Get
            Set(ByVal Value As CCompression)
                Me.myCompression = Value
            End Set
        End Property

        ''' <summary>[コンストラクタ]</summary>
        Public Sub New()
            ' False is stored as the text "False". Each nested capability object is created here,
            ' and SetDefault and Copy assume it exists.
            myIfaxCapability = False
            myResolutionCapability = New CResolutionCapability
            myPaperCapability = New CPaperCapability
            myCompression = New CCompression
        End Sub

        ''' <summary>[複製]</summary>
        Public Function Copy() As CCapability
            Dim objInfo As New CCapability
            With objInfo
                .IfaxCapability = Me.IfaxCapability
                ' Each nested object is duplicated through its own Copy, so the new instance
                ' shares none of them with the source.
                .ResolutionCapability = Me.ResolutionCapability.Copy
                .PaperCapability = Me.PaperCapability.Copy
                .Compression = Me.Compression.Copy
            End With
            Return objInfo
        End Function

        ''' <summary>[比較]</summary>
        Public Overloads Function Equals(ByVal objInfo As CCapability) As Boolean
            With objInfo
                ' The flag text is compared upper-cased, so "true" equals "True". The nested parts
                ' use their own Equals.
                If Not Me.IfaxCapability.ToUpper.Equals(.IfaxCapability.ToUpper) Then Return False
                If Not Me.ResolutionCapability.Equals(.ResolutionCapability) Then Return False
                If Not Me.PaperCapability.Equals(.PaperCapability) Then Return False
                If Not Me.Compression.Equals(.Compression) Then Return False
            End With
            Return True
        End Function

        ''' <summary>[初期化]</summary>
        Public Overloads Sub SetDefault()
            myIfaxCapability = False
            ' Resets the nested objects in place, which fails with a NullReferenceException if a
            ' setter has put Nothing in one of them.
            myResolutionCapability.SetDefault()
            myPaperCapability.SetDefault()
            myCompression.SetDefault()
        End Sub

        ''' <summary>[取得/設定] 機種定義</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsIfaxCapability() As Boolean
            Get
                ' CType parses the text, and text that is not Boolean-like throws
                ' InvalidCastException. The setter stores "True" or "False".
                Return CType(Me.myIfaxCapability, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me.myIfaxCapability = Value
            End Set
        End Property
    End Class

End Namespace
