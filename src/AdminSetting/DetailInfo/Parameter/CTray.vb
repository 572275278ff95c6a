' Holds one paper tray's settings as XML-serializable data objects: the tray itself, a typed list
' of trays, and the tray's paper-size part. CTray owns a CTrayUnitPaperSize and a
' CCommonPaperCurrentLevel. Its Copy stores the results of their Copy calls rather than the
' source's references. Its Equals compares field by field and hands the nested objects to their
' own Equals. CTrayCollection repeats the pattern over a list: Copy clones each tray in order, and
' Equals compares trays at the same index. Every field starts as an empty string or a new
' instance, so Copy and Equals can run on a freshly built object without null checks.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace AdminSetting.DetailInfo.Parameter

#Region "CTray"

    ''' <summary>
    ''' XmlSerializer writes this class under the XML type name "Tray", so renaming the class leaves
    ''' the XML unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Tray")> _
    Public Class CTray

        Private myTrayID As String = ""
        Private myType As String = ""
        Private myName As String = ""
        ''' <summary>
        ''' Created up front so PaperSize is not Nothing unless a caller assigns Nothing. Copy and
        ''' Equals call its members directly.
        ''' </summary>
        Private myPaperSize As New CTrayUnitPaperSize
        Private myWide As String = ""
        Private myMediaType As String = ""
        Private myCurrentLevel As New CCommonPaperCurrentLevel


#Region "public constant"

        ''' <summary>
        ''' Named values for Type. Nothing in this class checks Type against them, so Type can hold
        ''' any string, including "".
        ''' </summary>
        Public Const TrayType_FixedTray As String = "FixedTray"
        Public Const TrayType_UniversalTray As String = "UniversalTray"
        Public Const TrayType_Lct As String = "Lct"
        Public Const TrayType_Lcc As String = "Lcc"
        Public Const TrayType_MultiManual As String = "MultiManual"
#End Region


        ''' <summary>
        ''' ﾄﾚｲID
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TrayID() As String
            Get
                Return myTrayID
            End Get
            Set(ByVal value As String)
                myTrayID = value
            End Set
        End Property

        ''' <summary>
        ''' ﾄﾚｲの種類
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property

        ''' <summary>
        ''' ﾄﾚｲの名前
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal value As String)
                myName = value
            End Set
        End Property

        ''' <summary>
        ''' 給紙方向&用紙サイズ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PaperSize() As CTrayUnitPaperSize
            Get
                Return myPaperSize
            End Get
            Set(ByVal value As CTrayUnitPaperSize)
                myPaperSize = value
            End Set
        End Property

        Public Property Wide() As String
            Get
                Return myWide
            End Get
            Set(ByVal value As String)
                myWide = value
            End Set
        End Property

        ''' <summary>
        ''' 用紙の種類
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property MediaType() As String
            Get
                Return myMediaType
            End Get
            Set(ByVal value As String)
                myMediaType = value
            End Set
        End Property

        ''' <summary>
        ''' 残量
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CurrentLevel() As CCommonPaperCurrentLevel
            Get
                Return myCurrentLevel
            End Get
            Set(ByVal value As CCommonPaperCurrentLevel)
                myCurrentLevel = value
            End Set
        End Property


#Region " Function & Method "

        ''' <summary>
        ''' Strings cannot be changed in place, so assigning them shares nothing editable. PaperSize
        ''' is cloned through CTrayUnitPaperSize.Copy, so setting the clone's PaperSize.SizeCode
        ''' leaves the source's value as it was.
        ''' </summary>
        Public Function Copy() As CTray
            Dim tmpObjInfo As New CTray
            With tmpObjInfo
                .TrayID = Me.TrayID
                .Type = Me.Type
                .Name = Me.Name
                .PaperSize = Me.PaperSize.Copy()
                .Wide = Me.Wide
                .MediaType = Me.MediaType
                .CurrentLevel = Me.CurrentLevel.Copy()
            End With
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' Overloads, not Overrides: this runs only when the argument's static type is CTray.
        ''' Object.Equals, which the collection's IndexOf, Contains and Remove use, still compares
        ''' references. Checks stop at the first difference. String.Equals is ordinal and
        ''' case-sensitive, so a Name of "Tray1" and one of "tray1" are unequal. The argument must
        ''' not be Nothing, since its members are read without a check.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTray) As Boolean
            With objInfo
                If Me.TrayID.Equals(.TrayID) = False Then
                    Return False
                End If
                If Me.Type.Equals(.Type) = False Then
                    Return False
                End If
                If Me.Name.Equals(.Name) = False Then
                    Return False
                End If
                ' Delegates to CTrayUnitPaperSize.Equals, so two distinct PaperSize instances
                ' holding the same SizeCode, Dimension and FeedDirection count as equal here.
                If Me.PaperSize.Equals(.PaperSize) = False Then
                    Return False
                End If
                If Me.Wide.Equals(.Wide) = False Then
                    Return False
                End If
                If Me.MediaType.Equals(.MediaType) = False Then
                    Return False
                End If
                If Me.CurrentLevel.Equals(.CurrentLevel) = False Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

    End Class

#End Region

#Region "CTrayCollection"

    ''' <summary>
    ''' CollectionBase rejects a Nothing item with ArgumentNullException, so each stored tray can be
    ''' dereferenced by Copy and Equals below.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="TrayList")> _
    Public Class CTrayCollection
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Indexer
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CTray
            Get
                ' An index outside 0 to Count - 1 raises ArgumentOutOfRangeException.
                Return CType(List(index), CTray)
            End Get
            Set(ByVal value As CTray)
                List(index) = value
            End Set
        End Property


#Region " Function & Method "

        ''' <summary>
        ''' Add
        ''' </summary>
        Public Function Add(ByVal value As CTray) As Integer
            ' Returns the position the tray was stored at; for example, adding to a list of two
            ' returns 2.
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf
        ''' </summary>
        Public Function IndexOf(ByVal value As CTray) As Integer
            ' Matching is by reference because CTray does not override Object.Equals. Looking up a
            ' Copy of a stored tray returns -1, even though CTray.Equals would call the two equal.
            Return List.IndexOf(value)
        End Function

        ''' <summary>
        ''' Insert
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CTray)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Remove
        ''' </summary>
        Public Sub Remove(ByVal value As CTray)
            ' Removes the first entry that is the same instance. If no entry is, CollectionBase
            ' raises ArgumentException.
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' Contains
        ''' </summary>
        Public Function Contains(ByVal value As CTray) As Boolean
            ' Same reference matching as IndexOf.
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Copy
        ''' </summary>
        Public Function Copy() As CTrayCollection
            ' Keeps the order and clones every tray through CTray.Copy, so the new list holds no
            ' instance from this one. An empty list yields an empty list.
            Dim tmpObjInfo As New CTrayCollection
            For i As Integer = 0 To Me.Count - 1
                tmpObjInfo.Add(Me.Item(i).Copy())
            Next i
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTrayCollection) As Boolean
            ' Nothing gives False here, whereas CTray.Equals needs a non-Nothing argument.
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            ' Order-sensitive: [A, B] against [B, A] fails at index 0, even though both lists hold
            ' equal trays.
            For i As Integer = 0 To Me.Count - 1
                If objInfo(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next i
            Return True
        End Function
#End Region

    End Class

#End Region


#Region "CTrayUnitPaperSize"

    <System.Xml.Serialization.XmlType(TypeName:="PaperSize")> _
    Public Class CTrayUnitPaperSize

        Private mySizeCode As String = ""
        ''' <summary>
        ''' Copied and compared regardless of SizeCode; nothing here keeps it consistent with
        ''' SizeCode.
        ''' </summary>
        Private myDimension As New CCommonDimension
        Private myFeedDirection As String = ""


        ''' <summary>
        ''' 用紙サイズ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SizeCode() As String
            Get
                Return mySizeCode
            End Get
            Set(ByVal value As String)
                mySizeCode = value
            End Set
        End Property

        ''' <summary>
        ''' 用紙サイズ(フリーサイズ指定時)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Dimension() As CCommonDimension
            Get
                Return myDimension
            End Get
            Set(ByVal value As CCommonDimension)
                myDimension = value
            End Set
        End Property

        ''' <summary>
        ''' 給紙方向
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property FeedDirection() As String
            Get
                Return myFeedDirection
            End Get
            Set(ByVal value As String)
                myFeedDirection = value
            End Set
        End Property


#Region " Function & Method "

        ''' <summary>
        ''' Dimension is cloned through its own Copy so the clone gets its own Dimension. The two
        ''' strings are simply assigned.
        ''' </summary>
        Public Function Copy() As CTrayUnitPaperSize
            Dim tmpObjInfo As New CTrayUnitPaperSize
            With tmpObjInfo
                .SizeCode = Me.SizeCode
                .Dimension = Me.Dimension.Copy()
                .FeedDirection = Me.FeedDirection
            End With
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' Stops at the first differing value. The argument must not be Nothing, because its
        ''' members are read without a check.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTrayUnitPaperSize) As Boolean
            With objInfo
                If Me.SizeCode.Equals(.SizeCode) = False Then
                    Return False
                End If
                If Me.Dimension.Equals(.Dimension) = False Then
                    Return False
                End If
                If Me.FeedDirection.Equals(.FeedDirection) = False Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

    End Class

#End Region


End Namespace
