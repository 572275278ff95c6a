' Holds a CRegistFileStampList and passes Copy and Equals through to it. The list type therefore
' decides what counts as copied and as equal here.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
Public Class CFileListStamp
#Region "Variable"
    ''' <summary>
    ''' Created together with the instance, so a new CFileListStamp starts with a newly constructed
    ''' list rather than Nothing.
    ''' </summary>
    Private myRegistFileStampList As New CRegistFileStampList()
#End Region

#Region "Property"
    Public Property RegistFileStampList() As CRegistFileStampList
        Get
            Return myRegistFileStampList
        End Get
        Set(ByVal Value As CRegistFileStampList)
            myRegistFileStampList = Value
        End Set
    End Property
#End Region

#Region "Constructor"
    Public Sub New()
    End Sub
#End Region

#Region "Methods"
    Public Function Copy() As CFileListStamp
        Dim obj As New CFileListStamp()
        With obj
            ' Uses the list's own Copy, so the new object does not share the reference with this
            ' one.
            .RegistFileStampList = RegistFileStampList.Copy()
        End With
        Return obj
    End Function

    Public Function Equals(ByVal objInfo As CFileListStamp) As Boolean
        With objInfo
            If Not RegistFileStampList.Equals(.RegistFileStampList) Then Return False
            Return True
        End With
    End Function
#End Region
End Class
End Namespace
