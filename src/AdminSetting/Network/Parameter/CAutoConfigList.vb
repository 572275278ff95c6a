' A strongly typed CollectionBase over CAutoConfig entries, whose typed members cast to and from
' the inherited List. Copy returns a new list holding a Copy of each entry in the same order.
' Equals checks the count first and then compares each position through CAutoConfig's typed
' Equals.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' AutoConfigの配列
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="AutoConfigList")> _
    Public Class CAutoConfigList
        Inherits CollectionBase

#Region "インデクサ"

        ''' <summary>
        ''' インデクサ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public Property Item(ByVal index As Integer) As CAutoConfig
            Get
                ' The cast succeeds because the typed Add, Insert and setter only store
                ' CAutoConfig objects.
                Return CType(list.Item(index), CAutoConfig)
            End Get
            Set(ByVal Value As CAutoConfig)
                list.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' 要素の追加
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CAutoConfig) As Integer
            ' Returns the zero-based position of the appended entry.
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' 要素が格納されているインデックスを返す
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CAutoConfig) As Integer
            ' Uses Object.Equals, so only the same instance is found. An entry with equal Index,
            ' Name and Enable in a different object gives -1.
            Return (list.IndexOf(value))
        End Function

        ''' <summary>
        ''' 指定した要素を挿入する
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CAutoConfig)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' 指定した要素を削除する
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CAutoConfig)
            ' Like IndexOf, removal matches by instance, not by field values.
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' 指定した要素が含まれているか返す
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CAutoConfig) As Boolean
            Return (List.Contains(value))
        End Function

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' 2007/03/29 実装
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CAutoConfigList
            Dim myList As New CAutoConfigList
            Dim i As Integer
            For i = 0 To Count - 1
                ' Copying each element keeps the new list independent of this list's entries.
                myList.Add(Item(i).Copy)
            Next i

            Return myList
        End Function

        ''' <summary>
        ''' Order-sensitive, because entries are paired by position: the same entries in another
        ''' order compare unequal. A Nothing argument returns False before Count is read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAutoConfigList) As Boolean
            ' nullの場合は異なる
            If objInfo Is Nothing Then Return False
            ' 数が異なっていれば不一致
            If objInfo.Count <> Me.Count Then Return False
            ' 中身も比較
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' objInfo's element receives the call, so its entries must not be Nothing.
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then Return False
            Next i
            ' Also reached at once when both lists are empty.
            Return True
        End Function

#End Region

    End Class
End Namespace
