' Holds the hole-punch settings as XML-serializable parameters: an on/off flag, a nested
' CDirection, a width and a margin size, all strings apart from the direction. The constructor
' gives every member a non-null start value, which Copy and Equals depend on. Copy builds a fresh
' instance and duplicates the nested direction through its own Copy. Equals compares the fields in
' order and stops at the first difference.
Namespace Address.Parameter
    ''' <summary>
    ''' 穴あけデータ
    ''' </summary>
    <System.Xml.Serialization.XmlType("BindCreate")> _
    Public Class CBindCreate


        ''' <summary>
        ''' 穴あけON/OFFするか
        ''' </summary>
        Private myEnable As String

        ''' <summary>
        ''' 用紙方向
        ''' </summary>
        Private myDirection As CDirection

        ''' <summary>
        ''' 穴位置PosX
        ''' </summary>
        Private myWidth As String

        ''' <summary>
        ''' 余白幅サイズ
        ''' </summary>
        Private myReduceShift As String

        ''' <summary>
        ''' [取得/設定] Pearl 穴あけON/OFFするか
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
        ''' [取得/設定] 用紙方向
        ''' </summary>
        Public Property Direction() As CDirection
            Get
                Return Me.myDirection
            End Get
            Set(ByVal value As CDirection)
                Me.myDirection = value
            End Set
        End Property
        ''' <summary>
        ''' [取得/設定] 穴位置PosX
        ''' </summary>
        Public Property Width() As String
            Get
                Return Me.myWidth
            End Get
            Set(ByVal value As String)
                Me.myWidth = value
            End Set
        End Property
        ''' <summary>
        ''' [取得/設定] 余白幅サイズ
        ''' </summary>
        Public Property ReduceShift() As String
            Get
                Return Me.myReduceShift
            End Get
            Set(ByVal value As String)
                Me.myReduceShift = value
            End Set
        End Property

        ''' <summary>
        ''' [構築] 穴あけデータインスタンスを構築します。
        ''' </summary>
        Public Sub New()
            ' Empty strings and a new CDirection keep every member non-null, so Equals can call
            ' .Equals on a freshly built instance without a NullReferenceException.
            myEnable = ""
            myDirection = New CDirection()
            myWidth = ""
            myReduceShift = ""


        End Sub

        ''' <summary>
        ''' [複製] 
        ''' </summary>
        Public Function Copy() As CBindCreate
            Dim objInfo As New CBindCreate
            With objInfo
                .Enable = Me.Enable
                ' Direction goes through CDirection.Copy, so the duplicate gets its own direction
                ' object instead of a reference to the source's.
                .Direction = Me.Direction.Copy
                .Width = Me.Width
                .ReduceShift = Me.ReduceShift
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' [比較] 
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBindCreate) As Boolean
            ' objInfo must not be Nothing, and neither object may hold a Nothing string. Text
            ' comparison is ordinal and case-sensitive. This is an Overloads method, not an
            ' override, so Object.Equals and hashing still use reference identity.
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Direction.Equals(.Direction) Then Return False
                If Not Me.Width.Equals(.Width) Then Return False
                If Not Me.ReduceShift.Equals(.ReduceShift) Then Return False
            End With
            Return True
        End Function

    End Class
End Namespace
