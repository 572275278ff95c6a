' Holds an installed marker and a capacity as two strings, serialized under the type name Memory.
' There is no Boolean view, so callers read and write the text directly. Copy duplicates both
' strings into a new instance. Equals compares them ordinally and case-sensitively, returning
' False at the first difference.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' メモリ情報
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------
    <XmlType(TypeName:="Memory")> _
    Public Class CMemory
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 搭載有無識別子
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myInstalled As String = ""
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 容量
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myCapacity As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 搭載有無識別子プロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Property Installed() As String
            Get
                Return myInstalled
            End Get
            Set(ByVal Value As String)
                ' Stored without checks, and any text is accepted. Keep it non-Nothing, because
                ' Equals calls Installed.Equals on this side.
                myInstalled = Value
            End Set
        End Property
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 容量プロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Property Capacity() As String
            Get
                Return myCapacity
            End Get
            Set(ByVal Value As String)
                ' Same storage rule as Installed. The text is never parsed, so any unit or format
                ' the caller chooses is kept as written.
                myCapacity = Value
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Sub New()
        End Sub

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 複製処理
        ''' </summary>
        ''' <returns>複製したクラス</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Copy() As CMemory
            ' Strings are immutable, so sharing the two references gives a copy that shares no
            ' mutable state with this instance.
            Dim myData As New CMemory

            With myData
                .Installed = Installed
                .Capacity = Capacity
            End With

            Return myData
        End Function

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' オブジェクト情報比較処理
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=一致 ／ False=不一致</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CMemory) As Boolean
            ' Ordinal, case-sensitive comparison, so "1" and "True" count as different values.
            ' objInfo must not be Nothing, and this side's Installed must not be Nothing either,
            ' since Equals is called on it.
            If Not Installed.Equals(objInfo.Installed) Then
                Return False
            End If
            ' Capacity is compared as text, so "512" and "0512" are unequal even if they denote
            ' the same amount.
            If Not Capacity.Equals(objInfo.Capacity) Then
                Return False
            End If

            Return True
        End Function
    End Class
End Namespace
