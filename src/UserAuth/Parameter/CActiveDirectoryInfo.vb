' Wraps a single Active Directory domain name as a string that starts empty, with Copy and Equals
' over that one value.
Namespace UserAuth.Parameter
    <Xml.Serialization.XmlType("ActiveDirectoryInfo")> _
    Public Class CActiveDirectoryInfo


#Region "フィールド"
        Private myActiveDirectoryDomain As String
#End Region


#Region "プロパティ"
        Property ActiveDirectoryDomain As String
            Get
                Return Me.myActiveDirectoryDomain
            End Get
            Set(ByVal value As String)
                Me.myActiveDirectoryDomain = value
            End Set
        End Property
#End Region


#Region "メソッド"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            myActiveDirectoryDomain = ""   '初期値　未設定があると情報表示がクラッシュする　項目をSetdefault = ""に設定
        End Sub

        ''' <summary>
        ''' インスタンス複製
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CActiveDirectoryInfo
            ' Returns a new instance carrying the same domain text.
            Dim infoimpl As New CActiveDirectoryInfo

            With infoimpl
                .ActiveDirectoryDomain = Me.ActiveDirectoryDomain
            End With

            Return infoimpl
        End Function

        ''' <summary>
        ''' 同一判定
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CActiveDirectoryInfo) As Boolean
            With objInfo
                ' The comparison is ordinal and case-sensitive, so names that differ only in case
                ' are not equal. objInfo must not be Nothing.
                If Not Me.ActiveDirectoryDomain.Equals(.ActiveDirectoryDomain) Then
                    Return False
                End If
            End With

            Return True
        End Function
#End Region
    End Class

End Namespace
