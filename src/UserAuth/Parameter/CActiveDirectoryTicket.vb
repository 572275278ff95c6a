' Holds a reusable time as text, starting empty, with Copy and Equals over that single value.
Namespace UserAuth.Parameter
    <Xml.Serialization.XmlType("ActiveDirectoryTicket")> _
    Public Class CActiveDirectoryTicket

#Region "フィールド"
        ''' <summary>
        ''' Kept as a string, so no unit or range is enforced in this class.
        ''' </summary>
        Private myReusableTime As String
#End Region


#Region "プロパティ"
        Property ReusableTime As String
            Get
                Return Me.myReusableTime
            End Get
            Set(ByVal value As String)
                Me.myReusableTime = value
            End Set
        End Property
#End Region


#Region "メソッド"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            myReusableTime = ""   '初期値
        End Sub

        ''' <summary>
        ''' インスタンス複製
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CActiveDirectoryTicket
            Dim infoimpl As New CActiveDirectoryTicket

            With infoimpl
                .ReusableTime = Me.ReusableTime
            End With

            Return infoimpl
        End Function

        ''' <summary>
        ''' 同一判定
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CActiveDirectoryTicket) As Boolean
            With objInfo
                ' The comparison is ordinal on the text, so "10" and "010" count as different
                ' values.
                If Not Me.ReusableTime.Equals(.ReusableTime) Then
                    Return False
                End If
            End With

            Return True
        End Function
#End Region
    End Class

End Namespace
