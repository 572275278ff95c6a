' Holds two string booklet settings, a booklet value and a binding direction, and places the XML
' type in its own namespace. Both fields start as empty strings, so even a new instance can be
' compared. Copy creates a field-by-field duplicate, and Equals compares the two strings exactly.
' No SetDefault is defined.
Namespace Address.Parameter
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CBookletMode

        ''' <summary>[定義] ブックレット</summary>
        Private myBooklet As String = ""
        ''' <summary>[定義] 綴じ方向</summary>
        Private myBindDirection As String = ""

        ''' <summary>[取得/設定] ブックレット</summary>
        Public Property Booklet() As String
            Get
                Return Me.myBooklet
            End Get
            Set(ByVal Value As String)
                Me.myBooklet = Value
            End Set
        End Property


        ''' <summary>[取得/設定] 綴じ方向</summary>
        Public Property BindDirection() As String
            Get
                Return Me.myBindDirection
            End Get
            Set(ByVal Value As String)
                Me.myBindDirection = Value
            End Set
        End Property

        ''' <summary>[複製] パラメータインスタンスを複製する</summary>
        Public Function Copy() As CBookletMode
            Dim objInfo As New CBookletMode
            With objInfo
                .Booklet = Me.Booklet
                .BindDirection = Me.BindDirection
            End With
            Return objInfo
        End Function

        ''' <summary>[比較] パラメータインスタンスが一致するか検証する</summary>
        Public Overloads Function Equals(ByVal objInfo As CBookletMode) As Boolean
            With objInfo
                ' The comparison is ordinal and case-sensitive. Passing Nothing, or a property
                ' that was set to Nothing, throws a NullReferenceException.
                If Not Me.Booklet.Equals(.Booklet) Then Return False
                If Not Me.BindDirection.Equals(.BindDirection) Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
