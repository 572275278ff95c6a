' Holds a port entry, an index and a port number both kept as text, which XmlSerializer writes
' under the name Port. Copy makes a separate instance with the same two values, and Equals
' compares them.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="Port")> Public Class CPort
#Region "Member"

        Private myIndex As String = ""
        ''' <summary>
        ''' Because the port is a string, nothing here checks its range or form. "080" and "80" are
        ''' different values to Equals.
        ''' </summary>
        Private myPortNo As String = ""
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

        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal value As String)
                myPortNo = value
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
        Public Function Copy() As CPort
            'クラスのインスタンスを作成
            Dim objInfo As New CPort
            With objInfo
                .Index = Me.Index
                .PortNo = Me.PortNo
            End With
            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPort) As Boolean
            ' The argument must not be Nothing. The comparison is ordinal and stops at the first
            ' differing field.
            With objInfo
                If Not Me.Index.Equals(.Index) Then
                    Return False
                End If
                If Not Me.PortNo.Equals(.PortNo) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

    End Class
End Namespace
