' Holds one tray's settings (an ID, a media type and a nested CSpecialSize) and an ordered
' collection of trays. Copying a tray also copies its nested size object, and the collection
' copies tray by tray. Equality works the same way, tray by tray in order and field by field. The
' nested size is compared by CSpecialSize's own Equals.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Trayリスト
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CTraySetting

#Region "define"

        'PrivateProperty
        Private myTrayID As String = ""
        Private myMediaType As String = ""
        ''' <summary>
        ''' Created with each instance, so SpecialSize is set before Copy or Equals call into it.
        ''' </summary>
        Private mySpecialSize As CSpecialSize = New CSpecialSize

#End Region

#Region "Property"

        ''' <summary>
        ''' Tray ID
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TrayID() As String
            Get
                Return myTrayID
            End Get
            Set(ByVal Value As String)
                myTrayID = Value
            End Set
        End Property

        ''' <summary>
        ''' Media Type
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property MediaType() As String
            Get
                Return myMediaType
            End Get
            Set(ByVal Value As String)
                myMediaType = Value
            End Set
        End Property

        ''' <summary>
        ''' special size
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SpecialSize() As CSpecialSize
            Get
                Return mySpecialSize
            End Get
            Set(ByVal Value As CSpecialSize)
                mySpecialSize = Value
            End Set
        End Property
#End Region

#Region "Function"
        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTraySetting

            Dim objInfo As New CTraySetting()

            With objInfo
                .TrayID = Me.TrayID
                .MediaType = Me.MediaType
                ' The nested size is taken through CSpecialSize.Copy rather than by assigning the
                ' reference.
                .SpecialSize = Me.SpecialSize.Copy()
            End With

            Return objInfo

        End Function
        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTraySetting) As Boolean

            ' Compares ID, then media type (both case-sensitive strings), then hands the nested
            ' size to CSpecialSize's Equals. It stops at the first difference.
            With objInfo
                If Not Me.TrayID.Equals(.TrayID) Then
                    Return False
                ElseIf Not Me.MediaType.Equals(.MediaType) Then
                    Return False
                ElseIf Not Me.SpecialSize.Equals(.SpecialSize) Then
                    Return False
                End If
            End With

            Return True

        End Function

#End Region

    End Class

#Region "コレクションクラス"
    ''' <summary>
    ''' Trayリスト
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CTraySettingCollection
        Inherits System.Collections.CollectionBase

#Region "Construct"
        ''' <summary>
        ''' Constructor
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub

#End Region

#Region "Function"
        ''' <summary>
        ''' Item
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public Property Item(ByVal index As Integer) As CTraySetting
            Get
                ' The list stores objects, so each read casts back to CTraySetting.
                Return CType(List.Item(index), CTraySetting)
            End Get
            Set(ByVal Value As CTraySetting)
                List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Add
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CTraySetting) As Integer

            Return List.Add(value)

        End Function

        ''' <summary>
        ''' IndexOf
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CTraySetting) As Integer

            ' CollectionBase matches with Object.Equals(Object), which this class does not
            ' override, so IndexOf, Remove and Contains find a tray by reference only.
            Return List.IndexOf(value)

        End Function

        ''' <summary>
        ''' Insert
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CTraySetting)

            List.Insert(index, value)

        End Sub

        ''' <summary>
        ''' Remove
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CTraySetting)

            List.Remove(value)

        End Sub

        ''' <summary>
        ''' Contains
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CTraySetting) As Boolean

            Return List.Contains(value)

        End Function

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTraySettingCollection

            ' Each tray is copied through CTraySetting.Copy, which includes its nested size, and
            ' kept in order.
            Dim objTrayListCollection As New CTraySettingCollection()
            Dim iCnt As Integer
            For iCnt = 0 To Me.Count - 1
                objTrayListCollection.Add(Me.Item(iCnt).Copy())
            Next

            Return objTrayListCollection

        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTraySettingCollection) As Boolean

            ' Nothing or a different tray count gives False without comparing any tray.
            If objInfo Is Nothing Then
                Return False
            End If

            If Not objInfo.Count = Me.Count Then
                Return False
            End If

            ' Trays are paired by position, so the same trays in another order are unequal.
            For i As Integer = 0 To Me.Count - 1
                If Not objInfo(i).Equals(Me(i)) Then
                    Return False
                End If
            Next

            Return True

        End Function
#End Region

    End Class
#End Region

End Namespace
