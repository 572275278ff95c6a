' Holds one community entry (an index, a community name and an access right) as strings for
' XmlSerializer under the type name Community. All three fields start empty. Copy clones them
' field by field, and Equals compares them in order, returning False at the first mismatch.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' Community
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="Community")> _
    Public Class CCommunity

#Region "変数"
        ''' <summary>
        ''' A textual key compared exactly by Equals.
        ''' </summary>
        Private myIndex As String
        Private myCommunityName As String
        Private myAccessRight As String
#End Region

#Region "定数"
        ''' <summary>
        ''' アクセス権
        ''' </summary>
        ''' <remarks></remarks>
        Public Const AccessRight_ReadWrite As String = "ReadWrite"
        ''' <summary>
        ''' The access-right values defined here. The property itself accepts any string, and the
        ''' constructor leaves it empty, which matches neither constant.
        ''' </summary>
        Public Const AccessRight_ReadOnly As String = "ReadOnly"
#End Region

#Region "インデクサ"
        ''' <summary>
        ''' インデックス
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' コミュニティ名
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CommunityName() As String
            Get
                Return myCommunityName
            End Get
            Set(ByVal Value As String)
                myCommunityName = Value
            End Set
        End Property

        ''' <summary>
        ''' アクセス権
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AccessRight() As String
            Get
                Return myAccessRight
            End Get
            Set(ByVal Value As String)
                myAccessRight = Value
            End Set
        End Property

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' デフォルトコンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            myIndex = ""
            myCommunityName = ""
            ' A new entry has no access right until a caller sets one of the constants.
            myAccessRight = ""
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CCommunity
            ' Every field is a string, so the clone is independent of the source.
            Dim buf As New CCommunity
            With buf
                .Index = Index
                .CommunityName = CommunityName
                .AccessRight = AccessRight
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CCommunity) As Boolean
            With objInfo
                ' Ordinal, case-sensitive comparison, so "readonly" does not match the "ReadOnly"
                ' of AccessRight_ReadOnly. This object's fields must not be Nothing.
                If Index.Equals(.Index) = False Then Return False
                If CommunityName.Equals(.CommunityName) = False Then Return False
                If AccessRight.Equals(.AccessRight) = False Then Return False
            End With
            ' Reached only when index, name and access right all match.
            Return True
        End Function

#End Region

    End Class
End Namespace
