' Holds a device's storage data as two nested objects, a CStorage and a CHardDiskList, both
' created with the instance so neither starts as Nothing. Copy and Equals pass the work to the
' same-named methods of those two members, so how deep and how strict they are depends on those
' types. The XmlType attribute sets the XML namespace XmlSerializer uses for this type, and the
' serializer also relies on the public parameterless constructor and the read/write properties.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminInfo.Storage

Namespace AdminInfo
    ''' <summary>
    ''' X
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="DataObjectV42.Device.AdminInfo")> _
        Public Class CStorageInf
#Region "Private Member"
        ''' <summary>
        ''' Both members are created eagerly so that Copy and Equals can call into them on a fresh
        ''' instance without null checks.
        ''' </summary>
        Private myStorage As CStorage = New CStorage
        Private myHardDiskList As CHardDiskList = New CHardDiskList
#End Region
#Region "Property"
        ''' <summary>
        ''' Xf[^
        ''' </summary>
        Public Property Storage() As CStorage
            Get
                Return myStorage
            End Get
            Set(ByVal value As CStorage)
                ' Stores whatever is passed, including Nothing, and a later Copy or Equals would
                ' then throw NullReferenceException on this member.
                myStorage = value
            End Set
        End Property
        ''' <summary>
        ''' hfBXN^f[^
        ''' </summary>
        Public Property HardDiskList() As CHardDiskList
            Get
                Return myHardDiskList
            End Get
            Set(ByVal value As CHardDiskList)
                myHardDiskList = value
            End Set
        End Property
#End Region
#Region "Constructor"
        ''' <summary>
        ''' constructor
        ''' </summary>
        Public Sub New()
            ' do nothing
        End Sub
#End Region
#Region "Method"
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <returns>Rs[</returns>
        Public Function Copy() As CStorageInf
            Dim pInfo As CStorageInf
            pInfo = New CStorageInf
            With pInfo
                ' Each member is replaced by its own Copy rather than the same object being
                ' assigned to the new instance, so the copy's nested objects are separate from
                ' this instance's as far as those Copy methods go.
                .Storage = Me.Storage.Copy
                .HardDiskList = Me.HardDiskList.Copy
            End With
            Return pInfo
        End Function
        ''' <summary>
        ''' Rs[쐬Ԃ
        ''' </summary>
        ''' <param name="objInfo">rp̃InX^X</param>
        ''' <returns>True:L False:</returns>
        Public Function Equals(ByVal objInfo As CStorageInf) As Boolean
            With objInfo
                ' Stops at the first member that differs. A Nothing argument throws
                ' NullReferenceException at the first access inside the With block instead of
                ' returning False.
                If Me.Storage.Equals(.Storage) = False Then Return False
                If Me.HardDiskList.Equals(.HardDiskList) = False Then Return False
            End With
            Return True
        End Function
#End Region
    End Class
End Namespace
