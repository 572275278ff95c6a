' Holds a box's display name and ID as strings, with defaults of an empty name and ID "0". Copy
' and Equals work field by field. GetKeyString builds a lookup key from the name only.
Namespace Address.Parameter


    ''' <summary>
    ''' [参照] BoxModeを表現する
    ''' </summary>
    <System.Xml.Serialization.XmlType("BoxMode")> _
    Public Class CBoxMode
        ''' <summary>[定義]Box 名称を表す文字列</summary>
        Private myName As String
        ''' <summary>[定義]Box ID</summary>
        Private myBoxID As String

        ''' <summary>[取得/設定]Box 名称を表す文字列</summary>
        Public Property Name() As String
            Get
                Return Me.myName
            End Get
            Set(ByVal Value As String)
                Me.myName = Value
            End Set
        End Property

        ''' <summary>[取得/設定] ID情報</summary>
        Public Property BoxID() As String
            Get
                Return Me.myBoxID
            End Get
            Set(ByVal Value As String)
                Me.myBoxID = Value
            End Set
        End Property

        ''' <summary>[コンストラクタ]</summary>
        Public Sub New()
            myName = ""
            ' The ID defaults to the text "0", not to a number or an empty string.
            myBoxID = "0"
        End Sub

        ''' <summary>[複製]</summary>
        Public Function Copy() As CBoxMode
            Dim objInfo As New CBoxMode
            With objInfo
                .Name = Me.Name
                .BoxID = Me.BoxID
            End With
            Return objInfo
        End Function

        ''' <summary>[比較]</summary>
        Public Overloads Function Equals(ByVal objInfo As CBoxMode) As Boolean
            With objInfo
                ' Both Name and BoxID must match exactly. objInfo must not be Nothing.
                If Not Me.Name.Equals(.Name) Then Return False
                If Not Me.BoxID.Equals(.BoxID) Then Return False
            End With
            Return True
        End Function

        ''' <summary>[既定値を設定]</summary>
        Public Overloads Sub SetDefault()
            myName = ""
            myBoxID = "0"
        End Sub

        ''' <summary>[キーを取得]</summary>
        Public Overloads Function GetKeyString() As String
            ' The key ignores BoxID, so two boxes with the same name and different IDs produce the
            ' same key. For example, Name "Scan" gives "Scan" followed by CR LF.
            Dim ret As System.Text.StringBuilder = New System.Text.StringBuilder()
            ret.Append(myName)
            ret.Append(vbCrLf)
            Return ret.ToString()
        End Function
    End Class
End Namespace
