' Wraps one XML-serializable list of licence-reference groups and gives it copy and comparison,
' both handed on to the list's own Copy and Equals.
Option Explicit On 
Option Strict On
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent
    Public Class CReferLicenceSetting
        Private myReferLicenceGroupList As New CReferLicenceGroupList
        ''' <summary>
        ''' Serialized as an unqualified array whose items are written as unqualified
        ''' ReferLicenceGroup elements of type CReferLicenceGroup. The field starts as an empty
        ''' list, so a new instance can be copied or compared at once.
        ''' </summary>
        <XmlArray(Form:=Xml.Schema.XmlSchemaForm.Unqualified), XmlArrayItem("ReferLicenceGroup", GetType(CReferLicenceGroup), Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ReferLicenceGroupList() As CReferLicenceGroupList
            Get
                Return myReferLicenceGroupList
            End Get
            Set(ByVal Value As CReferLicenceGroupList)
                myReferLicenceGroupList = Value
            End Set
        End Property
        Public Function Copy() As CReferLicenceSetting
            Dim objInfo As New CReferLicenceSetting
            With objInfo
                .ReferLicenceGroupList = ReferLicenceGroupList.Copy()
            End With
            Return objInfo
        End Function
        ''' <summary>
        ''' A Nothing argument throws at the first member read, because With does not guard it.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CReferLicenceSetting) As Boolean
            With objInfo
                If Me.ReferLicenceGroupList.Equals(.ReferLicenceGroupList) = False Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
