' Holds the MyPanelConnect and MySpoolConnect settings as serialized text and exposes each through
' an XmlIgnore Boolean view over the same field. The views read "On" in any letter case as True
' and write back "On" or "Off", so a Boolean set also normalizes the text. CSystemConnection nests
' one of these and calls its Copy and Equals.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' データオブジェクト用クラス
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <XmlType(TypeName:="ConnectApplication")> _
    Public Class CConnectApplication

#Region "定数定義"
        Private Const COMMON_ON As String = "On"
        ''' <summary>
        ''' Written by the setters for False. The getters never look for it, so any text other than
        ''' some casing of "On" reads False.
        ''' </summary>
        Private Const COMMON_OFF As String = "Off"
#End Region

#Region "フィールド定義"
        ''' <summary>
        ''' Both fields start empty, which the views read as False.
        ''' </summary>
        Dim myMyPanelConnect As String = ""
        Dim myMySpoolConnect As String = ""
#End Region

#Region "パブリックプロパティ"
        ''' <summary>MyPanelConnect設定状態</summary>
        Public Property MyPanelConnect() As String
            Get
                Return myMyPanelConnect
            End Get
            Set(ByVal _value As String)
                myMyPanelConnect = _value
            End Set
        End Property

        ''' <summary>MySpoolConnect設定状態</summary>
        Public Property MySpoolConnect() As String
            Get
                Return myMySpoolConnect
            End Get
            Set(ByVal _value As String)
                myMySpoolConnect = _value
            End Set
        End Property
#End Region

#Region "非シリアライズプロパティ"

        ''' <summary>MyPanelConnect設定状態</summary>
        <XmlIgnore()> _
        Public Property IsMyPanelConnect() As Boolean
            Get
                ' Nothing or empty returns False before ToUpper is reached, since ToUpper cannot
                ' be called on Nothing.
                If (myMyPanelConnect Is Nothing OrElse myMyPanelConnect.Length = 0) Then
                    Return False
                End If

                ' Both sides are upper-cased, so "on", "ON" and "On" read True, while "True" or
                ' "1" read False.
                If (myMyPanelConnect.ToUpper().Equals(COMMON_ON.ToUpper())) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal _value As Boolean)
                ' Always writes "On" or "Off". A value read in as "ON" becomes "On" after setting
                ' True, which Equals then sees as a change.
                If (_value) Then
                    myMyPanelConnect = COMMON_ON
                Else
                    myMyPanelConnect = COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>MySpoolConnect設定状態</summary>
        <XmlIgnore()> _
        Public Property IsMySpoolConnect() As Boolean
            Get
                ' Same rule as IsMyPanelConnect: Nothing or empty is False, then a
                ' case-insensitive match with "On".
                If (myMySpoolConnect Is Nothing OrElse myMySpoolConnect.Length = 0) Then
                    Return False
                End If

                If (myMySpoolConnect.ToUpper().Equals(COMMON_ON.ToUpper())) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal _value As Boolean)
                If (_value) Then
                    myMySpoolConnect = COMMON_ON
                Else
                    myMySpoolConnect = COMMON_OFF
                End If
            End Set
        End Property

#End Region


#Region "パブリックメソッド"
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns>コピーオブジェクト</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Copy() As CConnectApplication
            Dim objInfo As New CConnectApplication
            With objInfo
                ' Copies the raw text, not the Boolean view, so casing such as "ON" survives in
                ' the copy.
                .MyPanelConnect = MyPanelConnect
                .MySpoolConnect = MySpoolConnect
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
        Public Function Equals(ByVal objInfo As CConnectApplication) As Boolean
            ' objInfo and this instance's two values must not be Nothing. Raw text is compared
            ' ordinally and case-sensitively, so "ON" and "On" differ even though both views read
            ' True.
            With objInfo
                If (Not MyPanelConnect.Equals(.MyPanelConnect)) Then Return False
                If (Not MySpoolConnect.Equals(.MySpoolConnect)) Then Return False
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
