' Holds the administrator's name, extension number and address as strings, each defaulting to
' empty, with Copy building a separate instance and Equals comparing all three.
Namespace AdminSetting.Permanent
    ''' <summary>
    ''' 管理者情報を表す
    ''' </summary>
    Public Class CAdmin
        '管理者名
        Public Property Name As String = ""
        '内線番号
        Public Property InternalTelephone As String = ""
        '管理者アドレス
        Public Property Address As String = ""

        ''' <summary>
        ''' インスタンスをコピーします
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CAdmin
            Dim objReturnObject As New CAdmin()

            With objReturnObject
                .Name = Name
                .InternalTelephone = InternalTelephone
                .Address = Address
            End With


            Return objReturnObject
        End Function

        ''' <summary>
        ''' インスタンスの内容が等しいかを判定します
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CAdmin) As Boolean
            ' Ordinal, case-sensitive text comparison that stops at the first difference. objInfo
            ' and this instance's three strings must be non-null, which the "" defaults ensure
            ' until Nothing is assigned.
            With objInfo
                If Name.Equals(.Name) = False Then
                    Return False
                ElseIf InternalTelephone.Equals(.InternalTelephone) = False Then
                    Return False
                ElseIf Address.Equals(.Address) = False Then
                    Return False
                End If
            End With

            Return True
        End Function

    End Class
End Namespace
