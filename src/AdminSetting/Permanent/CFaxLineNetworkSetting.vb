' Holds the fax line's signal detection mode as a string. A new instance defaults to the Number
' constant, and Copy and Equals let callers take a snapshot and detect changes.
Namespace AdminSetting.Permanent
Public Class CFaxLineNetworkSetting
#Region "Constant"
    ''' <summary>
    ''' Names the two known modes. The property still accepts any other text, because its setter
    ''' does no validation.
    ''' </summary>
    Public Const SignalDetectionMode_Number As String = "Number"
    Public Const SignalDetectionMode_Time As String = "Time"
#End Region
#Region "Variable"
	Private mySignalDetectionMode As String
#End Region

#Region "Property"
	Public Property SignalDetectionMode() As String
		Get
            Return mySignalDetectionMode
        End Get
        Set(ByVal Value As String)
			mySignalDetectionMode = Value
		End Set
	End Property

#End Region

#Region "Constructor"
	Public Sub New()
		SignalDetectionMode = SignalDetectionMode_Number
	End Sub
#End Region

#Region "Methods"
	Public Function Copy() As CFaxLineNetworkSetting
        Dim obj As New CFaxLineNetworkSetting()
        With obj
            .SignalDetectionMode = SignalDetectionMode
		End With
        Return obj
    End Function

	''' <summary>
	''' An ordinal, case-sensitive comparison of the mode string, so "number" does not equal
	''' "Number".
	''' </summary>
	Public Function Equals(ByVal objInfo As CFaxLineNetworkSetting) As Boolean
		With objInfo
			If Not SignalDetectionMode.Equals(.SignalDetectionMode) Then Return False
			Return True
		End With
	End Function
#End Region

End Class
End Namespace
