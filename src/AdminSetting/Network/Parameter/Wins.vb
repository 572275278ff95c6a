' Models WINS settings for XML. CWins holds the enable and auto-obtain flags as "True"/"False"
' text, a node type, and a CWinsServerList of CWinsServer entries, each with an index, a priority
' and an IP address. CWins.Copy and Equals delegate to the list, which copies and compares its
' servers element by element in order. The list is a typed wrapper over CollectionBase and also
' offers lookups by the servers' Index and Priority strings.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' Winsの情報を表します。
    ''' </summary>
    <XmlType("Wins")> _
    Public Class CWins
        Public Const WinsServerList_MAX As Integer = 2

#Region "定数定義"
        ''' <summary>
        ''' NodeType text values; a new CWins starts at WinsNodeType_B, and the NodeType setter
        ''' accepts any string.
        ''' </summary>
        Public Const WinsNodeType_B As String = "BNode"
        Public Const WinsNodeType_P As String = "PNode"
        Public Const WinsNodeType_H As String = "HNode"
        Public Const WinsNodeType_M As String = "MNode"
#End Region
#Region "変数宣言"
        '使用する設定
        Private myEnable As String = "False"
        '他装置設定優先
        Private myAutoObtainSetting As String = CStr(False)
        'WINSサーバーリスト
        Private myWinsServerList As New CWinsServerList()
        'ノードタイプ
        Private myNodeType As String = WinsNodeType_B
#End Region
#Region "プロパティ"
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Public Property AutoObtainSetting() As String
            Get
                Return myAutoObtainSetting
            End Get
            Set(ByVal Value As String)
                myAutoObtainSetting = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlArray writes the list as one wrapping element, and XmlArrayItem names each entry
        ''' Server, typed as CWinsServer. Unqualified form means these elements are not
        ''' namespace-qualified.
        ''' </summary>
        <XmlArray(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
            XmlArrayItem("Server", GetType(CWinsServer), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property WinsServerList() As CWinsServerList
            Get
                Return myWinsServerList
            End Get
            Set(ByVal Value As CWinsServerList)
                myWinsServerList = Value
            End Set
        End Property

        Public Property NodeType() As String
            Get
                Return myNodeType
            End Get
            Set(ByVal Value As String)
                myNodeType = Value
            End Set
        End Property
#End Region
#Region "独自関数群"
        Public Sub New()

        End Sub
        ''' <summary>
        ''' インスタンスをコピーします
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CWins
            Dim objReturnObject As New CWins()

            With objReturnObject
                .Enable = Enable
                .AutoObtainSetting = AutoObtainSetting
                ' WinsServerList.Copy builds a new list of copied servers, so the copy shares no
                ' CWinsServer objects with this one.
                .WinsServerList = WinsServerList.Copy()
                .NodeType = NodeType
            End With
            Return objReturnObject
        End Function
        ''' <summary>
        ''' インスタンスの内容が等しいかを判定します
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CWins) As Boolean
            ' objInfo, this instance's strings and its list must be non-null. The list comparison
            ' returns False if objInfo's list is Nothing.
            With objInfo
                If Enable.Equals(.Enable) = False Then
                    Return False
                ElseIf AutoObtainSetting.Equals(.AutoObtainSetting) = False Then
                    Return False
                ElseIf WinsServerList.Equals(.WinsServerList) = False Then
                    Return False
                ElseIf NodeType.Equals(.NodeType) = False Then
                    Return False
                End If
            End With
            Return True
        End Function
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CType to Boolean parses the text as "True" or "False" in any case, or as a
                ' number where zero is False. The default "False" reads False, and text such as ""
                ' raises InvalidCastException.
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                ' CType of a Boolean to String gives "True" or "False", the same form as the
                ' defaults.
                myEnable = CType(Value, String)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IsAutoObtainSetting() As Boolean
            Get
                Return CType(myAutoObtainSetting, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myAutoObtainSetting = CType(Value, String)
            End Set
        End Property
#End Region
    End Class
#Region "TCP/IP-DNS-WINS-Server"
    ''' <summary>
    ''' Serverの情報を表します。
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType("Server")> _
    Public Class CWinsServer
        ' 優先的に使用するWINSサーバー
        Public Const Priority_Primary As String = "Primary"
        ' 待機WINSサーバー
        Public Const Priority_Secondary As String = "Secondary"

        ''' <summary>
        ''' All three start empty. Index is a separate string key, not the server's position in the
        ''' list, and GetItemByIndex searches by it. Priority is expected to hold Priority_Primary
        ''' or Priority_Secondary.
        ''' </summary>
        Private myIndex As String = ""
        Private myPriority As String = ""
        Private myIpAddress As String = ""

        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        Public Property Priority() As String
            Get
                Return myPriority
            End Get
            Set(ByVal Value As String)
                myPriority = Value
            End Set
        End Property

        Public Property IpAddress() As String
            Get
                Return myIpAddress
            End Get
            Set(ByVal Value As String)
                myIpAddress = Value
            End Set
        End Property

        Public Sub New()

        End Sub
        ''' <summary>
        ''' インスタンスをコピーします
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CWinsServer
            Dim objReturnObject As New CWinsServer()
            With objReturnObject
                .Index = Index
                .Priority = Priority
                .IpAddress = IpAddress
            End With
            Return objReturnObject
        End Function
        ''' <summary>
        ''' インスタンスの内容が等しいかを判定します
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CWinsServer) As Boolean
            ' Ordinal comparison of Index, Priority and IpAddress in that order; all three must be
            ' non-null on this side.
            With objInfo
                If Index.Equals(.Index) = False Then
                    Return False
                ElseIf Priority.Equals(.Priority) = False Then
                    Return False
                ElseIf IpAddress.Equals(.IpAddress) = False Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
    ''' <summary>
    ''' ServerList情報の集まりを表します。
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType("ServerList")> _
    Public Class CWinsServerList
        Inherits System.Collections.CollectionBase

        <XmlElement("Server")> _
        Default Public Property Item(ByVal index As Integer) As CWinsServer
            Get
                ' The index is a zero-based list position; CollectionBase raises
                ' ArgumentOutOfRangeException outside 0 to Count-1, and the getter casts the
                ' stored object back to CWinsServer.
                Return CType(List.Item(index), CWinsServer)
            End Get
            Set(ByVal Value As CWinsServer)
                List(index) = Value
            End Set
        End Property
        ''' <summary>
        ''' Returns the position the server was stored at. IndexOf, Remove and Contains rely on
        ''' Object.Equals, which CWinsServer does not override, so they match only the same
        ''' instance, not a server with equal fields.
        ''' </summary>
        Public Function Add(ByVal value As CWinsServer) As Integer
            Return List.Add(value)
        End Function
        Public Function IndexOf(ByVal value As CWinsServer) As Integer
            Return List.IndexOf(value)
        End Function
        Public Sub Insert(ByVal index As Integer, ByVal value As CWinsServer)
            List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As CWinsServer)
            List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As CWinsServer) As Boolean
            Return List.Contains(value)
        End Function
        ''' <summary>
        ''' インスタンスをコピーします
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CWinsServerList
            Dim objReturnObject As New CWinsServerList()
            ' Each server is copied and added in the same order, so positions and Equals results
            ' carry over; an empty list yields an empty copy.
            For intCnt As Integer = 0 To Count - 1
                objReturnObject.Add(Item(intCnt).Copy())
            Next

            Return objReturnObject
        End Function
        ''' <summary>
        ''' インスタンスの内容が等しいかを判定します
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CWinsServerList) As Boolean
            ' Nothing or a different Count gives False at once. Otherwise servers are compared
            ' pairwise by position, so Primary then Secondary against Secondary then Primary
            ' compares unequal even with the same two servers.
            If objInfo Is Nothing = True Then
                Return False
            ElseIf objInfo.Count <> Count Then
                Return False
            End If
            For intCnt As Integer = 0 To Count - 1
                If objInfo.Item(intCnt).Equals(Item(intCnt)) = False Then
                    Return False
                End If
            Next
            Return True
        End Function
        ''' <summary>
        ''' 指定されたIndexを持つ CWinsServer オブジェクトを返します
        ''' </summary>
        ''' <param name="_Index"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetItemByIndex(ByVal _Index As String) As CWinsServer
            ' Linear scan. With duplicate Index values the first one in list order wins, and no
            ' match returns Nothing, which callers must check.
            For intCnt As Integer = 0 To Count - 1
                If Item(intCnt).Index = _Index Then
                    Return Item(intCnt)
                End If
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' 指定されたPriorityを持つ CWinsServer オブジェクトを返します
        ''' </summary>
        ''' <param name="_Priority"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetItemByPriority(ByVal _Priority As String) As CWinsServer
            ' Same scan on Priority; passing Priority_Primary returns the first server marked
            ' Primary, or Nothing if none is.
            For intCnt As Integer = 0 To Count - 1
                If Item(intCnt).Priority = _Priority Then
                    Return Item(intCnt)
                End If
            Next

            Return Nothing
        End Function
        
    End Class
#End Region
End Namespace
