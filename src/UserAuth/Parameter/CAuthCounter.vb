' Keeps one user's authentication number, user type and five counter collections (four by type and
' one by size) for XML serialization under the name AuthCounter. Copy and Equals walk every field
' and hand each collection to its own Copy or Equals. SetDefault puts the object back to the state
' a new instance has. TotalCounter, ColorCounter and BwCounter read named entries from
' TotalCounterList. The last two take a colour-management setting that decides whether the
' MonoColor and BiColor counts go into the colour figure or the black-and-white figure.
Namespace UserAuth.Parameter

    ''' <summary>
    ''' Authentication Counter
    ''' </summary>
    <System.Xml.Serialization.XmlType("AuthCounter")> _
    Public Class CAuthCounter

#Region "<Authentication Counter Setting>"

        ''' <summary>Authentication Number</summary>
        Private myAuthNo As String = ""
        ''' <summary>Usertype</summary>
        Private myUserType As String = "User"
        ''' <summary>
        ''' Each collection starts as its own new instance, so TotalCounter and the other readers
        ''' have a list to query before anything is assigned.
        ''' </summary>
        Private myTotalCounterList As CTypeCounterCollection = New CTypeCounterCollection
        Private myCopyCounterList As CTypeCounterCollection = New CTypeCounterCollection
        Private myPrintCounterList As CTypeCounterCollection = New CTypeCounterCollection
        Private myScanFaxCounterList As CTypeCounterCollection = New CTypeCounterCollection
        Private myTotalSizeCounterList As CSizeCounterCollection = New CSizeCounterCollection
#End Region

#Region "<>"
        ''' <summary>Authentication Number</summary>
        Public Property AuthNo() As String
            Get
                Return myAuthNo
            End Get
            Set(ByVal value As String)
                myAuthNo = value
            End Set
        End Property
        ''' <summary>Usertype</summary>
        Public Property UserType() As String
            Get
                Return myUserType
            End Get
            Set(ByVal value As String)
                myUserType = value
            End Set
        End Property
        Public Property TotalCounterList() As CTypeCounterCollection
            Get
                Return myTotalCounterList
            End Get
            Set(ByVal value As CTypeCounterCollection)
                myTotalCounterList = value
            End Set
        End Property
        Public Property CopyCounterList() As CTypeCounterCollection
            Get
                Return myCopyCounterList
            End Get
            Set(ByVal value As CTypeCounterCollection)
                myCopyCounterList = value
            End Set
        End Property
        Public Property PrintCounterList() As CTypeCounterCollection
            Get
                Return myPrintCounterList
            End Get
            Set(ByVal value As CTypeCounterCollection)
                myPrintCounterList = value
            End Set
        End Property
        Public Property ScanFaxCounterList() As CTypeCounterCollection
            Get
                Return myScanFaxCounterList
            End Get
            Set(ByVal value As CTypeCounterCollection)
                myScanFaxCounterList = value
            End Set
        End Property
        Public Property TotalSizeCounterList() As CSizeCounterCollection
            Get
                Return myTotalSizeCounterList
            End Get
            Set(ByVal value As CSizeCounterCollection)
                myTotalSizeCounterList = value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Copy
        ''' </summary>
        Public Function Copy() As CAuthCounter
            Dim objDest As CAuthCounter = New CAuthCounter
            With objDest
                .AuthNo = Me.AuthNo
                .UserType = Me.UserType
                ' Each collection is replaced by the result of its own Copy rather than the
                ' source's reference, so how deep the copy goes is up to those collection classes.
                .TotalCounterList = Me.TotalCounterList.Copy
                .CopyCounterList = Me.CopyCounterList.Copy
                .PrintCounterList = Me.PrintCounterList.Copy
                .ScanFaxCounterList = Me.ScanFaxCounterList.Copy
                .TotalSizeCounterList = Me.TotalSizeCounterList.Copy
            End With
            Return objDest
        End Function

        ''' <summary>
        ''' 一致したか
        ''' </summary>
        ''' <param name="objInfo">比較するオブジェクト</param>
        Public Function Equals(ByVal objInfo As CAuthCounter) As Boolean
            ' objInfo must not be Nothing; the strings compare ordinally, and the collections
            ' decide equality through their own Equals.
            With objInfo
                If Not Me.AuthNo.Equals(.AuthNo) Then Return False
                If Not Me.UserType.Equals(.UserType) Then Return False
                If Not Me.TotalCounterList.Equals(.TotalCounterList) Then Return False
                If Not Me.CopyCounterList.Equals(.CopyCounterList) Then Return False
                If Not Me.PrintCounterList.Equals(.PrintCounterList) Then Return False
                If Not Me.ScanFaxCounterList.Equals(.ScanFaxCounterList) Then Return False
                If Not Me.TotalSizeCounterList.Equals(.TotalSizeCounterList) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' データを初期化する
        ''' </summary>
        Public Sub SetDefault()
            myAuthNo = ""
            ' A reset sets UserType to "User", the same value a new object starts with.
            myUserType = "User"
            ' New instances replace the old collections, so a reference obtained earlier from a
            ' property keeps the old counters and is no longer part of this object.
            myTotalCounterList = New CTypeCounterCollection
            myCopyCounterList = New CTypeCounterCollection
            myPrintCounterList = New CTypeCounterCollection
            myScanFaxCounterList = New CTypeCounterCollection
            myTotalSizeCounterList = New CSizeCounterCollection
        End Sub

        ''' <summary>"Summary"のTotal(Counter)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property TotalCounter() As String
            Get
                Return myTotalCounterList.GetCounterValue("Total")
            End Get
        End Property

        ''' <summary>
        ''' "Summary"のカラー(Counter)
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property ColorCounter(ByVal sColorManage As CUserAndTrack) As String
            Get
                ' ColorManage is compared case-sensitively against "Black"; any other value,
                ' including "black", takes the second branch, and sColorManage must not be
                ' Nothing.
                If sColorManage.ColorManage.Equals("Black") Then
                    ' Example: FullColor 100, MonoColor 20 and BiColor 5 give "100" here, while
                    ' the other branch gives "125". Each counter must be numeric text or CLng
                    ' throws InvalidCastException, and the CStr(CLng()) round trip turns "007"
                    ' into "7".
                    Return CStr(CLng(myTotalCounterList.GetCounterValue("FullColor")))
                Else
                    ' 8.65 4E.36のカラー数の取り方が変更となったため変更（2014/8/5）
                    Return CStr(CLng(myTotalCounterList.GetCounterValue("FullColor")) + CLng(myTotalCounterList.GetCounterValue("MonoColor")) + CLng(myTotalCounterList.GetCounterValue("BiColor")))
                End If
            End Get
        End Property

        ''' <summary>
        ''' "Summary"のモノクロ(Counter)
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property BwCounter(ByVal sColorManage As CUserAndTrack) As String
            Get
                ' With the same totals plus Bw 300, this branch gives "325" and the other branch
                ' returns Bw as stored, "300". In both modes, ColorCounter plus BwCounter counts
                ' each of the four entries exactly once, here 425.
                If sColorManage.ColorManage.Equals("Black") Then
                    Return CStr(CLng(myTotalCounterList.GetCounterValue("Bw")) + CLng(myTotalCounterList.GetCounterValue("MonoColor")) + CLng(myTotalCounterList.GetCounterValue("BiColor")))
                Else
                    ' Unlike the other branches, the text comes back unconverted, so no numeric
                    ' check or reformatting is applied.
                    Return myTotalCounterList.GetCounterValue("Bw")
                End If
            End Get
        End Property

    End Class
End Namespace
