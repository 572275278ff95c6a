' Stores one Active Directory domain slot as three strings: an index, an entry flag and the domain
' name, each starting from a non-Nothing default. Copy duplicates the three strings, and Equals
' compares them in order, returning False at the first difference.
Namespace UserAuth.Parameter
    <Xml.Serialization.XmlType("ActiveDirectoryDomainInfo")> _
    Public Class CActiveDirectoryDomainInfo


#Region "フィールド"
        ''' <summary>
        ''' All three values are kept as text. The constructor sets them to "1", "False" and an
        ''' empty string.
        ''' </summary>
        Private myIndex As String
        Private myEntry As String
        Private myActiveDirectoryDomain As String
#End Region


#Region "プロパティ"
        Property Index As String
            Get
                Return Me.myIndex
            End Get
            Set(ByVal value As String)
                Me.myIndex = value
            End Set
        End Property

        Property Entry As String
            Get
                Return Me.myEntry
            End Get
            Set(ByVal value As String)
                Me.myEntry = value
            End Set
        End Property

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
            myIndex = "1"   '初期値
            myEntry = "False"   '初期値
            myActiveDirectoryDomain = ""    '初期値　未設定があると情報表示がクラッシュする　項目をSetdefault = ""に設定
        End Sub

        ''' <summary>
        ''' インスタンス複製
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CActiveDirectoryDomainInfo
            ' The new instance's defaults are overwritten by all three values from this instance.
            Dim infoimpl As New CActiveDirectoryDomainInfo

            With infoimpl
                .Index = Me.Index
                .Entry = Me.Entry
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
        Public Function Equals(ByVal objInfo As CActiveDirectoryDomainInfo) As Boolean
            With objInfo
                ' String.Equals is ordinal and case-sensitive, so "False" and "false" count as
                ' different. objInfo must not be Nothing.
                If Not Me.Index.Equals(.Index) Then
                    Return False
                End If
                If Not Me.Entry.Equals(.Entry) Then
                    Return False
                End If
                If Not Me.ActiveDirectoryDomain.Equals(.ActiveDirectoryDomain) Then
                    Return False
                End If
            End With

            Return True
        End Function
#End Region
    End Class

End Namespace
