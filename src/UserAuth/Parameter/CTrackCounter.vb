' Holds the usage counters of one track: an ID, a type string and five counter lists, serialized
' to XML under a fixed namespace. The four type-keyed lists store one entry per counter type name,
' and the size list is a separate collection type. Copy and Equals walk the same seven fields in
' the same order, so a new field has to be added to both and to SetDefault. The read-only counters
' are marked XmlIgnore and are computed on each read from the total list by type name. A
' CUserAndTrack passed in chooses how the colour pages are split.
Imports System.Xml.Serialization
Namespace UserAuth.Parameter
    ''' <summary>
    ''' Track Counter
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
Public Class CTrackCounter
        ''' <summary>Track ID.</summary>
        Private myTrackID As String = ""
        ''' <summary>Track type.</summary>
        Private myTrackType As String = "Private"
        ''' <summary>Total counter List.</summary>
        Private myTotalCounterList As New CTypeCounterCollection
        ''' <summary>Copy counter List.</summary>
        Private myCopyCounterList As New CTypeCounterCollection
        ''' <summary>Printer counter List.</summary>
        Private myPrintCounterList As New CTypeCounterCollection
        ''' <summary>Scan/Fax counter List.</summary>
        Private myScanFaxCounterList As New CTypeCounterCollection
        ''' <summary>Total Size counter List.</summary>
        Private myTotalSizeCounterList As New CSizeCounterCollection

#Region "Property"
        ''' <summary>
        '''  Track ID
        ''' </summary>
        Public Property TrackID() As String
            Get
                Return myTrackID
            End Get
            Set(ByVal value As String)
                myTrackID = value
            End Set
        End Property

        ''' <summary>
        '''  Track Type
        '''  Public/Private Track
        ''' </summary>
        Public Property TrackType() As String
            Get
                Return myTrackType
            End Get
            Set(ByVal value As String)
                myTrackType = value
            End Set
        End Property

        ''' <summary>
        '''  TotalCounterList
        ''' </summary>
        Public Property TotalCounterList() As CTypeCounterCollection
            Get
                Return myTotalCounterList
            End Get
            Set(ByVal value As CTypeCounterCollection)
                ' Any list assigned here or through the other list setters is kept as given,
                ' including Nothing. Copy, Equals and the computed counters call methods on these
                ' lists, so a Nothing list makes them throw NullReferenceException.
                myTotalCounterList = value
            End Set
        End Property

        ''' <summary>
        '''  Copy counter
        ''' </summary>
        Public Property CopyCounterList() As CTypeCounterCollection
            Get
                Return myCopyCounterList
            End Get
            Set(ByVal value As CTypeCounterCollection)
                myCopyCounterList = value
            End Set
        End Property

        ''' <summary>
        '''  Printer counter
        ''' </summary>
        Public Property PrintCounterList() As CTypeCounterCollection
            Get
                Return myPrintCounterList
            End Get
            Set(ByVal value As CTypeCounterCollection)
                myPrintCounterList = value
            End Set
        End Property

        ''' <summary>
        '''  Scan/Fax counter
        ''' </summary>
        Public Property ScanFaxCounterList() As CTypeCounterCollection
            Get
                Return myScanFaxCounterList
            End Get
            Set(ByVal value As CTypeCounterCollection)
                myScanFaxCounterList = value
            End Set
        End Property

        ''' <summary>
        '''  Total Size counter
        ''' </summary>
        Public Property TotalSizeCounterList() As CSizeCounterCollection
            Get
                Return myTotalSizeCounterList
            End Get
            Set(ByVal value As CSizeCounterCollection)
                myTotalSizeCounterList = value
            End Set
        End Property
#End Region

#Region "Method"

        ''' <summary>
        '''  Create instance
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        '''  Copy this instance
        ''' </summary>
        Public Function Copy() As CTrackCounter
            Dim tmp As New CTrackCounter
            With tmp
                .TrackID = TrackID
                .TrackType = TrackType
                ' Each type-keyed list is rebuilt through CTypeCounterCollection.Copy, which adds
                ' a copy of every entry, so changing a counter in the copy leaves this instance
                ' unchanged.
                .TotalCounterList = TotalCounterList.Copy()
                .CopyCounterList = CopyCounterList.Copy()
                .PrintCounterList = PrintCounterList.Copy()
                .ScanFaxCounterList = ScanFaxCounterList.Copy()
                .TotalSizeCounterList = TotalSizeCounterList.Copy()
            End With
            Return tmp
        End Function

        ''' <summary>
        '''  Compare objects
        ''' </summary>
        ''' <param name="objInfo">Source Object</param>
        ''' <returns>True:Equal False:Different</returns>
        Public Function Equals(ByVal objInfo As CTrackCounter) As Boolean
            ' target must not be Nothing, because reading target.TrackID throws before any
            ' comparison. Strings compare with String.Equals, which is ordinal and case-sensitive,
            ' so "Private" and "private" differ. A Nothing TrackID or TrackType on this side also
            ' throws.
            Dim target As CTrackCounter = objInfo

            If (Not (Me.TrackID.Equals(target.TrackID))) Then
                Return False
            End If
            If (Not (Me.TrackType.Equals(target.TrackType))) Then
                Return False
            End If
            ' List equality is positional: the same counters stored in a different order compare
            ' unequal, and the first mismatching field ends the check.
            If (Not (Me.TotalCounterList.Equals(target.TotalCounterList))) Then
                Return False
            End If
            If (Not (Me.CopyCounterList.Equals(target.CopyCounterList))) Then
                Return False
            End If
            If (Not (Me.PrintCounterList.Equals(target.PrintCounterList))) Then
                Return False
            End If
            If (Not (Me.ScanFaxCounterList.Equals(target.ScanFaxCounterList))) Then
                Return False
            End If
            If (Not (Me.TotalSizeCounterList.Equals(target.TotalSizeCounterList))) Then
                Return False
            End If
            Return True
        End Function

        ''' <summary>
        '''  SetDefault
        ''' </summary>
        Public Sub SetDefault()
            MyClass.myTrackID = ""
            ' TrackType becomes empty, not the "Private" that the field initializer gives, so a
            ' defaulted instance and a newly constructed one are not Equal.
            MyClass.myTrackType = ""
            ' The lists are replaced by new empty ones rather than cleared. A list reference a
            ' caller took earlier keeps its old entries and is no longer part of this instance.
            MyClass.myTotalCounterList = New CTypeCounterCollection
            MyClass.myCopyCounterList = New CTypeCounterCollection
            MyClass.myPrintCounterList = New CTypeCounterCollection
            MyClass.myScanFaxCounterList = New CTypeCounterCollection
            MyClass.myTotalSizeCounterList = New CSizeCounterCollection
        End Sub

#End Region

#Region "Virtual Property"
        ''' <summary>Total(read only)</summary>
        <XmlIgnore()> _
        Public ReadOnly Property TotalCounter() As String
            Get
                ' Returns the stored text of the "Total" entry without conversion. If no entry has
                ' that type it returns "0", since GetCounterValue starts from "0" and keeps the
                ' first match.
                Return Me.myTotalCounterList.GetCounterValue("Total")
            End Get
        End Property
        ''' <summary>ColorCounter(read only)</summary>
        <XmlIgnore()> _
        Default Public ReadOnly Property ColorCounter(ByVal sColorManage As CUserAndTrack) As String
            Get
                ' Default property. With ColorManage "Black", only full colour counts as colour,
                ' and mono-colour and bi-colour pages move to BwCounter; otherwise all three
                ' colour kinds count as colour. Example: FullColor 10, MonoColor 3, BiColor 2 and
                ' Bw 50 give colour 15 and B/W 50 under "Color", and colour 10 and B/W 55 under
                ' "Black"; the sum is 65 either way. A missing type reads as "0". CLng throws
                ' InvalidCastException on a non-numeric count, and a Nothing ColorManage throws
                ' NullReferenceException.
                If (sColorManage.ColorManage.Equals(sColorManage.ColorManage_Black)) Then
                    Return CStr(CLng(Me.myTotalCounterList.GetCounterValue("FullColor")))
                Else
                    Return CStr(CLng(Me.myTotalCounterList.GetCounterValue("FullColor")) + CLng(Me.myTotalCounterList.GetCounterValue("MonoColor")) + CLng(Me.myTotalCounterList.GetCounterValue("BiColor")))

                End If

            End Get
        End Property
        ''' <summary>BwCounter(read only)</summary>
        <XmlIgnore()> _
        Public ReadOnly Property BwCounter(ByVal sColorManage As CUserAndTrack) As String
            Get
                If (sColorManage.ColorManage.Equals(sColorManage.ColorManage_Black)) Then
                    Return CStr(CLng(Me.myTotalCounterList.GetCounterValue("Bw")) + CLng(Me.myTotalCounterList.GetCounterValue("MonoColor")) + CLng(Me.myTotalCounterList.GetCounterValue("BiColor")))
                Else
                    ' This branch returns the stored "Bw" text without CLng, so a non-numeric
                    ' count passes through here but throws in the other branch.
                    Return Me.myTotalCounterList.GetCounterValue("Bw")

                End If


            End Get
        End Property
#End Region

    End Class
End Namespace
