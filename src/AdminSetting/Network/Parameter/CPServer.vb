' Holds one server entry of the network settings as strings plus a nested queue list, which
' XmlSerializer writes and reads under the type name PServer. The public read/write properties are
' serialized. IsPasswordEnable is excluded from XML and only converts the PasswordEnable text to
' and from Boolean. Copy builds a new instance field by field, and Equals checks the same ten
' fields in the same order, so a new field must be added to both. CPServerList holds these
' instances and finds them by their Index text.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' The XmlType name, not the class name, appears in serialized XML. Renaming the class leaves
    ''' stored documents readable, but changing this string does not.
    ''' </summary>
    <XmlType(TypeName:="PServer")> Public Class CPServer

#Region "Member"
        ''' <summary>
        ''' Every string field starts empty rather than Nothing. Equals relies on this, because it
        ''' calls String.Equals on this instance's values without a check.
        ''' </summary>
        Private myIndex As String = ""
        Private myMode As String = ""
        Private myName As String = ""
        Private myPassword As String = ""
        Private myFileServer As String = ""
        Private myTree As String = ""
        Private myContext As String = ""
        Private myQueueScanRate As String = ""
        Private myQueueList As New CPServerQueueList
        ''' <summary>
        ''' The flag is kept as text. CStr(False) gives "False", the same form the IsPasswordEnable
        ''' setter writes, so default and assigned values compare alike in Equals.
        ''' </summary>
        Private myPasswordEnable As String = CStr(False)
#End Region

#Region "Const"
        ''' <summary>
        ''' Nds is not supported SMB
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Mode_Nds As String = "Nds"
        ''' <summary>
        ''' Mode_Nds and Mode_Both are the only named Mode values here. The Mode setter accepts any
        ''' text, and a new instance starts with an empty Mode.
        ''' </summary>
        Public Const Mode_Both As String = "Both"
#End Region

#Region "Property"
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal value As String)
                myIndex = value
            End Set
        End Property

        Public Property Mode() As String
            Get
                Return myMode
            End Get
            Set(ByVal value As String)
                myMode = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal value As String)
                myName = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal value As String)
                myPassword = value
            End Set
        End Property

        Public Property FileServer() As String
            Get
                Return myFileServer
            End Get
            Set(ByVal value As String)
                myFileServer = value
            End Set
        End Property

        Public Property Tree() As String
            Get
                Return myTree
            End Get
            Set(ByVal value As String)
                myTree = value
            End Set
        End Property

        Public Property Context() As String
            Get
                Return myContext
            End Get
            Set(ByVal value As String)
                myContext = value
            End Set
        End Property

        Public Property QueueScanRate() As String
            Get
                Return myQueueScanRate
            End Get
            Set(ByVal value As String)
                myQueueScanRate = value
            End Set
        End Property

        Public Property QueueList() As CPServerQueueList
            Get
                Return myQueueList
            End Get
            Set(ByVal value As CPServerQueueList)
                myQueueList = value
            End Set
        End Property

        Public Property PasswordEnable() As String
            Get
                Return myPasswordEnable
            End Get
            Set(ByVal value As String)
                myPasswordEnable = value
            End Set
        End Property
#End Region

#Region "Function"
        ''' <summary>
        ''' Constructor
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        'コピー
        Public Function Copy() As CPServer
            'クラスのインスタンスを作成
            Dim objInfo As New CPServer
            With objInfo
                .Index = Me.Index
                .Mode = Me.Mode
                .Name = Me.Name
                .Password = Me.Password
                .FileServer = Me.FileServer
                .Tree = Me.Tree
                .Context = Me.Context
                .QueueScanRate = Me.QueueScanRate
                ' QueueList is the one member that is not a string. It is taken from
                ' QueueList.Copy() rather than assigned, so the copy does not hold the original's
                ' list reference.
                .QueueList = Me.QueueList.Copy()
                .PasswordEnable = Me.PasswordEnable
            End With
            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPServer) As Boolean
            ' The argument must not be Nothing, because its members are read without a check.
            ' String.Equals is ordinal, so "true" and "True" in PasswordEnable differ even though
            ' IsPasswordEnable reads both as True. Being Overloads, not Overrides, this method is
            ' not what Equals(Object) callers such as CPServerList.Contains use.
            With objInfo
                If Not Me.Index.Equals(.Index) Then
                    Return False
                End If
                If Not Me.Mode.Equals(.Mode) Then
                    Return False
                End If
                If Not Me.Name.Equals(.Name) Then
                    Return False
                End If
                If Not Me.Password.Equals(.Password) Then
                    Return False
                End If
                If Not Me.FileServer.Equals(.FileServer) Then
                    Return False
                End If
                If Not Me.Tree.Equals(.Tree) Then
                    Return False
                End If
                If Not Me.Context.Equals(.Context) Then
                    Return False
                End If
                If Not Me.QueueScanRate.Equals(.QueueScanRate) Then
                    Return False
                End If
                If Not Me.QueueList.Equals(.QueueList) Then
                    Return False
                End If
                If Not Me.PasswordEnable.Equals(.PasswordEnable) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

#Region "Property (Deserialization from XML)"
        ''' <summary>
        ''' Get and Set IsPasswordEnable (PasswordEnable)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> Public Property IsPasswordEnable() As Boolean
            Get
                ' CBool parses the stored text. "True" or "False" in any letter case works, and so
                ' does a number such as "1". Empty or other text raises InvalidCastException.
                Return CBool(myPasswordEnable)
            End Get
            Set(ByVal value As Boolean)
                ' CStr writes "True" or "False", which CBool always reads back.
                Me.myPasswordEnable = CStr(value)
            End Set
        End Property
#End Region

    End Class

End Namespace
