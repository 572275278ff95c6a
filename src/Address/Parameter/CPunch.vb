' Holds punch settings (enable, hole count and direction) as three strings for XML under the type
' name Punch. Copy and Equals cover exactly these three fields. There is no SetDefault, so the
' empty-string initialisers are the only defaults.
Option Explicit On 
Imports System.Xml.Serialization

Namespace Address.Parameter

    ''' <summary>
    ''' パンチ情報を管理するクラス
    ''' </summary>
    <XmlType("Punch")> _
    Public Class CPunch

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' Unlike the Enable text in CPageStamp, this one starts empty and has no Boolean view, so
        ''' it is compared as plain text.
        ''' </summary>
        Private myEnable As String = ""
        ''' <summary>有効無効を取得または設定します</summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' The hole count is kept as text; it is not parsed or range-checked here.
        ''' </summary>
        Private myHole As String = ""
        ''' <summary>穴の数を取得または設定します</summary>
        Public Property Hole() As String
            Get
                Return myHole
            End Get
            Set(ByVal Value As String)
                myHole = Value
            End Set
        End Property

        Private myDirection As String = ""
        ''' <summary>パンチの方向を取得または設定します</summary>
        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal Value As String)
                myDirection = Value
            End Set
        End Property
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しいパンチ情報を管理するクラスのインスタンス</returns>
        Public Function Copy() As CPunch
            ' Strings are immutable, so assigning them gives a full copy.
            Dim wkObj As New CPunch
            With wkObj
                .Enable = Enable
                .Hole = Hole
                .Direction = Direction
            End With
            Return wkObj
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">パンチ情報を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CPunch) As Boolean
            With objInfo
                ' Ordinal and case-sensitive, stopping at the first difference; objInfo and every
                ' field must be non-Nothing.
                If Not Enable.Equals(.Enable) Then Return False
                If Not Hole.Equals(.Hole) Then Return False
                If Not Direction.Equals(.Direction) Then Return False
            End With
            Return True
        End Function
#End Region

    End Class
End Namespace
