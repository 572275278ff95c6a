' Groups IKE settings serialized as Ike: a CIkeInfoList, an effective time and a Diffie-Hellman
' group name. Copy deep-copies the list through its own Copy and copies the two strings. Equals
' compares the list first, then the two strings.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="Ike")> _
    Public Class CIke

#Region "Constant"
        ''' <summary>Diffie-Hellman Group Group1</summary>
        Public Const DiffieHellmanGroup_Group1 As String = "Group1"

        ''' <summary>Diffie-Hellman Group Group2</summary>
        Public Const DiffieHellmanGroup_Group2 As String = "Group2"

#End Region

        ''' <summary>
        ''' Starts as an empty list so Copy and Equals have an object to call on a new instance.
        ''' </summary>
        Private myIkeInfoList As New CIkeInfoList
        Public Property IkeInfoList() As CIkeInfoList
            Get
                Return myIkeInfoList
            End Get
            Set(ByVal Value As CIkeInfoList)
                myIkeInfoList = Value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to the text "28800"; it is stored and compared as a string, not as a number.
        ''' </summary>
        Private myEffectiveTime As String = "28800"
        Public Property EffectiveTime() As String
            Get
                Return myEffectiveTime
            End Get
            Set(ByVal Value As String)
                myEffectiveTime = Value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to Group2. The two constants above name the groups defined here, but the setter
        ''' stores any string without checking it against them.
        ''' </summary>
        Private myDiffieHellmanGroup As String = DiffieHellmanGroup_Group2
        Public Property DiffieHellmanGroup() As String
            Get
                Return myDiffieHellmanGroup
            End Get
            Set(ByVal Value As String)
                myDiffieHellmanGroup = Value
            End Set
        End Property

#Region "Method"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks>初期化</remarks>
        Public Sub New()

        End Sub


        Public Function Copy() As CIke
            Dim dst As New CIke

            With dst
                .IkeInfoList = Me.IkeInfoList.Copy
                .EffectiveTime = Me.EffectiveTime
                .DiffieHellmanGroup = Me.DiffieHellmanGroup
            End With

            Return dst

        End Function

        ''' <summary>
        ''' Returns at the first difference, comparing the info list before the effective time and
        ''' group name. The strings are compared ordinally, so "group2" does not equal
        ''' DiffieHellmanGroup_Group2.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIke) As Boolean
            With objInfo
                If Me.IkeInfoList.Equals(.IkeInfoList) = False Then Return False
                If Me.EffectiveTime.Equals(.EffectiveTime) = False Then Return False
                If Me.DiffieHellmanGroup.Equals(.DiffieHellmanGroup) = False Then Return False
            End With

            Return True
        End Function

#End Region
    End Class
End Namespace
