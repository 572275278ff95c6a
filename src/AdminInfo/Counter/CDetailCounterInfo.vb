' Groups a device's detail counters, the by-size list and the mode list, into one object for XML
' serialization. Copy builds new lists through each list's Copy. Equals compares the by-size list
' first, then the mode list, through their own Equals.
Namespace AdminInfo.Counter
	<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Counter")> _
	Public Class CDetailCounterInfo

		'サイズ別カウンタ情報
		Private myBySizeCounterInfoList As New Parameter.CBySizeCounterInfoList
		Public Property BySizeCounterInfoList() As Parameter.CBySizeCounterInfoList
			Get
				Return myBySizeCounterInfoList
			End Get
			Set(ByVal Value As Parameter.CBySizeCounterInfoList)
				myBySizeCounterInfoList = Value
			End Set
		End Property

		'モード別カウンター情報
		Private myModeCounterInfoList As New Parameter.CModeCounterInfoList
		Public Property ModeCounterInfoList() As Parameter.CModeCounterInfoList
			Get
				Return myModeCounterInfoList
			End Get
			Set(ByVal Value As Parameter.CModeCounterInfoList)
				myModeCounterInfoList = Value
			End Set
		End Property

		''' <summary>
		''' Both lists are replaced with the lists' Copy results instead of sharing the original
		''' references.
		''' </summary>
		Public Function Copy() As CDetailCounterInfo
			Dim objInfo As New CDetailCounterInfo
			With objInfo
				.BySizeCounterInfoList = Me.BySizeCounterInfoList.Copy
				.ModeCounterInfoList = Me.ModeCounterInfoList.Copy
			End With
			Copy = objInfo
		End Function

		''' <summary>
		''' objInfo must not be Nothing. A False from the by-size list skips the mode list check.
		''' </summary>
		Public Function Equals(ByVal objInfo As CDetailCounterInfo) As Boolean
			With objInfo
				If Not (Me.BySizeCounterInfoList.Equals(.BySizeCounterInfoList)) Then
					Return False
				End If
				If Not (Me.ModeCounterInfoList.Equals(.ModeCounterInfoList)) Then
					Return False
				End If
			End With
			Return True
		End Function
	End Class
End Namespace
