' Holds seven string settings as a plain data object for XmlSerializer, each kept in a private
' field that starts as an empty string and is exposed through a public read/write property so the
' serializer can reach it. Copy builds a new instance field by field. Equals checks the same seven
' fields in the same order and returns False at the first mismatch, so a copy can later be
' compared with its source to tell whether any value was changed.
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter
''' -----------------------------------------------------
''' <summary>
''' 田御９『Ｋ丼ｂムㇵメル
''' </summary>
''' <remarks>
''' XmlSerializer を使って serialize するためのクラスです．
''' XmlSerializer は public なフィールドとプロパティしか処理しません．
''' </remarks>
''' -----------------------------------------------------
Public Class CFaxDisplay
    ''' <summary>表示</summary>
    Private myDisplay As String = ""
    ''' <summary>
    ''' Every field starts as "" rather than Nothing, and Equals relies on that. It calls
    ''' String.Equals on this instance's values and would throw NullReferenceException if a property
    ''' had been set to Nothing.
    ''' </summary>
    Public Property Display() As String
        Get
            Return Me.myDisplay
        End Get
        Set(ByVal Value As String)
            Me.myDisplay = Value
        End Set
    End Property
    ''' <summary>検索キー/深い単語</summary>
    Private mySearchKey As String = ""
    Public Property SearchKey() As String
        Get
            Return Me.mySearchKey
        End Get
        Set(ByVal Value As String)
            Me.mySearchKey = Value
        End Set
    End Property
    ''' <summary>よく使う</summary>
    Private myWellUse As String = ""
    Public Property WellUse() As String
        Get
            Return Me.myWellUse
        End Get
        Set(ByVal Value As String)
            Me.myWellUse = Value
        End Set
    End Property
    ''' <summary>ページ</summary>
    Private myPage As String = ""
    Public Property Page() As String
        Get
            Return Me.myPage
        End Get
        Set(ByVal Value As String)
            Me.myPage = Value
        End Set
    End Property
    ''' <summary>アドレスタイプ  ※FAX設定の場合</summary>
    Private myAddressType As String = ""
    Public Property AddressType() As String
        Get
            Return Me.myAddressType
        End Get
        Set(ByVal Value As String)
            Me.myAddressType = Value
        End Set
    End Property
    ''' <summary>宛先表ページ自動変更（受領時）</summary>
    Private myAutoChangeReceiveDisplay As String = ""
    Public Property AutoChangeReceiveDisplay() As String
        Get
            Return Me.myAutoChangeReceiveDisplay
        End Get
        Set(ByVal Value As String)
            Me.myAutoChangeReceiveDisplay = Value
        End Set
    End Property
    ''' <summary>宛先表ページ自動変更（送信時）</summary>
    Private myAutoChangeSendDisplay As String = ""
    Public Property AutoChangeSendDisplay() As String
        Get
            Return Me.myAutoChangeSendDisplay
        End Get
        Set(ByVal Value As String)
            Me.myAutoChangeSendDisplay = Value
        End Set
    End Property
    ''' <summary>
    ''' Copy処理
    ''' </summary>
    Public Function Copy() As CFaxDisplay
        ' Every value is an immutable string, so assigning it leaves nothing that one instance
        ' could change in the other, and the copy is independent of this one.
        Dim objInfo As New CFaxDisplay
        With objInfo
            .Display = Me.Display
            .SearchKey = Me.SearchKey
            .WellUse = Me.WellUse
            .Page = Me.Page
            .AddressType = Me.AddressType
            .AutoChangeReceiveDisplay = Me.AutoChangeReceiveDisplay
            .AutoChangeSendDisplay = Me.AutoChangeSendDisplay
        End With
        Return objInfo
    End Function
    ''' <summary>
    ''' Equals処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CFaxDisplay) As Boolean
        ' This overloads Object.Equals for a CFaxDisplay argument but does not override it, so
        ' collections and Object.Equals still compare by reference. String.Equals is ordinal and
        ' case-sensitive, so "ON" and "On" differ. Passing Nothing throws at the first property
        ' access.
        If Not Me.Display.Equals(objInfo.Display) Then
            Return False
        End If
        If Not Me.SearchKey.Equals(objInfo.SearchKey) Then
            Return False
        End If
        If Not Me.WellUse.Equals(objInfo.WellUse) Then
            Return False
        End If
        If Not Me.Page.Equals(objInfo.Page) Then
            Return False
        End If
        If Not Me.AddressType.Equals(objInfo.AddressType) Then
            Return False
        End If
        If Not Me.AutoChangeReceiveDisplay.Equals(objInfo.AutoChangeReceiveDisplay) Then
            Return False
        End If
        If Not Me.AutoChangeSendDisplay.Equals(objInfo.AutoChangeSendDisplay) Then
            Return False
        End If
        Return True
    End Function
End Class
End Namespace
