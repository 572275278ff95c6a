' Placeholder for page edit settings with no fields. Its XmlType sets only a namespace, so the
' serialised type name stays the class name. Copy returns a fresh empty instance, and Equals
' treats any two instances as equal.
Option Explicit On 
Imports System.Xml.Serialization

Namespace Address.Parameter


    ''' <summary>
    ''' 面編集情報を管理するクラス
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CPageEditInfo

#Region "プロパティ"
        ' 現状、面編集情報に対するデータは無し
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しい面編集情報を管理するクラスのインスタンス</returns>
        Public Function Copy() As CPageEditInfo

            Dim wkObj As New CPageEditInfo
            With wkObj
                '保持してるデータをコピー(現状無し)

            End With

            Return wkObj

        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">面編集情報を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CPageEditInfo) As Boolean

            With objInfo
                '一つでも異なればFalseを返す
                '保持してるデータを比較(現状無し)

            End With

            ' Reached unconditionally, because the With block holds no comparisons.
            Return True

        End Function
#End Region
    End Class
End Namespace
