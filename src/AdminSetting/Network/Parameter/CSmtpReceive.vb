' Holds receive settings as three text fields, Enable, PortNo and Timeout, serialized under the
' XML type name SmtpReceive. The constructor starts Enable as True.ToString (the text "True"),
' PortNo as "25" and Timeout as "300", so a new object reads IsEnable as True. Copy duplicates the
' three strings. Equals compares them ordinally and stops at the first difference. IsEnable,
' excluded from XML, converts Enable between its "True"/"False" text and Boolean.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CSmtpReceive Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="SmtpReceive")> _
  Public Class CSmtpReceive
  
#Region "Property"
#Region "Member Variable"
    Private myEnable As String
    Private myPortNo As String
    Private myTimeout As String
#End Region

#Region "Enable Property"
    ''' <summary> Enable Property </summary> 
    Public Property Enable() As String
        Get
            Return myEnable
        End Get
        Set(ByVal value As String)

            myEnable = value
        End Set
    End Property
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
        ' This gives the same text as CStr(True), which is the form CBool reads in IsEnable.
        Me.myEnable = True.ToString
        ' Port and timeout stay text, so Equals treats "25" and " 25" as different.
        Me.myPortNo = "25"
        Me.myTimeout = "300"
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CSmtpReceive
        Dim returnObj As New CSmtpReceive
        With returnObj
            .Enable = Me.Enable
            .PortNo = Me.PortNo
            .Timeout = Me.Timeout
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CSmtpReceive) As Boolean

        With objInfo
            If Not (Me.Enable.Equals(.Enable)) Then
                Return False
            End If

            If Not (Me.PortNo.Equals(.PortNo)) Then
                Return False
            End If

            If Not (Me.Timeout.Equals(.Timeout)) Then
                Return False
            End If

            Return True
        End With
    End Function

    ''' <summary> IsEnable Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsEnable() As Boolean
        Get
            ' Text other than "True"/"False" or numeric text in Enable raises InvalidCastException
            ' here.
            Return CBool(Me.myEnable)
        End Get
        Set(ByVal value As Boolean)
            Me.myEnable = CStr(value)
        End Set
    End Property

End Class
End Namespace
