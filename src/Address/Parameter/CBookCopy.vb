' Holds the book-copy settings: an enabled flag kept as text, a copy type and a binding side, each
' chosen from the public constants. XmlSerializer writes the three string properties; IsEnable is
' ignored by the serializer and gives a Boolean view of the same field. The constructor and
' SetDefault write identical defaults. Copy duplicates the fields, and Equals compares the parsed
' flag plus the two strings.
Namespace Address.Parameter
    <System.Xml.Serialization.XmlType("BookCopy")> _
    Public Class CBookCopy

        Public Const Type_Book = "Book"
        Public Const Type_Divide = "Divide"
        Public Const Type_FrontCover = "FrontCover"
        Public Const Type_FrontRearCover = "FrontRearCover"

        Public Const Bind_Left = "LeftBind"
        Public Const Bind_Right = "RightBind"

        ''' <summary>
        ''' 有効、無効
        ''' </summary>
        Private myEnable As String

        ''' <summary>
        ''' 複写タイプ
        ''' </summary>
        Private myBookCopyType As String

        ''' <summary>
        ''' 左綴じ、右綴じ
        ''' </summary>
        Private myBind As String

        ''' <summary>
        ''' [get/set] 有効、無効
        ''' </summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal value As String)
                Me.myEnable = value
            End Set
        End Property

        ''' <summary>
        ''' [get/set] 複写タイプ
        ''' </summary>
        Public Property BookCopyType() As String
            Get
                Return Me.myBookCopyType
            End Get
            Set(ByVal value As String)
                Me.myBookCopyType = value
            End Set
        End Property

        ''' <summary>
        ''' [get/set] 左綴じ、右綴じ
        ''' </summary>
        Public Property Bind() As String
            Get
                Return Me.myBind
            End Get
            Set(ByVal value As String)
                Me.myBind = value
            End Set
        End Property

        ''' <summary>
        ''' [コンストラクタ]
        ''' </summary>
        Public Sub New()
            ' Assigning the Boolean False to a String field stores the text "False", which
            ' IsEnable can later parse back.
            Me.myEnable = False
            Me.myBookCopyType = Type_Divide
            Me.myBind = Bind_Left
        End Sub

        ''' <summary>
        ''' [複製]
        ''' </summary>
        Public Function Copy() As CBookCopy
            Dim objInfo As New CBookCopy
            With objInfo
                .Enable = Me.Enable
                .BookCopyType = Me.BookCopyType
                .Bind = Me.Bind
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' [比較]
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBookCopy) As Boolean
            With objInfo
                ' The flag is compared through IsEnable after parsing, so "true" and "True" count
                ' as equal. Text that cannot be parsed as a Boolean throws here.
                If Not Me.IsEnable.Equals(.IsEnable) Then Return False
                If Not Me.BookCopyType.Equals(.BookCopyType) Then Return False
                If Not Me.Bind.Equals(.Bind) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' [表紙複写]初期化
        ''' </summary>
        Public Sub SetDefault()
            ' Must stay in step with the constructor defaults: disabled, Divide, left binding.
            Me.myEnable = False
            Me.myBookCopyType = Type_Divide
            Me.myBind = Bind_Left
        End Sub

        ''' <summary>
        ''' [取得/設定] 有効、無効
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CType parses the stored text: "True" and "False" in any letter case work, and
                ' text that is neither a Boolean nor a number throws InvalidCastException.
                Return CType(Me.myEnable, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                ' The Boolean is converted to the text "True" or "False", which is the form
                ' XmlSerializer writes through Enable.
                Me.myEnable = Value
            End Set
        End Property
    End Class
End Namespace
