' Bundles the common, finishing and text print settings into one object. It is copied and compared
' as a whole by delegating to each part's Copy and Equals. All three parts are created with the
' object, and SetDefault reaches only the text print part.
Option Explicit On 
Imports System.Xml.Serialization


Namespace Address.Parameter

    ''' <summary>
    ''' ジェットダイレクトの印刷設定を管理するクラス
    ''' </summary>
    <XmlType("PrintConfiguration")> _
    Public Class CPrintConfiguration

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' Each of the three parts is created eagerly, so a new configuration can be copied or
        ''' compared without null checks. Assigning Nothing to a part makes Copy and Equals throw a
        ''' NullReferenceException.
        ''' </summary>
        Private myPrintCommon As New CPrintCommon
        ''' <summary>共通印刷設定を管理するクラスを取得または設定します</summary>
        Public Property PrintCommon() As CPrintCommon
            Get
                Return myPrintCommon
            End Get
            Set(ByVal Value As CPrintCommon)
                myPrintCommon = Value
            End Set
        End Property

        Private myFinishing As New CFinishing
        ''' <summary>フィニッシング設定を管理するクラスを取得または設定します</summary>
        Public Property Finishing() As CFinishing
            Get
                Return myFinishing
            End Get
            Set(ByVal Value As CFinishing)
                myFinishing = Value
            End Set
        End Property

        Private myTextPrintInfo As New CTextPrintInfo
        ''' <summary>テキスト印刷設定を管理するクラスを取得または設定します</summary>
        Public Property TextPrintInfo() As CTextPrintInfo
            Get
                Return myTextPrintInfo
            End Get
            Set(ByVal Value As CTextPrintInfo)
                myTextPrintInfo = Value
            End Set
        End Property
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しいジェットダイレクトの印刷設定を管理するクラスのインスタンス</returns>
        Public Function Copy() As CPrintConfiguration
            Dim wkObj As New CPrintConfiguration
            With wkObj
                ' Every part is filled from its own Copy, so the result holds the parts' copies
                ' rather than this instance's part objects.
                .PrintCommon = PrintCommon.Copy()
                .Finishing = Finishing.Copy()
                .TextPrintInfo = TextPrintInfo.Copy()
            End With
            Return wkObj
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">ジェットダイレクトの印刷設定を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CPrintConfiguration) As Boolean
            With objInfo
                ' Checks the parts in order and stops at the first that differs; objInfo must not
                ' be Nothing.
                If Not PrintCommon.Equals(.PrintCommon) Then Return False
                If Not Finishing.Equals(.Finishing) Then Return False
                If Not TextPrintInfo.Equals(.TextPrintInfo) Then Return False
            End With
            Return True
        End Function
#End Region

#Region "SetDefault"
        ''' <summary>
        ''' デフォルト設定をします
        ''' </summary>
        Public Sub SetDefault()
            ' Only the text print settings are reset, in place; the common and finishing settings
            ' keep their current values.
            myTextPrintInfo.SetDefault()
        End Sub
#End Region

    End Class

End Namespace
