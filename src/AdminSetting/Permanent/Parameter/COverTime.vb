' Stores an enable flag, a password and a password-enable flag as strings, and pairs each flag
' with a Boolean view that converts to and from that same string. The Boolean views carry
' XmlIgnore, so only the string properties are serialized and each flag appears once in XML. Copy
' and Equals work only on the three string properties, which therefore hold the complete state.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter

    Public Class COverTime
        ''' <summary>
        ''' Both flags default to the text "False", so IsEnable and IsPasswordEnable read False on a
        ''' new instance without throwing.
        ''' </summary>
        Private myEnable As String = "False"
        Private myPassword As String = ""
        Private myPasswordEnable As String = CStr(False)


        ''' <summary>
        ''' Accepts any text, but IsEnable can only read values CBool understands, such as "True",
        ''' "false" or numeric text like "0". An empty or other string makes IsEnable throw
        ''' InvalidCastException.
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property


        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property

        ''' <summary>
        ''' 設定有無
        ''' </summary>
        ''' <value>Trueの場合設定あり</value>
        ''' <returns>セットされているValue(String)をBooleanに変換して返します。</returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' For example, Enable = "1" reads as True here, yet Equals still treats "1" and
                ' "True" as different values.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr writes "True" or "False", so a value set through this view always converts
                ' back cleanly.
                myEnable = CStr(Value)
            End Set
        End Property



        ''' <summary>
        ''' Uses the same string-backed scheme as Enable and is read through IsPasswordEnable.
        ''' </summary>
        Public Property PasswordEnable() As String
            Get
                Return myPasswordEnable
            End Get
            Set(ByVal Value As String)
                myPasswordEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' パスワード設定有無
        ''' </summary>
        ''' <value>Trueの場合設定あり</value>
        ''' <returns>セットされているValue(String)をBooleanに変換して返します。</returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsPasswordEnable() As Boolean
            Get
                Return CBool(myPasswordEnable)
            End Get
            Set(ByVal Value As Boolean)
                myPasswordEnable = CStr(Value)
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
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As COverTime
            ' The Boolean views need no copying because they are computed from these three
            ' strings.
            Dim objInfo As New COverTime
            With objInfo
                .Enable = Me.Enable
                .Password = Me.Password
                .PasswordEnable = Me.PasswordEnable
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As COverTime) As Boolean
            With objInfo
                ' Compares the raw text ordinally, so "true" and "True" differ even though both
                ' convert to the same Boolean. The first mismatch returns False.
                If Me.Enable.Equals(.Enable) = False Then Return False
                If Me.Password.Equals(.Password) = False Then Return False
                If Me.PasswordEnable.Equals(.PasswordEnable) = False Then Return False
            End With
            Return True
        End Function

#End Region


    End Class

End Namespace
