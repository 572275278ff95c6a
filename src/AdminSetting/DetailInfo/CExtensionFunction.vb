' Holds four feature switches as "On"/"Off" text for XML serialization, and exposes each one as a
' Boolean view. XmlSerializer writes and reads only the string properties. The Is* properties are
' marked XmlIgnore and translate between the text and True/False. Copy moves the raw strings into
' a new instance. Equals compares through the Boolean views instead, so two instances whose texts
' differ but read the same Boolean count as equal.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo
    ''' <summary>
    ''' Gives the serialized type the name ExtensionFunction instead of the class name.
    ''' </summary>
    <XmlType(TypeName:="ExtensionFunction")> _
    Public Class CExtensionFunction
#Region "プライベート変数"
        ''' <summary>
        ''' Every switch starts as "Off", not "". A new instance therefore reads False on all four
        ''' Is* properties and serializes explicit "Off" text.
        ''' </summary>
        Private myMyPanel As String = FUNC_STAUS_OFF
        Private myMyAddress As String = FUNC_STAUS_OFF
        Private myCompactXps As String = FUNC_STAUS_OFF
        Private mySearchablePdfDictionary As String = FUNC_STAUS_OFF
#End Region

#Region "定数"
        ''' <summary>
        ''' This is the only text any Is* getter treats as enabled. The match is ordinal and
        ''' case-sensitive, so "on" or "ON" reads False.
        ''' </summary>
        Private Const FUNC_STAUS_ON As String = "On"
        Private Const FUNC_STAUS_OFF As String = "Off"
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' The raw setters store any string, including Nothing, without checks. The matching Is*
        ''' getter decides how the text reads.
        ''' </summary>
        Public Property MyPanel() As String
            Get
                Return myMyPanel
            End Get
            Set(ByVal value As String)
                myMyPanel = value
            End Set
        End Property
        Public Property MyAddress() As String
            Get
                Return myMyAddress
            End Get
            Set(ByVal value As String)
                myMyAddress = value
            End Set
        End Property
        Public Property CompactXps() As String
            Get
                Return myCompactXps
            End Get
            Set(ByVal value As String)
                myCompactXps = value
            End Set


        End Property
        Public Property SearchablePdfDictionary() As String
            Get
                Return mySearchablePdfDictionary
            End Get
            Set(ByVal value As String)
                mySearchablePdfDictionary = value
            End Set
        End Property

#End Region

#Region "コンストラクタ"
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' コンストラクタ.
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Sub New()
        End Sub
#End Region

#Region "public メソッド"

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 複製処理
        ''' </summary>
        ''' <returns>複製したクラス</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Copy() As CExtensionFunction
            ' Strings are immutable, so handing the same string references to the new instance
            ' leaves it sharing no mutable state with this one.
            Dim myData As New CExtensionFunction

            With myData
                .MyPanel = Me.MyPanel
                ' Assigns the backing field directly instead of going through the MyAddress
                ' property. The setter holds no other logic, so the effect matches the other three
                ' lines.
                .myMyAddress = Me.MyAddress
                .CompactXps = Me.CompactXps
                .SearchablePdfDictionary = Me.SearchablePdfDictionary
            End With

            Return myData
        End Function

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' オブジェクト情報比較処理
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=一致 ／ False=不一致</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CExtensionFunction) As Boolean
            'MyPanel
            If Not IsMyPanel.Equals(objInfo.IsMyPanel) Then
                ' The switches are compared as Booleans, not as text. "Off" on one side and "" on
                ' the other both read False and pass, while "On" against "on" fails because "on"
                ' reads False. objInfo must not be Nothing, since its IsMyPanel is read here.
                Return False
            End If
            'MyAddress
            If Not IsMyAddress.Equals(objInfo.IsMyAddress) Then
                Return False
            End If
            'CompactXps
            If Not IsCompactXps.Equals(objInfo.IsCompactXps) Then
                Return False
            End If
            'SearchablePdfDictionary
            If Not IsSearchablePdfDictionary.Equals(objInfo.IsSearchablePdfDictionary) Then
                Return False
            End If

            ' Reaching this point means all four Boolean views agree, even if the raw strings
            ' differ, for example "" against "Off".
            Return True
        End Function

#End Region

#Region "public プロパティ"

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' MyPanel機能の使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property IsMyPanel() As Boolean
            Get
                ' Nothing or empty text reads False, so a Nothing stored through the MyPanel
                ' setter does not throw here.
                If myMyPanel Is Nothing OrElse myMyPanel.Length = 0 Then
                    Return False
                ElseIf myMyPanel.Equals(FUNC_STAUS_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Assigning a Boolean always normalizes the text to exactly "On" or "Off". After
                ' IsMyPanel = True, MyPanel serializes as "On" whatever it held before.
                If value = True Then
                    myMyPanel = FUNC_STAUS_ON
                Else
                    myMyPanel = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' My機能(アドレス)の使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property IsMyAddress() As Boolean
            Get
                If myMyAddress Is Nothing OrElse myMyAddress.Length = 0 Then
                    Return False
                ElseIf myMyAddress.Equals(FUNC_STAUS_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myMyAddress = FUNC_STAUS_ON
                Else
                    myMyAddress = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' CompactXpsの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property IsCompactXps() As Boolean
            Get
                If myCompactXps Is Nothing OrElse myCompactXps.Length = 0 Then
                    Return False
                ElseIf myCompactXps.Equals(FUNC_STAUS_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myCompactXps = FUNC_STAUS_ON
                Else
                    myCompactXps = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' SearchablePdfDictionary機能の使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property IsSearchablePdfDictionary() As Boolean
            Get
                ' Like the three getters above, this one handles Nothing and empty text before
                ' calling Equals on the field. Equals on this class therefore does not throw over
                ' a Nothing field on either side, only over a Nothing argument.
                If mySearchablePdfDictionary Is Nothing OrElse mySearchablePdfDictionary.Length = 0 Then
                    Return False
                ElseIf mySearchablePdfDictionary.Equals(FUNC_STAUS_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same normalization as the other setters. Any later read of
                ' SearchablePdfDictionary returns exactly "On" or "Off".
                If value = True Then
                    mySearchablePdfDictionary = FUNC_STAUS_ON
                Else
                    mySearchablePdfDictionary = FUNC_STAUS_OFF
                End If
            End Set
        End Property

#End Region

    End Class
End Namespace
