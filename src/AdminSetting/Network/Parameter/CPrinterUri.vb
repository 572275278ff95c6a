' Holds one printer URI entry, an index and the URI text, serialized under the name PrinterUri.
' Copy makes a separate instance with both values, and Equals compares them. CPrinterUriList finds
' entries by the Index text.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PrinterUri")> Public Class CPrinterUri
#Region "Member"

        Private myIndex As String = ""
        ''' <summary>
        ''' The URI is kept as plain text; nothing here parses or checks it.
        ''' </summary>
        Private myUri As String = ""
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

        Public Property Uri() As String
            Get
                Return myUri
            End Get
            Set(ByVal value As String)
                myUri = value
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
        Public Function Copy() As CPrinterUri
            'クラスのインスタンスを作成
            Dim objInfo As New CPrinterUri
            With objInfo
                .Index = Me.Index
                .Uri = Me.Uri
            End With
            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPrinterUri) As Boolean
            ' The argument must not be Nothing. The comparison is ordinal, so URIs that differ
            ' only in letter case are unequal.
            With objInfo
                If Not Me.Index.Equals(.Index) Then
                    Return False
                End If
                If Not Me.Uri.Equals(.Uri) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

    End Class
End Namespace
