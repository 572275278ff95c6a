' Holds two text settings for a print output tray, an auto value and a tray identifier, as an
' XML-serialisable object under the type name OutputTrayInfo. Copy builds an independent instance
' field by field, and Equals compares the same two fields, so a field added later has to be added
' to both.
Option Explicit On 
Imports System.Xml.Serialization

Namespace Address.Parameter

    ''' <summary>
    ''' 印刷先情報を管理するクラス
    ''' </summary>
    <XmlType("OutputTrayInfo")> _
    Public Class COutputTrayInfo
#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"

        ''' <summary>
        ''' Starts as an empty string rather than Nothing, so Equals can call String.Equals on it
        ''' without a null check; the tray identifier below follows the same rule.
        ''' </summary>
        Private myAuto As String = ""
        ''' <summary>Auto情報を取得または設定します</summary>
        Public Property AutoInfo() As String
            Get
                Return myAuto
            End Get
            Set(ByVal Value As String)
                myAuto = Value
            End Set
        End Property

        Private myOutputTrayID As String = ""
        ''' <summary>OutputTrayID情報を取得または設定します</summary>
        Public Property OutputTrayID() As String
            Get
                Return myOutputTrayID
            End Get
            Set(ByVal Value As String)
                myOutputTrayID = Value
            End Set
        End Property
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しい印刷先情報を管理するクラスのインスタンス</returns>
        Public Function Copy() As COutputTrayInfo
            Dim wkObj As New COutputTrayInfo
            With wkObj
                .AutoInfo = AutoInfo
                .OutputTrayID = OutputTrayID
            End With
            Return wkObj
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">印刷先情報を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As COutputTrayInfo) As Boolean
            ' objInfo must not be Nothing. Comparison is ordinal and case-sensitive, so "Auto" and
            ' "auto" count as different.
            With objInfo
                If Not AutoInfo.Equals(.AutoInfo) Then Return False
                If Not OutputTrayID.Equals(.OutputTrayID) Then Return False
            End With
            Return True
        End Function
#End Region
    End Class
End Namespace
