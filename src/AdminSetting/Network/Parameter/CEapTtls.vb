' Holds EAP-TTLS settings: a user ID and a protocol name, with constants for the protocol values
' Pap, Mschap and Mschapv2. Copy and Equals cover both fields.
Option Strict On

Namespace AdminSetting.Network.Parameter
    Public Class CEapTtls

#Region "Constant"

        ''' <summary>
        ''' Protocol can be set to these constants. The setter accepts any string, and a new
        ''' instance starts with an empty Protocol that equals none of them.
        ''' </summary>
        Public Const PROTOCOL_PAP As String = "Pap"
        Public Const PROTOCOL_MSCHAP As String = "Mschap"
        Public Const PROTOCOL_MSCHAPV2 As String = "Mschapv2"


#End Region

#Region "Attributes"

        Private myUserID As String = ""
        Private myProtocol As String = ""

#End Region

#Region "Property"

        Public Property UserID() As String
            Get
                Return Me.myUserID
            End Get
            Set(ByVal Value As String)
                Me.myUserID = Value
            End Set
        End Property

        Public Property Protocol() As String
            Get
                Return Me.myProtocol
            End Get
            Set(ByVal Value As String)
                Me.myProtocol = Value
            End Set
        End Property

#End Region

        Public Sub New()

        End Sub

        Public Function Copy() As CEapTtls
            Dim dst As New CEapTtls

            With dst
                .UserID = Me.UserID
                .Protocol = Me.Protocol
            End With

            Return dst
        End Function

        ''' <summary>
        ''' Protocol is compared case-sensitively, so "mschap" does not equal PROTOCOL_MSCHAP.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CEapTtls) As Boolean
            With objInfo
                If Me.UserID.Equals(.UserID) = False Then Return False
                If Me.Protocol.Equals(.Protocol) = False Then Return False

            End With

            Return True
        End Function
    End Class
End Namespace
