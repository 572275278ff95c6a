' Groups a horizontal and a vertical position offset, serialised as PositionAdjust. It forwards
' Copy, Equals and SetDefault to each part, so callers such as CPageStamp can treat the pair as
' one value. Both parts are created with the object, and these methods rely on them not being
' Nothing.
Option Explicit On
Imports System.Xml.Serialization

Namespace Address.Parameter

    ''' <summary>
    ''' 印字位置の微調整情報を管理するクラス
    ''' </summary>
    <XmlType("PositionAdjust")> _
    Public Class CPositionAdjust

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        Private myHorizontal As New CHorizontal
        ''' <summary>水平情報を取得または設定します</summary>
        Public Property Horizontal() As CHorizontal
            Get
                Return myHorizontal
            End Get
            Set(ByVal Value As CHorizontal)
                myHorizontal = Value
            End Set
        End Property

        Private myVertical As New CVertical
        ''' <summary>垂直情報を取得または設定します</summary>
        Public Property Vertical() As CVertical
            Get
                Return myVertical
            End Get
            Set(ByVal Value As CVertical)
                myVertical = Value
            End Set
        End Property
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しい印字位置の微調整情報を管理するクラスのインスタンス</returns>
        Public Function Copy() As CPositionAdjust

            ' Each part is copied through its own Copy, so the new object does not share its part
            ' objects with this one.
            Dim wkObj As New CPositionAdjust
            With wkObj
                '保持してるデータをコピー
                .Horizontal = Horizontal.Copy()
                .Vertical = Vertical.Copy()
            End With

            Return wkObj

        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">印字位置の微調整情報を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CPositionAdjust) As Boolean

            ' objInfo must not be Nothing. The horizontal part is checked first, and a mismatch
            ' returns False without checking the vertical part.
            With objInfo
                '一つでも異なればFalseを返す
                If Not Horizontal.Equals(.Horizontal) Then Return False
                If Not Vertical.Equals(.Vertical) Then Return False
            End With

            Return True

        End Function
#End Region

#Region "SetDefault"
        ''' <summary>
        ''' デフォルト設定をします
        ''' </summary>
        Public Sub SetDefault()
            ' Resets the existing part objects in place rather than creating new ones.
            myHorizontal.SetDefault()
            myVertical.SetDefault()
        End Sub
#End Region

    End Class
End Namespace
