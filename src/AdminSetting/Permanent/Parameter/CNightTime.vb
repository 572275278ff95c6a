' Holds a print setting as text, plus start and end times as CCommonTimeAccessValue objects from
' the imported common namespace. Copy takes the text as is and asks each time object for its own
' Copy, so the copy shares neither time object. Equals checks the text exactly and defers to each
' time object's Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace AdminSetting.Permanent.Parameter
  Public Class CNightTime
#Region "Property"
    Private myPrintOn As String = ""
#Region "PrintOn"
    Public Property PrintOn() As String
      Get
        Return myPrintOn
      End Get
      Set(ByVal value As String)
        myPrintOn = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    ''' <summary>
    ''' Both time objects are created with the parent, so Copy and Equals always find them. A time
    ''' property set to Nothing makes both methods throw NullReferenceException.
    ''' </summary>
    Private myStartTime As New CCommonTimeAccessValue
#Region "StartTime"
    Public Property StartTime() As CCommonTimeAccessValue
      Get
        Return myStartTime
      End Get
      Set(ByVal value As CCommonTimeAccessValue)
        myStartTime = value
      End Set
    End Property
#End Region
#End Region


#Region "Property"
    Private myEndTime As New CCommonTimeAccessValue
#Region "EndTime"
    Public Property EndTime() As CCommonTimeAccessValue
      Get
        Return myEndTime
      End Get
      Set(ByVal value As CCommonTimeAccessValue)
        myEndTime = value
      End Set
    End Property
#End Region
#End Region


#Region "Method"
    Public Function Copy() As CNightTime
      Dim objCopy As New CNightTime
      With objCopy
        .PrintOn = Me.PrintOn
        .StartTime = Me.StartTime.Copy()
        .EndTime = Me.EndTime.Copy()
      End With
      Return objCopy
    End Function

    Public Function Equals(ByVal objInfo As CNightTime) As Boolean
      With objInfo
        If Not PrintOn.Equals(.PrintOn) Then Return False
        If Not StartTime.Equals(.StartTime) Then Return False
        If Not EndTime.Equals(.EndTime) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class
End Namespace
