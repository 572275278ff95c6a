' Holds report-sending settings: an enable flag kept as the text "False" by default, a
' destination, a send time and a nested CReportItem. Copy and Equals handle the three strings
' directly and hand the nested item to its own Copy and Equals.
Namespace AdminSetting.Permanent
    ''' <summary>
    ''' レポート送信に関わる情報を表す
    ''' </summary>
    Public Class CAlert
        '有効フラグ
        Public Property Enable As String = "False"
        'レポート送信先
        Public Property ReportAddress As String = ""
        'レポート送信時刻
        Public Property ReportTime As String = ""
        '送信項目一覧
        Public Property ReportItem As Parameter.CReportItem = New Parameter.CReportItem()
        
        ''' <summary>
        ''' インスタンスをコピーします
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CAlert
            Dim objReturnObject As New CAlert()

            With objReturnObject
                .Enable = Enable
                .ReportAddress = ReportAddress
                .ReportTime = ReportTime
                ' Calls ReportItem.Copy instead of assigning the reference, so the new CAlert gets
                ' whatever CReportItem that method returns rather than this instance's object.
                .ReportItem = ReportItem.Copy()
            End With


            Return objReturnObject
        End Function

        ''' <summary>
        ''' インスタンスの内容が等しいかを判定します
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CAlert) As Boolean
            ' Enable is compared as text, so "false" and "False" differ here. objInfo and this
            ' instance's values, including ReportItem, must be non-null.
            With objInfo
                If Enable.Equals(.Enable) = False Then
                    Return False
                ElseIf ReportAddress.Equals(.ReportAddress) = False Then
                    Return False
                ElseIf ReportTime.Equals(.ReportTime) = False Then
                    Return False
                ElseIf ReportItem.Equals(.ReportItem) = False Then
                    Return False
                End If
            End With

            Return True
        End Function
        
    End Class
End Namespace
