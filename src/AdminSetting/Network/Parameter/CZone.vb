' Holds a zone's value after a settings change (Desired) and its current value (Current) as two
' strings, with Copy producing a new instance and Equals matching both strings by ordinal
' comparison.
Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' ゾーンに関する情報を表します
    ''' </summary>
    <System.Xml.Serialization.XmlType("Zone")> _
    Public Class CZone
        '設定変更後のゾーン値
        Public Property Desired As String = ""
        '現在のゾーン値
        Public Property Current As String = ""

        ''' <summary>
        ''' インスタンスをコピーします
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CZone
            Dim objReturnObject As New CZone()

            With objReturnObject
                .Desired = Desired
                .Current = Current
            End With


            Return objReturnObject
        End Function

        ''' <summary>
        ''' インスタンスの内容が等しいかを判定します
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CZone) As Boolean
            ' objInfo and this instance's two strings must be non-null; the "" defaults keep them
            ' non-null unless Nothing is assigned.
            With objInfo
                If Desired.Equals(.Desired) = False Then
                    Return False
                ElseIf Current.Equals(.Current) = False Then
                    Return False
                End If
            End With

            Return True
        End Function
        
    End Class
End Namespace
