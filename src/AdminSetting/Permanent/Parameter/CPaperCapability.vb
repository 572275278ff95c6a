' Holds three string flags for fax original widths, each with a Boolean view that converts it
' through CBool and CStr. The Boolean views carry XmlIgnore, so only the string properties are
' serialized. The first flag starts as "True" and the other two as "False", so a fresh instance
' reports only the first width as enabled. Copy and Equals operate on the strings, not on the
' Boolean views.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter

    Public Class CPaperCapability
        ''' <summary>
        ''' These defaults must stay text that CBool accepts, because the Is properties convert them
        ''' on every read.
        ''' </summary>
        Private myFaxOriginalWidth1 As String = "True"
        Private myFaxOriginalWidth2 As String = "False"
        Private myFaxOriginalWidth3 As String = "False"

        ''' <summary>
        ''' FaxOriginalWidth1
        ''' </summary>
        ''' <value></value>
        ''' <returns>FaxOriginalWidth1</returns>
        ''' <remarks></remarks>
        Public Property FaxOriginalWidth1() As String
            Get
                Return myFaxOriginalWidth1
            End Get
            Set(ByVal Value As String)
                ' Accepts any string unchecked. Setting "" here makes IsFaxOriginalWidth1 throw
                ' InvalidCastException when it is next read.
                myFaxOriginalWidth1 = Value
            End Set
        End Property


        ''' <summary>
        ''' FaxOriginalWidth2
        ''' </summary>
        ''' <value></value>
        ''' <returns>FaxOriginalWidth2</returns>
        ''' <remarks></remarks>
        Public Property FaxOriginalWidth2() As String
            Get
                Return myFaxOriginalWidth2
            End Get
            Set(ByVal Value As String)
                ' Like the first flag, any text is stored. Only CBool-readable text keeps
                ' IsFaxOriginalWidth2 usable.
                myFaxOriginalWidth2 = Value
            End Set
        End Property


        ''' <summary>
        ''' FaxOriginalWidth3
        ''' </summary>
        ''' <value></value>
        ''' <returns>FaxOriginalWidth3</returns>
        ''' <remarks></remarks>
        Public Property FaxOriginalWidth3() As String
            Get
                Return myFaxOriginalWidth3
            End Get
            Set(ByVal Value As String)
                myFaxOriginalWidth3 = Value
            End Set
        End Property

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub


        ''' <summary>
        ''' コピー生成
        ''' </summary>
        ''' <returns>クラスのコピーを返す</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPaperCapability
            ' Copies the three strings. The Is properties derive from them and need no copy.
            Dim objInfo As New CPaperCapability
            With objInfo
                .FaxOriginalWidth1 = Me.FaxOriginalWidth1
                .FaxOriginalWidth2 = Me.FaxOriginalWidth2
                .FaxOriginalWidth3 = Me.FaxOriginalWidth3
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns>True: 一致/False: 不一致</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPaperCapability) As Boolean
            With objInfo
                ' Compares text, not truth values: "TRUE" against "True" is a mismatch even though
                ' CBool gives True for both.
                If Me.FaxOriginalWidth1.Equals(.FaxOriginalWidth1) = False Then Return False
                If Me.FaxOriginalWidth2.Equals(.FaxOriginalWidth2) = False Then Return False
                If Me.FaxOriginalWidth3.Equals(.FaxOriginalWidth3) = False Then Return False
            End With
            Return True
        End Function

#End Region

        ''' <summary>
        ''' 設定有無
        ''' </summary>
        ''' <value>Trueの場合設定あり</value>
        ''' <returns>セットされているValue(String)をBooleanに変換して返します。</returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsFaxOriginalWidth1() As Boolean
            Get
                ' CBool accepts "True" or "False" in any letter case, and numeric text such as "0"
                ' (False) or "2" (True). Any other text throws InvalidCastException.
                Return CBool(myFaxOriginalWidth1)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr yields "True" or "False", which converts back through CBool unchanged.
                myFaxOriginalWidth1 = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' 設定有無
        ''' </summary>
        ''' <value>Trueの場合設定あり</value>
        ''' <returns>セットされているValue(String)をBooleanに変換して返します。</returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsFaxOriginalWidth2() As Boolean
            Get
                Return CBool(myFaxOriginalWidth2)
            End Get
            Set(ByVal Value As Boolean)
                myFaxOriginalWidth2 = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' 設定有無
        ''' </summary>
        ''' <value>Trueの場合設定あり</value>
        ''' <returns>セットされているValue(String)をBooleanに変換して返します。</returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsFaxOriginalWidth3() As Boolean
            Get
                Return CBool(myFaxOriginalWidth3)
            End Get
            Set(ByVal Value As Boolean)
                myFaxOriginalWidth3 = CStr(Value)
            End Set
        End Property

    End Class

End Namespace
