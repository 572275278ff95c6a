' A strongly typed collection of CAuthenticationUser built on CollectionBase. Items live in the
' inherited List, and the typed members cast to and from it. Copy builds a new list holding a Copy
' of each user in the same order. Equals compares two lists position by position using
' CAuthenticationUser's typed Equals.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' AuthenticationUserの配列
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="AuthenticationUserList")> _
    Public Class CAuthenticationUserList
        Inherits CollectionBase

#Region "インデクサ"

        ''' <summary>
        ''' インデクサ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public Property Item(ByVal index As Integer) As CAuthenticationUser
            Get
                ' "list" and "List" name the same inherited property because VB identifiers ignore
                ' case. The cast succeeds because Add, Insert and the setter only store
                ' CAuthenticationUser objects.
                Return CType(list.Item(index), CAuthenticationUser)
            End Get
            Set(ByVal Value As CAuthenticationUser)
                list.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' 要素の追加
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CAuthenticationUser) As Integer
            ' Returns the zero-based position of the appended user, which equals the Count before
            ' the call.
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' 要素が格納されているインデックスを返す
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CAuthenticationUser) As Integer
            ' IndexOf, Remove and Contains go through Object.Equals, not CAuthenticationUser's
            ' typed Equals overload, so they find only the same instance. A separate object with
            ' identical field values is not found.
            Return (list.IndexOf(value))
        End Function

        ''' <summary>
        ''' 指定した要素を挿入する
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CAuthenticationUser)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' 指定した要素を削除する
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CAuthenticationUser)
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' 指定した要素が含まれているか返す
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CAuthenticationUser) As Boolean
            Return (List.Contains(value))
        End Function

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' 2007/03/29 実装
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CAuthenticationUserList
            Dim myList As New CAuthenticationUserList
            Dim i As Integer
            For i = 0 To Count - 1
                ' Each element is cloned with its Copy, so editing a user in the copy leaves this
                ' list's user unchanged.
                myList.Add(Item(i).Copy)
            Next i

            Return myList
        End Function

        ''' <summary>
        ''' Lists are equal only when they have the same count and each element i of one equals
        ''' element i of the other. Order matters, so [A, B] and [B, A] compare unequal, and a
        ''' Nothing argument returns False.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAuthenticationUserList) As Boolean
            ' nullの場合は異なる
            If objInfo Is Nothing Then Return False
            ' 数が異なっていれば不一致
            If objInfo.Count <> Me.Count Then Return False
            ' 中身も比較
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' Calls Equals on objInfo's element with this list's element, so the elements of
                ' objInfo must not be Nothing.
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then Return False
            Next i
            ' Two empty lists skip the loop and compare equal.
            Return True
        End Function

#End Region

    End Class

End Namespace
