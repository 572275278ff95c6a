' Holds the PrefixSuffix and MobilePrint support text together with a nested CConnectApplication,
' and adds XmlIgnore Boolean views that read "On" as True and write "On" or "Off". Copy and Equals
' pass through to the nested object's own Copy and Equals, so a copy does not share the
' CConnectApplication instance with its original.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' データオブジェクト用クラス（ConnectApplication機能情報）
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Class CSystemConnection

#Region "定数定義"
        Private Const COMMON_ON As String = "On"
        ''' <summary>
        ''' Written by the Boolean setters for False. The getters treat it as False, as they do any
        ''' text other than exactly "On".
        ''' </summary>
        Private Const COMMON_OFF As String = "Off"
#End Region

#Region "フィールド定義"
        Dim myPrefixSuffix As String = ""
        Dim myMobilePrint As String = ""
        ''' <summary>
        ''' Created with each instance, so Copy and Equals find an object here unless the property
        ''' is set to Nothing, in which case both throw NullReferenceException.
        ''' </summary>
        Dim myConnectApplication As New Parameter.CConnectApplication      ' ConnectApplication機能詳細情報
#End Region

#Region "パブリックプロパティ"

        ''' <summary>PrefixSuffix 対応状態</summary>
        Public Property PrefixSuffix() As String
            Get
                Return myPrefixSuffix
            End Get
            Set(ByVal _value As String)
                myPrefixSuffix = _value
            End Set
        End Property

        ''' <summary>MobilePrint 対応状態</summary>
        Public Property MobilePrint() As String
            Get
                Return myMobilePrint
            End Get
            Set(ByVal _value As String)
                myMobilePrint = _value
            End Set
        End Property

        ''' <summary>ConnectApplication機能対応状況</summary>
        Public Property ConnectApplication() As Parameter.CConnectApplication
            Get
                Return myConnectApplication
            End Get
            Set(ByVal _value As Parameter.CConnectApplication)
                myConnectApplication = _value
            End Set
        End Property

#Region "ノンシリアライズプロパティ"

        ''' <summary>PrefixSuffix 対応状態</summary>
        <XmlIgnore()> _
        Public Property IsPrefixSuffix() As Boolean
            Get
                ' Nothing or empty reads False. After that the match is ordinal and
                ' case-sensitive, so "On" is True and "ON" is False, unlike the case-insensitive
                ' views in CConnectApplication.
                If (myPrefixSuffix Is Nothing OrElse myPrefixSuffix.Length = 0) Then
                    Return False
                End If

                If (myPrefixSuffix.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal _value As Boolean)
                If (_value) Then
                    myPrefixSuffix = COMMON_ON
                Else
                    myPrefixSuffix = COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>MobilePrint 対応状態</summary>
        <XmlIgnore()> _
        Public Property IsMobilePrint() As Boolean
            Get
                ' Same rule as IsPrefixSuffix: only the exact text "On" reads True.
                If (myMobilePrint Is Nothing OrElse myMobilePrint.Length = 0) Then
                    Return False
                End If

                If (myMobilePrint.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal _value As Boolean)
                If (_value) Then
                    myMobilePrint = COMMON_ON
                Else
                    myMobilePrint = COMMON_OFF
                End If
            End Set
        End Property

#End Region ' ノンシリアライズプロパティ

#End Region

#Region "パブリックメソッド"
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns>コピーオブジェクト</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Copy() As CSystemConnection
            Dim objInfo As New CSystemConnection
            With objInfo
                .PrefixSuffix = PrefixSuffix
                .MobilePrint = MobilePrint
                ' Calls CConnectApplication.Copy to build a new nested object, so later changes to
                ' the copy's ConnectApplication leave the original untouched.
                .ConnectApplication = ConnectApplication.Copy
            End With
            Return objInfo
        End Function

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' イコールチェック
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True:同じ   False:異なる</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CSystemConnection) As Boolean
            ' objInfo must not be Nothing, and neither may this instance's PrefixSuffix,
            ' MobilePrint and ConnectApplication. Text is compared ordinally and case-sensitively.
            With objInfo
                If (Not PrefixSuffix.Equals(.PrefixSuffix)) Then Return False
                If (Not MobilePrint.Equals(.MobilePrint)) Then Return False
                ' Delegates to CConnectApplication.Equals, which compares its two raw text fields.
                If (Not ConnectApplication.Equals(.ConnectApplication)) Then Return False
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
