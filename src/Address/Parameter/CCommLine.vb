' Holds a communication-line choice as two stored values: an auto-detect flag kept as text, and a
' line name. XmlSerializer writes AutoInfo, under the element name Auto, and Line. The ignored
' CommLine property merges the two into one value in which None means auto-detect. Copy and Equals
' work on the stored pair, and the constructor and SetDefault both set manual mode on Line1.
Namespace Address.Parameter
    ''' <summary>
    ''' [参照]CommLineを表現する
    ''' </summary>
    <System.Xml.Serialization.XmlType("CommLine")> _
    Public Class CCommLine
        Public Const CommLineNone = "None"
        Public Const CommLine1 = "Line1"
        Public Const CommLine2 = "Line2"

        ''' <summary>[定義]機器情報検出を許可するか否かを意味する値</summary>
        Private myAutoInfo As String

        ''' <summary>[定義]ラインを意味する値</summary>
        Private myLine As String

        ''' <summary>[取得/設定]機器情報検出を許可するか否かを意味する値</summary>
        <System.Xml.Serialization.XmlElement(ElementName:="Auto")> _
        Public Property AutoInfo() As String
            Get
                Return Me.myAutoInfo
            End Get
            Set(ByVal Value As String)
                Me.myAutoInfo = Value
            End Set
        End Property

        ''' <summary>[取得/設定]ラインを意味する値</summary>
        Public Property Line() As String
            Get
                Return Me.myLine
            End Get
            Set(ByVal Value As String)
                Me.myLine = Value
            End Set
        End Property

        ''' <summary>[構築]</summary>
        Public Sub New()
            ' Defaults to manual mode with Line1. SetDefault repeats these values.
            myAutoInfo = False
            myLine = CommLine1
        End Sub

        ''' <summary>[複製] パラメータインスタンスを複製する</summary>
        Public Function Copy() As CCommLine
            Dim objInfo As New CCommLine
            With objInfo
                .AutoInfo = Me.AutoInfo
                .Line = Me.Line
            End With
            Return objInfo
        End Function

        ''' <summary>[比較] パラメータインスタンスが一致するか検証する</summary>
        Public Overloads Function Equals(ByVal objInfo As CCommLine) As Boolean
            With objInfo
                ' The flag text is compared upper-cased, so "False" equals "FALSE". Line is
                ' compared exactly.
                If Not Me.AutoInfo.ToUpper.Equals(.AutoInfo.ToUpper) Then Return False
                If Not Me.Line.Equals(.Line) Then Return False
            End With
            Return True
        End Function
        ''' <summary>[取得/設定]機器情報検出を許可するか否かを意味する値</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAutoInfo() As Boolean
            Get
                Return CType(Me.myAutoInfo, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                Me.myAutoInfo = Value
            End Set
        End Property

        ''' <summary>[取得/設定]Pearl Line </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property CommLine() As String
            Get
                ' When auto-detect is on, the stored line is ignored and None is reported. For
                ' example, AutoInfo "True" with Line "Line2" reads as None.
                If CType(Me.myAutoInfo, Boolean) = True Then
                    Return CommLineNone
                End If
                ' A stored line other than Line1 or Line2, such as text read from XML, also reads
                ' as None.
                Select Case Me.myLine
                    Case CommLine1, CommLine2
                        Return Me.myLine
                    Case Else
                        Return CommLineNone
                End Select
            End Get
            Set(ByVal Value As String)
                ' None turns on auto-detect and resets the line to Line1. Any value other than the
                ' three constants falls through and leaves both fields unchanged.
                Select Case Value
                    Case CommLineNone
                        myAutoInfo = True
                        Me.myLine = CommLine1
                    ' Picking a specific line turns auto-detect off, so a later read returns that
                    ' line.
                    Case CommLine1, CommLine2
                        Me.myAutoInfo = False
                        Me.myLine = Value
                End Select
            End Set
        End Property


        ''' <summary>[設定]各パラメータのデフォルト値を設定します。</summary>
        Public Sub SetDefault()
            ' Must stay in step with the constructor defaults.
            myAutoInfo = False
            myLine = CommLine1
        End Sub

    End Class
End Namespace
