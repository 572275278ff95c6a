' Holds one AutoConfig entry (an index, a name and an enable flag) as strings for XmlSerializer
' under the type name AutoConfig. The flag is stored as "True"/"False" text and exposed as a
' Boolean through IsEnable. Copy clones the three strings, and Equals compares them in order,
' stopping at the first difference.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' AutoConfig（MACアドレス）
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="AutoConfig")> _
    Public Class CAutoConfig
#Region "変数"
        ''' <summary>
        ''' A textual key compared exactly in Equals, so "1" and "01" count as different.
        ''' </summary>
        Private myIndex As String
        Private myName As String
        ''' <summary>
        ''' Starts as "False". IsEnable reads it with CBool, so it has to hold text CBool can parse.
        ''' </summary>
        Private myEnable As String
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
        ''' 名前
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property

        ''' <summary>
        ''' 有効/無効
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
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
            myName = ""
            ' A new entry starts disabled.
            myEnable = "False"
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CAutoConfig
            ' All fields are strings, so this field-by-field copy is already a fully independent
            ' clone.
            Dim buf As New CAutoConfig
            With buf
                .Index = Index
                .Name = Name
                .Enable = Enable
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CAutoConfig) As Boolean
            With objInfo
                ' Ordinal comparison. This object's fields must be non-Nothing; the constructor
                ' guarantees that until a caller assigns Nothing.
                If Index.Equals(.Index) = False Then Return False
                If Name.Equals(.Name) = False Then Return False
                If Enable.Equals(.Enable) = False Then Return False
            End With
            Return True
        End Function

#End Region

#Region "非表示"

        ''' <summary>
        ''' 有効/無効
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool accepts "True" or "False" in any case, and numbers. Text such as "On"
                ' throws InvalidCastException.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' Writes exactly "True" or "False", so Equals afterwards sees the normalised text.
                myEnable = CStr(Value)
            End Set
        End Property

#End Region

    End Class
End Namespace
