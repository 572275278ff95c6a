' Stands for overlay settings that carry no data yet, serialised under the XML type name Overlay.
' Copy and Equals keep the same shape as the other parameter classes, so callers can copy and
' compare it alongside them.
Option Explicit On
Imports System.Xml.Serialization

Namespace Address.Parameter
    ''' <summary>
    ''' 重ね字情報を管理するクラス
    ''' </summary>
    <XmlType("Overlay")> Public Class COverlay


#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"

        ' 現状、重ね字情報に対するデータは無し

#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>コピーした新しい重ね字情報を管理するクラスのインスタンス</returns>
        Public Function Copy() As COverlay

            Dim wkSource As New COverlay

            ' 保持しているデータもコピー(現状は無し)


            Return wkSource

        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">重ね字情報を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As COverlay) As Boolean

            ' With nothing to compare, any two instances are reported equal and True is always
            ' returned.
            With objInfo
                '一つでも異なっていればFalseを返す

                ' 現状はデータなし

            End With

            Return True

        End Function
#End Region

    End Class
End Namespace
