' Wraps a single CPfsInfoList for XML serialization as CorrespondencePartAddress, with Copy and
' Equals handing all work to that list.
Option Strict On

Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Common.Parameter

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="CorrespondencePartAddress")> _
    Public Class CCorrespondencePartAddress

        ''' <summary>
        ''' Starts as an empty list, so Copy and Equals have an object to call on a freshly built
        ''' instance.
        ''' </summary>
        Private myPfsInfoList As New CPfsInfoList
        Public Property PfsInfoList() As CPfsInfoList
            Get
                Return myPfsInfoList
            End Get
            Set(ByVal value As CPfsInfoList)
                myPfsInfoList = value
            End Set
        End Property

        Public Sub New()
        End Sub


        ''' <summary>
        ''' The new instance receives the list's own Copy rather than a shared reference, so changes
        ''' to one do not show in the other.
        ''' </summary>
        Public Function Copy() As CCorrespondencePartAddress

            Dim dst As New CCorrespondencePartAddress

            With dst
                .PfsInfoList = Me.PfsInfoList.Copy
            End With

            Return dst

        End Function

        Public Overloads Function Equals(ByVal objInfo As CCorrespondencePartAddress) As Boolean
            With objInfo
                If PfsInfoList.Equals(.PfsInfoList) = False Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
