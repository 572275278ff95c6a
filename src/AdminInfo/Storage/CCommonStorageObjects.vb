' Describes device storage as text values: each CHardDisk and CRam entry carries a name or type
' plus Size and Used strings, gathered into typed CollectionBase lists. CStorage wraps the RAM
' list, and CStorageInf sits on top, pairing that CStorage with the hard-disk list. Copy and
' Equals cascade down this tree from CStorageInf through CStorage and the lists to each element,
' so a deep copy or comparison touches every entry. Lists compare by position and count, and
' elements compare their strings ordinally.
Namespace AdminInfo.Storage

    ' <summary>
    ' ハードディスク情報保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Storage")> _
    Public Class CHardDisk
        ''' <summary>
        ''' Size and Used are stored as text, so no arithmetic or unit check happens here, and "500"
        ''' and "500.0" count as different in Equals.
        ''' </summary>
        Private myName As String = ""
        Private mySize As String = ""
        Private myUsed As String = ""

        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal value As String)
                myName = value
            End Set
        End Property
        Public Property Size() As String
            Get
                Return mySize
            End Get
            Set(ByVal value As String)
                mySize = value
            End Set
        End Property
        Public Property Used() As String
            Get
                Return myUsed
            End Get
            Set(ByVal value As String)
                myUsed = value
            End Set
        End Property

        Public Function Copy() As CHardDisk
            Dim ret As New CHardDisk
            With ret
                .Name = Name()
                .Size = Size()
                .Used = Used()
            End With

            Return ret
        End Function

        ''' <summary>
        ''' objInfo must be non-Nothing. Each field uses ordinal string comparison, and the first
        ''' mismatch returns False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CHardDisk) As Boolean
            With objInfo
                If Not Name.Equals(objInfo.Name) Then Return False
                If Not Size.Equals(objInfo.Size) Then Return False
                If Not Used.Equals(objInfo.Used) Then Return False
            End With
            Return True
        End Function

    End Class

    ' <summary>
    ' ハードディスクコレクション
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Storage")> _
    Public Class CHardDiskList
        Inherits CollectionBase

        ''' <summary>
        ''' Throws ArgumentOutOfRangeException for an index outside 0 to Count-1. With Add, it forms
        ''' the shape XmlSerializer uses for the element list.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CHardDisk
            Get
                Return CType(List(index), CHardDisk)
            End Get
            Set(ByVal value As CHardDisk)
                List(index) = value
            End Set
        End Property
        Public Function Add(ByVal value As CHardDisk) As Integer
            Return (List.Add(value))
        End Function
        ''' <summary>
        ''' Matches by reference because CHardDisk does not override Object.Equals, so a different
        ''' CHardDisk with identical values is not found; Remove and Contains behave the same way.
        ''' </summary>
        Public Function IndexOf(ByVal value As CHardDisk) As Integer
            Return (List.IndexOf(value))
        End Function
        Public Sub Insert(ByVal index As Integer, ByVal value As CHardDisk)
            List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As CHardDisk)
            List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As CHardDisk) As Boolean
            Return (List.Contains(value))
        End Function
        ''' <summary>
        ''' Builds a new list of per-element copies in the same order. An empty list gives an empty
        ''' list.
        ''' </summary>
        Public Function Copy() As CHardDiskList
            Dim ret As New CHardDiskList
            For i As Integer = 0 To Count - 1
                ret.Add(Me(i).Copy)
            Next
            Return ret
        End Function
        ''' <summary>
        ''' Pairs elements by index after the Nothing and count checks, so the same disks in another
        ''' order compare unequal.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CHardDiskList) As Boolean

            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False

            For i As Integer = 0 To Count - 1
                If Not objInfo.Item(i).Equals(Me(i)) Then Return False
            Next

            Return True

        End Function

    End Class

    ' <summary>
    ' RAM情報保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Storage")> _
    Public Class CRam
        ''' <summary>
        ''' Same text-only layout as CHardDisk, with StorageType in place of Name.
        ''' </summary>
        Private myStorageType As String = ""
        Private mySize As String = ""
        Private myUsed As String = ""

        Public Property StorageType() As String
            Get
                Return myStorageType
            End Get
            Set(ByVal value As String)
                myStorageType = value
            End Set
        End Property
        Public Property Size() As String
            Get
                Return mySize
            End Get
            Set(ByVal value As String)
                mySize = value
            End Set
        End Property
        Public Property Used() As String
            Get
                Return myUsed
            End Get
            Set(ByVal value As String)
                myUsed = value
            End Set
        End Property

        Public Function Copy() As CRam
            Dim ret As New CRam
            With ret
                .StorageType = StorageType()
                .Size = Size()
                .Used = Used()
            End With

            Return ret
        End Function

        Public Function Equals(ByVal objInfo As CRam) As Boolean
            With objInfo
                If Not StorageType.Equals(objInfo.StorageType) Then Return False
                If Not Size.Equals(objInfo.Size) Then Return False
                If Not Used.Equals(objInfo.Used) Then Return False
            End With
            Return True
        End Function

    End Class

    ' <summary>
    ' RAMコレクション
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Storage")> _
    Public Class CRamList
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As CRam
            Get
                Return CType(List(index), CRam)
            End Get
            Set(ByVal value As CRam)
                List(index) = value
            End Set
        End Property
        Public Function Add(ByVal value As CRam) As Integer
            Return (List.Add(value))
        End Function
        Public Function IndexOf(ByVal value As CRam) As Integer
            Return (List.IndexOf(value))
        End Function
        Public Sub Insert(ByVal index As Integer, ByVal value As CRam)
            List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As CRam)
            List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As CRam) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Each CRam is copied through its own Copy, so editing a copy's entries leaves the source
        ''' list untouched.
        ''' </summary>
        Public Function Copy() As CRamList
            Dim ret As New CRamList

            For i As Integer = 0 To Count - 1
                ret.Add(Me(i).Copy)
            Next

            Return ret
        End Function
        ''' <summary>
        ''' A Nothing argument returns False instead of throwing, so CStorage.Equals returns False
        ''' when the other side's RamList is Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CRamList) As Boolean

            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False

            For i As Integer = 0 To Count - 1
                If Not objInfo.Item(i).Equals(Me(i)) Then Return False
            Next

            Return True

        End Function

    End Class

    ' <summary>
    ' ストレージ構成保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Storage")> _
    Public Class CStorage
        ''' <summary>
        ''' Created up front so Copy and Equals can call into the list on a new instance; assigning
        ''' Nothing to RamList makes both of them throw.
        ''' </summary>
        Private myRamList As New CRamList

        Public Property RamList() As CRamList
            Get
                Return myRamList
            End Get
            Set(ByVal value As CRamList)
                myRamList = value
            End Set
        End Property

        Public Function Copy() As CStorage
            Dim ret As New CStorage
            With ret
                .RamList = RamList.Copy()
            End With
            Return ret
        End Function

        Public Function Equals(ByVal objInfo As CStorage) As Boolean
            With objInfo
                If Not RamList.Equals(objInfo.RamList) Then Return False
            End With
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Top of the storage tree, pairing the RAM side held in CStorage with the hard-disk list. Both
    ''' start as empty objects so a fresh instance can be copied and compared.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.Storage")> _
    Public Class CStorageInf
        Private myStorage As New CStorage
        Private myHardDiskList As New CHardDiskList

        Public Property Storage() As CStorage
            Get
                Return myStorage
            End Get
            Set(ByVal value As CStorage)
                myStorage = value
            End Set
        End Property
        Public Property HardDiskList() As CHardDiskList
            Get
                Return myHardDiskList
            End Get
            Set(ByVal value As CHardDiskList)
                myHardDiskList = value
            End Set
        End Property

        ''' <summary>
        ''' Copies the RAM side through CStorage.Copy and the disk list through CHardDiskList.Copy,
        ''' so the result shares no list or element objects with the source.
        ''' </summary>
        Public Function Copy() As CStorageInf
            Dim ret As New CStorageInf
            With ret
                .Storage = Me.Storage.Copy()
                .HardDiskList = HardDiskList.Copy()
            End With

            Return ret

        End Function

        ''' <summary>
        ''' Passing Nothing throws. An objInfo whose Storage is Nothing also throws, because
        ''' CStorage.Equals reads the argument's RamList, whereas a Nothing HardDiskList just yields
        ''' False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CStorageInf) As Boolean
            With objInfo

                If Not Me.Storage.Equals(objInfo.Storage) Then Return False
                If Not HardDiskList.Equals(objInfo.HardDiskList) Then Return False

            End With
            Return True
        End Function

    End Class

End Namespace
