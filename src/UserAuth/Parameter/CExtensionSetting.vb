' Describes one extension item by id, type and name, all kept as text and serialized under the
' namespace in its XmlType attribute. The constructor starts each field empty, Copy duplicates the
' three strings into a new instance, and Equals compares them in order.
Imports System.Xml.Serialization

Namespace UserAuth.Parameter
    ''' <summary>
    ''' 拡張情報を管理するクラス
    ''' </summary>
    ''' <remarks>user_authの拡張項目設定に使用される</remarks>
    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
    Public Class CExtensionSetting
        ''' <summary>
        ''' 拡張項目id
        ''' </summary>
        ''' <remarks>拡張項目のIDを表す</remarks>
        Private myId As String

        ''' <summary>
        ''' 拡張項目タイプ
        ''' </summary>
        ''' <remarks>拡張項目のタイプを表す</remarks>
        Private myType As String

        ''' <summary>
        ''' 拡張項目名
        ''' </summary>
        ''' <remarks>拡張項目の名前を表す</remarks>
        Private myName As String

        ''' <summary>
        ''' 拡張項目idプロパティ
        ''' </summary>
        ''' <remarks>拡張項目id</remarks>
        Public Property Id() As String
            Get
                Return Me.myId
            End Get
            Set(ByVal Value As String)
                Me.myId = Value
            End Set
        End Property

        ''' <summary>
        ''' 拡張項目タイププロパティ
        ''' </summary>
        ''' <remarks>拡張項目タイプ</remarks>
        Public Property Type() As String
            Get
                ' Type is free text; no set of accepted values is checked here.
                Return Me.myType
            End Get
            Set(ByVal Value As String)
                Me.myType = Value
            End Set
        End Property

        ''' <summary>
        ''' 拡張項目名プロパティ
        ''' </summary>
        ''' <remarks>拡張項目名</remarks>
        Public Property Name() As String
            Get
                Return Me.myName
            End Get
            Set(ByVal Value As String)
                Me.myName = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()
            ' Empty strings rather than Nothing let Equals call String.Equals on a new instance
            ' without throwing.
            Me.myId = ""
            Me.myType = ""
            Me.myName = ""
        End Sub

        ''' <summary>
        ''' コピー処理
        ''' </summary>
        Public Function Copy() As CExtensionSetting
            ' The three fields are immutable strings, so the copy shares no mutable state with the
            ' original.
            Dim copyData As New CExtensionSetting
            With copyData
                .Id = Me.Id
                .Type = Me.Type
                .Name = Me.Name
            End With
            Return copyData
        End Function

        ''' <summary>
        ''' 等質性判定処理
        ''' </summary>
        ''' <param name="objInfo">比較対象CExtensionSetting</param>
        ''' <returns>判定結果</returns>
        ''' <remarks>同じ場合、True</remarks>
        Public Function Equals(ByVal objInfo As CExtensionSetting) As Boolean
            ' Ordinal, case-sensitive comparison that returns False at the first differing field,
            ' so "A" and "a" differ; objInfo must be non-Nothing.
            With objInfo
                If Not Me.Id.Equals(.Id) Then
                    Return False
                End If
                If Not Me.Type.Equals(.Type) Then
                    Return False
                End If
                If Not Me.Name.Equals(.Name) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
