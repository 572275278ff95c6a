' Holds one queue entry as four text fields, Index, FileServer, QueueName and Status, which the
' XmlType attribute serializes under the type name Queue. The constructor sets every field to an
' empty string, so Copy and Equals can call methods on the fields of a new object without a null
' check. Copy builds a field-by-field duplicate; because strings are immutable, sharing the
' references keeps the two objects independent. Equals compares the same four fields and is the
' per-item test that CPServerQueueList.Equals applies.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CPServerQueue Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="Queue")> _
  Public Class CPServerQueue

#Region "Property"
#Region "Member Variable"
    Private myIndex As String
    Private myFileServer As String
    Private myQueueName As String
    Private myStatus As String
#End Region

#Region "Index Property"
    ''' <summary> Index Property </summary> 
    Public Property Index() As String
        Get
            Return myIndex
        End Get
        Set(ByVal value As String)

            myIndex = value
        End Set
    End Property
#End Region
#Region "FileServer Property"
    ''' <summary> FileServer Property </summary> 
    Public Property FileServer() As String
        Get
            Return myFileServer
        End Get
        Set(ByVal value As String)

            myFileServer = value
        End Set
    End Property
#End Region
#Region "QueueName Property"
    ''' <summary> QueueName Property </summary> 
    Public Property QueueName() As String
        Get
            Return myQueueName
        End Get
        Set(ByVal value As String)

            myQueueName = value
        End Set
    End Property
#End Region
#Region "Status Property"
    ''' <summary> Status Property </summary> 
    Public Property Status() As String
        Get
            Return myStatus
        End Get
        Set(ByVal value As String)

            myStatus = value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' Empty strings rather than Nothing keep Equals from raising NullReferenceException on a
    ''' freshly created object.
    ''' </summary>
    Public Sub New()
        Me.myIndex = String.Empty
        Me.myFileServer = String.Empty
        Me.myQueueName = String.Empty
        Me.myStatus = String.Empty
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CPServerQueue
        Dim returnObj As New CPServerQueue
        With returnObj
            .Index = Me.Index
            .FileServer = Me.FileServer
            .QueueName = Me.QueueName
            .Status = Me.Status
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CPServerQueue) As Boolean

        ' Each field is compared with String.Equals, which is ordinal and case-sensitive, and the
        ' first mismatch returns False. objInfo must not be Nothing, because With dereferences it
        ' at the first field access.
        With objInfo
            If Not (Me.Index.Equals(.Index)) Then
                Return False
            End If

            If Not (Me.FileServer.Equals(.FileServer)) Then
                Return False
            End If

            If Not (Me.QueueName.Equals(.QueueName)) Then
                Return False
            End If

            If Not (Me.Status.Equals(.Status)) Then
                Return False
            End If

            Return True
        End With
    End Function

End Class

End Namespace
