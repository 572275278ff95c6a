' Represents LPR queue entries, and an ordered list of them, for XML serialization. Each entry
' holds an index, an enable flag stored as "True"/"False" text, and a queue name. CLprQueueList
' wraps CollectionBase, copying entries one by one through CLprQueue.Copy and comparing lists
' position by position through CLprQueue.Equals.
Namespace AdminSetting.Network.Parameter


    ''' <summary>
    ''' LPRキューを格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CLprQueue

        '機能：Index
        '型： String
        '　数： 
        Private myIndex As String = ""

        '機能：追加キュー名使用
        '型： Boolean
        '　数： 
        Private myEnable As String = CStr(False)

        '機能：追加キュー名
        '　型： String
        '　数： 
        Private myName As String = ""

        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored as text, starting as "False". Equals compares it exactly, so "False" and "false"
        ''' count as different.
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' All three properties are immutable strings, so the copy shares no state that a later
        ''' change could affect.
        ''' </summary>
        Public Function Copy() As CLprQueue
            Dim objInfo As New CLprQueue
            With objInfo
                .Index = Index
                .Enable = Enable
                .Name = Name
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' Compares Index, Enable and Name as ordinal strings and returns at the first difference,
        ''' and objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLprQueue) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then
                    Return False
                End If
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If Me.Name.Equals(.Name) = False Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class

    ''' <summary>
    ''' LPRQueue情報のリストを格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("QueueList")> _
    Public Class CLprQueueList
        Inherits System.Collections.CollectionBase


        Public Sub New()

        End Sub

        ''' <summary>
        ''' Gives list items the XML element name Queue, and the getter casts stored objects back to
        ''' CLprQueue.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="Queue")> _
        Public Default Property Item(ByVal index As Integer) As CLprQueue
            Get
                Return CType(List(index), CLprQueue)
            End Get
            Set(ByVal Value As CLprQueue)
                List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CLprQueue) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' Matching goes through Object.Equals, which CLprQueue leaves as reference equality, so
        ''' only the same instance is found.
        ''' </summary>
        Public Function IndexOf(ByVal value As CLprQueue) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CLprQueue)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CLprQueue)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CLprQueue) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Builds a new list of per-entry copies in the same order.
        ''' </summary>
        Public Function Copy() As CLprQueueList
            Dim target As New CLprQueueList
            For i As Integer = 0 To Count - 1
                target.Add(Me.Item(i).Copy)
            Next
            Return target
        End Function

        ''' <summary>
        ''' Nothing or a different count gives False. Otherwise entries are compared by position, so
        ''' the same queues in another order are unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLprQueueList) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Count Then
                Return False
            End If

            For i As Integer = 0 To Count - 1
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next
            Return True
        End Function
    End Class
End Namespace
