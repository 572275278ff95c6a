' Holds a rejection setting made of an Enable flag kept as text and a CFilteringAddressRangeList,
' serialized under the XML type name Rejection. The constructor starts Enable at CStr(False), the
' text "False", and creates a new list, so IsEnable's CBool conversion and the list calls in Copy,
' Equals and GetItemByIndex have values to work on. Copy duplicates Enable and takes the list from
' the list's own Copy method. Equals compares Enable as text and then delegates to the list's
' Equals. GetItemByIndex looks up one range in that list by its Index value.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CRejection Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="Rejection")> _
  Public Class CRejection
    ''' <summary> AddressRangeList Const </summary>
    ''' <remarks></remarks>
    Public Const AddressRangeList_MAX As Integer = 5
#Region "Property"
#Region "Member Variable"
    Private myEnable As String
    Private myAddressRangeList As CFilteringAddressRangeList
#End Region

#Region "Enable Property"
    ''' <summary> Enable Property </summary> 
    Public Property Enable() As String
        Get
            Return myEnable
        End Get
        Set(ByVal value As String)

            myEnable = value
        End Set
    End Property
#End Region
#Region "AddressRangeList Property"
    ''' <summary> AddressRangeList Property </summary> 
    Public Property AddressRangeList() As CFilteringAddressRangeList
        Get
            Return myAddressRangeList
        End Get
        Set(ByVal value As CFilteringAddressRangeList)

            myAddressRangeList = value
        End Set
    End Property
#End Region
#End Region

    Public Sub New()
        Me.myEnable = CStr(False)
        Me.myAddressRangeList = New CFilteringAddressRangeList
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CRejection
        Dim returnObj As New CRejection
        With returnObj
            .Enable = Me.Enable
            ' Takes the list from its Copy method instead of assigning the source's own list
            ' reference.
            .AddressRangeList = Me.AddressRangeList.Copy
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CRejection) As Boolean

        With objInfo
            If Not (Me.Enable.Equals(.Enable)) Then
                Return False
            End If

            ' Delegates to the list type's Equals. If this object's AddressRangeList has been set
            ' to Nothing, this line raises NullReferenceException.
            If Not (Me.AddressRangeList.Equals(.AddressRangeList)) Then
                Return False
            End If

            Return True
        End With
    End Function
    ''' <summary> IsEnable Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsEnable() As Boolean
        Get
            ' CBool accepts Boolean text such as "True" or "False", and numeric text. Text like
            ' "On" written through Enable raises InvalidCastException here.
            Return CBool(Me.myEnable)
        End Get
        Set(ByVal value As Boolean)
            ' Stores "True" or "False", which is the form the getter reads back.
            Me.myEnable = CStr(value)
        End Set
    End Property
    ''' <summary>
    ''' GetItemByIndex
    ''' </summary>
    ''' <param name="_Index"></param>
    ''' <returns></returns>
    Public Function GetItemByIndex(ByVal _Index As String) As CFilteringAddressRange

        ' Scans the list in order and returns the first range whose Index equals _Index, so if two
        ' ranges share an index, the later one is never returned.
        For idCnt As Integer = 0 To Me.myAddressRangeList.Count - 1
            If Me.myAddressRangeList(idCnt).Index = _Index Then
                Return Me.myAddressRangeList(idCnt)
            End If
        Next

        ' Reached when nothing matches, including when the list is empty.
        Return Nothing
    End Function
End Class
End Namespace
