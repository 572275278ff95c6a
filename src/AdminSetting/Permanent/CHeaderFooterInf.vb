' Holds a CHeaderFooterStampList and passes Copy and Equals through to it. Whether two instances
' match depends entirely on that list's Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
Public Class CHeaderFooterInf
#Region "Variable"
    ''' <summary>
    ''' Created together with the instance, so HeaderFooterStampList returns an object until a
    ''' caller assigns Nothing.
    ''' </summary>
    Private myHeaderFooterStampList As New CHeaderFooterStampList()
#End Region

#Region "Property"
    Public Property HeaderFooterStampList() As CHeaderFooterStampList
        Get
            Return myHeaderFooterStampList
        End Get
        Set(ByVal Value As CHeaderFooterStampList)
            myHeaderFooterStampList = Value
        End Set
    End Property
#End Region

#Region "Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "Methods"
    Public Function Copy() As CHeaderFooterInf
        Dim obj As New CHeaderFooterInf()
        With obj
            ' Gives the copy its own list from the list's Copy, instead of the same list object.
            .HeaderFooterStampList = HeaderFooterStampList.Copy()
        End With
        Return obj
    End Function

    Public Function Equals(ByVal objInfo As CHeaderFooterInf) As Boolean
        With objInfo
            If Not HeaderFooterStampList.Equals(.HeaderFooterStampList) Then Return False
            Return True
        End With
    End Function
#End Region
End Class
End Namespace
