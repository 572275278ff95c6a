' Holds part-status values for a device as plain string fields: modem and controller entries,
' per-color toner state, and a tray paper size, each class carrying an XML type namespace for
' XmlSerializer. Every class pairs Copy, which builds a new instance field by field, with a typed
' Equals that compares the same fields and returns False at the first difference. CTonerStatusList
' groups toner entries on CollectionBase and copies or compares them by delegating to each
' element. The imported namespace supplies CCommonDimension, which CTrayStatusPaperSize nests.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common


Namespace AdminInfo.PartStatus

    ' <summary>
    ' RDS情報保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CRds
        ''' <summary>
        ''' Fields start as empty strings because Equals calls String.Equals on them, and that call
        ''' throws NullReferenceException if this instance's field is Nothing.
        ''' </summary>
        Private myModem As String = ""
        Private myController As String = ""

        Public Property Modem() As String
            Get
                Return myModem
            End Get
            Set(ByVal value As String)
                myModem = value
            End Set
        End Property
        Public Property Controller() As String
            Get
                Return myController
            End Get
            Set(ByVal value As String)
                myController = value
            End Set
        End Property

        Public Function Copy() As CRds
            Dim ret As New CRds
            With ret
                .Modem = Modem()
                .Controller = Controller()
            End With

            Return ret
        End Function

        ''' <summary>
        ''' Does not override Object.Equals, so collections and Object-typed calls keep reference
        ''' equality. Comparison is ordinal, so Modem "A1" against "a1" returns False. objInfo must
        ''' not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CRds) As Boolean
            With objInfo

                If Not Modem.Equals(objInfo.Modem) Then Return False
                If Not Controller.Equals(objInfo.Controller) Then Return False

            End With

            Return True
        End Function

    End Class

    ' <summary>
    ' トナー状態保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CTonerStatus
        ''' <summary>
        ''' Every toner value, LevelPer included, is text with no range check, so "050" and "50"
        ''' count as different levels in Equals.
        ''' </summary>
        Private myColor As String = ""
        Private myExist As String = ""
        Private myStatus As String = ""
        Private myTemporaryRescue As String = ""
        Private myLevelPer As String = ""

        Public Property Color() As String
            Get
                Return myColor
            End Get
            Set(ByVal value As String)
                myColor = value
            End Set
        End Property
        Public Property Exist() As String
            Get
                Return myExist
            End Get
            Set(ByVal value As String)
                myExist = value
            End Set
        End Property
        Public Property Status() As String
            Get
                Return myStatus
            End Get
            Set(ByVal value As String)
                myStatus = value
            End Set
        End Property
        Public Property TemporaryRescue() As String
            Get
                Return myTemporaryRescue
            End Get
            Set(ByVal value As String)
                myTemporaryRescue = value
            End Set
        End Property
        Public Property LevelPer() As String
            Get
                Return myLevelPer
            End Get
            Set(ByVal value As String)
                myLevelPer = value
            End Set
        End Property

        Public Function Copy() As CTonerStatus
            Dim ret As New CTonerStatus
            With ret
                .Color = Color()
                .Exist = Exist()
                .Status = Status()
                .TemporaryRescue = TemporaryRescue()
                .LevelPer = LevelPer()
            End With

            Return ret
        End Function

        Public Function Equals(ByVal objInfo As CTonerStatus) As Boolean
            With objInfo

                If Not Color.Equals(objInfo.Color) Then Return False
                If Not Exist.Equals(objInfo.Exist) Then Return False
                If Not Status.Equals(objInfo.Status) Then Return False
                If Not TemporaryRescue.Equals(objInfo.TemporaryRescue) Then Return False
                If Not LevelPer.Equals(objInfo.LevelPer) Then Return False

            End With

            Return True
        End Function

    End Class

    ' <summary>
    ' トナー状態コレクション
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CTonerStatusList

        Inherits CollectionBase

        ''' <summary>
        ''' An index outside 0 to Count-1 raises ArgumentOutOfRangeException. XmlSerializer uses
        ''' this indexer and Add to read and write the element list.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CTonerStatus
            Get
                Return CType(List(index), CTonerStatus)
            End Get

            Set(ByVal value As CTonerStatus)
                List(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the new element's zero-based position, which is the old Count: adding to a list
        ''' of two returns 2.
        ''' </summary>
        Public Function Add(ByVal value As CTonerStatus) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' IndexOf, Remove and Contains rely on Object.Equals in the inner list, which CTonerStatus
        ''' leaves as reference equality. Only the same instance matches, not one with equal fields.
        ''' </summary>
        Public Function IndexOf(ByVal value As CTonerStatus) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CTonerStatus)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CTonerStatus)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CTonerStatus) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Copies element by element in order. An empty list gives an empty list, and a Nothing
        ''' element throws.
        ''' </summary>
        Public Function Copy() As CTonerStatusList
            Dim ret As New CTonerStatusList
            For i As Integer = 0 To Count - 1
                ret.Add(Me(i).Copy)
            Next
            Return ret
        End Function

        Public Function Equals(ByVal objInfo As CTonerStatusList) As Boolean

            ' Nothing returns False instead of throwing, and a count mismatch ends the check
            ' before any element is read. Two empty lists are equal.
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Count Then Return False

            ' Elements are paired by index, so the same entries in another order, such as [Black,
            ' Cyan] against [Cyan, Black], compare unequal.
            For i As Integer = 0 To Count - 1
                If Not objInfo.Item(i).Equals(Me(i)) Then Return False
            Next

            Return True
        End Function
    End Class

    ' <summary>
    ' トレイ用紙情報保持クラス
    ' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CTrayStatusPaperSize
        Private mySizeCode As String = ""
        ''' <summary>
        ''' Created up front so Copy and Equals can call into it on a fresh instance; setting
        ''' Dimension to Nothing makes both throw.
        ''' </summary>
        Private myDimension As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonDimension
        Private myFeedDirection As String = ""

        Public Property SizeCode() As String
            Get
                Return mySizeCode
            End Get
            Set(ByVal value As String)
                mySizeCode = value
            End Set
        End Property
        Public Property Dimension() As CCommonDimension
            Get
                Return myDimension
            End Get
            Set(ByVal value As CCommonDimension)
                myDimension = value
            End Set
        End Property
        Public Property FeedDirection() As String
            Get
                Return myFeedDirection
            End Get
            Set(ByVal value As String)
                myFeedDirection = value
            End Set
        End Property

        Public Function Copy() As CTrayStatusPaperSize
            Dim ret As New CTrayStatusPaperSize
            With ret
                .SizeCode = SizeCode()
                ' Takes the result of Dimension.Copy instead of assigning the same reference.
                .Dimension = Dimension.Copy
                .FeedDirection = FeedDirection()
            End With

            Return ret
        End Function

        Public Function Equals(ByVal objInfo As CTrayStatusPaperSize) As Boolean
            With objInfo

                If Not SizeCode.Equals(objInfo.SizeCode) Then Return False
                ' The nested size is compared through CCommonDimension.Equals, after SizeCode and
                ' before FeedDirection.
                If Not Dimension.Equals(objInfo.Dimension) Then Return False
                If Not FeedDirection.Equals(objInfo.FeedDirection) Then Return False

            End With

            Return True
        End Function

    End Class

End Namespace
