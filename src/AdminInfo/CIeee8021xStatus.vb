' Holds an IEEE 802.1X connection state and authentication state as two strings, serialized under
' the type name Ieee8021xStatus. The public constants list the string values the two properties
' are meant to carry, though the setters accept any string. Copy and Equals treat the pair as one
' unit.
Namespace AdminInfo
	<System.Xml.Serialization.XmlType(TypeName:="Ieee8021xStatus")> _
 Public Class CIeee8021xStatus
		''' <summary>
		''' Connect Status
		''' </summary>
		''' <remarks></remarks>
		Public Const ConnectStatus_Connected As String = "Connected"
		Public Const ConnectStatus_Adhoc As String = "Adhoc"
		Public Const ConnectStatus_Adhoc80211 As String = "Adhoc80211"
		Public Const ConnectStatus_NotConnected As String = "NotConnected"
		Public Const ConnectStatus_DisConnected As String = "DisConnected"
		''' <summary>
		''' Shares the text "Error" with AuthenticateStatus_Error, so the string alone does not show
		''' which property it came from.
		''' </summary>
		Public Const ConnectStatus_Error As String = "Error"

		''' <summary>
		''' Authenticate Status
		''' </summary>
		''' <remarks></remarks>
		Public Const AuthenticateStatus_Authenticated As String = "Authenticated"
		Public Const AuthenticateStatus_Authenticateing As String = "Authenticateing"
		Public Const AuthenticateStatus_Waiting As String = "Waiting"
		Public Const AuthenticateStatus_Disabled As String = "Disabled"
		Public Const AuthenticateStatus_Error As String = "Error"

		''' <summary>
		''' Starts empty, which matches none of the constants.
		''' </summary>
		Private myConnectStatus As String = String.Empty
		Public Property ConnectStatus() As String
			Get
				Return myConnectStatus
			End Get
			Set(ByVal value As String)
				myConnectStatus = value
			End Set
		End Property

		Private myAuthenticateStatus As String = String.Empty
		Public Property AuthenticateStatus() As String
			Get
				Return myAuthenticateStatus
			End Get
			Set(ByVal value As String)
				myAuthenticateStatus = value
			End Set
		End Property

		Public Function Copy() As CIeee8021xStatus
			Dim objInfo As New CIeee8021xStatus

			With objInfo
				.ConnectStatus = Me.ConnectStatus
				.AuthenticateStatus = Me.AuthenticateStatus
			End With

			Copy = objInfo
		End Function

		''' <summary>
		''' Ordinal, case-sensitive comparison, so "connected" does not equal
		''' ConnectStatus_Connected. Connection state is checked before authentication state.
		''' </summary>
		Public Function Equals(ByVal objInfo As CIeee8021xStatus) As Boolean
			With objInfo
				If Not (Me.ConnectStatus.Equals(.ConnectStatus)) Then
					Return False
				End If

				If Not (Me.AuthenticateStatus.Equals(.AuthenticateStatus)) Then
					Return False
				End If

			End With

			Return True
		End Function
	End Class
End Namespace
