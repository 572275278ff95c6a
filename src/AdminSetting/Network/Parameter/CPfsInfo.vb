' Holds one entry of a PFS settings list: index, entry flag, forward secrecy switch, address,
' pre-shared key and capsule mode, all as strings that XmlSerializer writes under the name
' PfsInfo. Two XmlIgnore properties turn the Entry and PerfectForwardSecrecy text into Booleans.
' CPfsInfoList reads IsEntry, Address, PreSharedKey and CapsuleMode to decide whether entries are
' in use and whether addresses repeat. Copy and Equals cover the same six fields.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PfsInfo")> Public Class CPfsInfo
#Region "Member"
        Private myIndex As String = ""
        ''' <summary>
        ''' The defaults describe an unused entry: Entry is "False" and forward secrecy and capsule
        ''' mode are "Off". CPfsInfoList.IsAllDisable counts an entry as disabled when IsEntry is
        ''' False, or when its key and address are empty and CapsuleMode is still CapsuleMode_Off.
        ''' </summary>
        Private myEntry As String = "False"
        Private myPerfectForwardSecrecy As String = "Off"
        Private myAddress As String = ""
        Private myPreSharedKey As String = ""
        Private myCapsuleMode As String = "Off"
#End Region

#Region "Const"
        'Capsule Mode
        Public Const CapsuleMode_Off As String = "Off"
        Public Const CapsuleMode_Tunnel As String = "Tunnel"
        ''' <summary>
        ''' The CapsuleMode setter does not check values against these three names. A new entry
        ''' starts at CapsuleMode_Off.
        ''' </summary>
        Public Const CapsuleMode_TransPort As String = "TransPort"

        'Perfect Forward Secrecy
        Private Const PerfectForwardSecrecy_On As String = "On"
        Private Const PerfectForwardSecrecy_Off As String = "Off"
#End Region

#Region "Property (Delivery from Server)"
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal value As String)
                myIndex = value
            End Set
        End Property

        Public Property Entry() As String
            Get
                Return myEntry
            End Get
            Set(ByVal value As String)
                myEntry = value
            End Set
        End Property

        Public Property PerfectForwardSecrecy() As String
            Get
                Return myPerfectForwardSecrecy
            End Get
            Set(ByVal value As String)
                myPerfectForwardSecrecy = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return myAddress
            End Get
            Set(ByVal value As String)
                myAddress = value
            End Set
        End Property

        Public Property PreSharedKey() As String
            Get
                Return myPreSharedKey
            End Get
            Set(ByVal value As String)
                myPreSharedKey = value
            End Set
        End Property

        Public Property CapsuleMode() As String
            Get
                Return myCapsuleMode
            End Get
            Set(ByVal value As String)
                myCapsuleMode = value
            End Set
        End Property

#End Region
#Region "Methods"
        ''' <summary>
        ''' Set Item
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub
#End Region

#Region "Function"
        'コピー
        Public Function Copy() As CPfsInfo
            'クラスのインスタンスを作成
            Dim objInfo As New CPfsInfo
            With objInfo
                .Index = Me.Index
                .Entry = Me.Entry
                .PerfectForwardSecrecy = Me.PerfectForwardSecrecy
                .Address = Me.Address
                .PreSharedKey = Me.PreSharedKey
                .CapsuleMode = Me.CapsuleMode
            End With
            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPfsInfo) As Boolean
            ' The argument must not be Nothing. Fields are compared ordinally with String.Equals,
            ' and the first difference returns False.
            With objInfo
                If Not Me.Index.Equals(.Index) Then
                    Return False
                End If
                If Not Me.Entry.Equals(.Entry) Then
                    Return False
                End If
                If Not Me.PerfectForwardSecrecy.Equals(.PerfectForwardSecrecy) Then
                    Return False
                End If
                If Not Me.Address.Equals(.Address) Then
                    Return False
                End If
                If Not Me.PreSharedKey.Equals(.PreSharedKey) Then
                    Return False
                End If
                If Not Me.CapsuleMode.Equals(.CapsuleMode) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

#Region "Property (Deserialization from XML)"
        <XmlIgnore()> Public Property IsEntry() As Boolean
            Get
                ' CBool accepts "True" or "False" in any case, or a number. Empty or other text
                ' raises InvalidCastException.
                Return CBool(myEntry)
            End Get
            Set(ByVal value As Boolean)
                Me.myEntry = CStr(value)
            End Set
        End Property

        <XmlIgnore()> Public Property IsPerfectForwardSecrecy() As Boolean
            Get
                Dim retValue As Boolean
                ' Only the exact text "On" reads as True. "Off", the empty string or any other
                ' value reads as False.
                If (Me.myPerfectForwardSecrecy = PerfectForwardSecrecy_On) Then
                    retValue = True
                Else
                    retValue = False
                End If

                Return retValue
            End Get
            Set(ByVal value As Boolean)
                ' The setter writes only "On" or "Off", so a value set here always reads back
                ' unchanged.
                If value Then
                    Me.myPerfectForwardSecrecy = PerfectForwardSecrecy_On
                Else
                    Me.myPerfectForwardSecrecy = PerfectForwardSecrecy_Off
                End If
            End Set
        End Property

#End Region

    End Class
End Namespace
