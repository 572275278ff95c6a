' Holds send settings as two text fields, PortNo and Timeout, serialized under the XML type name
' SmtpSend, starting as "25" and "300". Copy duplicates both strings and Equals compares them
' ordinally. Unlike CSmtpReceive, there is no Enable flag.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CSmtpSend Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="SmtpSend")> _
  Public Class CSmtpSend
#Region "Property"
#Region "Member Variable"
    Private myPortNo As String
    Private myTimeout As String
#End Region

#Region "PortNo Property"
    ''' <summary> PortNo Property </summary> 
    Public Property PortNo() As String
        Get
            Return myPortNo
        End Get
        Set(ByVal value As String)

            myPortNo = value
        End Set
    End Property
#End Region
#Region "Timeout Property"
    ''' <summary> Timeout Property </summary> 
    Public Property Timeout() As String
        Get
            Return myTimeout
        End Get
        Set(ByVal value As String)

            myTimeout = value
        End Set
    End Property
#End Region
#End Region
    Public Sub New()
        Me.myPortNo = "25"
        Me.myTimeout = "300"
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CSmtpSend
        Dim returnObj As New CSmtpSend
        With returnObj
            .PortNo = Me.PortNo
            .Timeout = Me.Timeout
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CSmtpSend) As Boolean

        ' objInfo must not be Nothing. The two values are compared as text, not as numbers.
        With objInfo

            If Not (Me.PortNo.Equals(.PortNo)) Then
                Return False
            End If

            If Not (Me.Timeout.Equals(.Timeout)) Then
                Return False
            End If

            Return True
        End With
    End Function

End Class
End Namespace
