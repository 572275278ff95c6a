' Keeps ordered CFilteringAddressRange entries, serialized as AddressRangeList. Typed members
' forward to the CollectionBase inner List with a cast on read. Copy clones each range through its
' own Copy, and Equals compares ranges pairwise by index.
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="AddressRangeList")> _
    Public Class CFilteringAddressRangeList
        Inherits CollectionBase

        ''' <summary>
        ''' indexデフォルトプロパティ
        ''' </summary>
        ''' <value>新規設定値</value>
        ''' <returns>指定インデックスのアドレス範囲情報</returns>
        ''' <remarks>指定インデックスのアドレス範囲情報を取得、設定</remarks>
        Default Public Property Item(ByVal index As Integer) As CFilteringAddressRange
            Get
                Return CType(List.Item(index), CFilteringAddressRange)
            End Get
            Set(ByVal Value As CFilteringAddressRange)
                List.Item(index) = Value
            End Set
        End Property

        ' Addメソッド
        Public Function Add(ByVal value As CFilteringAddressRange) As Integer
            Return List.Add(value)
        End Function

        ' IndexOfメソッド
        Public Function IndexOf(ByVal value As CFilteringAddressRange) As Integer
            Return List.IndexOf(value)
        End Function

        ' Insertメソッド
        Public Sub Insert(ByVal index As Integer, ByVal value As CFilteringAddressRange)
            List.Insert(index, value)
        End Sub

        ' Removeメソッド
        Public Sub Remove(ByVal value As CFilteringAddressRange)
            List.Remove(value)
        End Sub

        '存在チェック
        Public Function Contains(ByVal value As CFilteringAddressRange) As Boolean
            Return List.Contains(value)
        End Function


        ''' <summary>
        ''' Each range is cloned, so calling ClearRange on an entry of the copy leaves this list's
        ''' entry untouched.
        ''' </summary>
        Public Function Copy() As CFilteringAddressRangeList
            Dim dst As New CFilteringAddressRangeList
            For idx As Integer = 0 To Count - 1
                dst.Add(Me.Item(idx).Copy())
            Next
            Return dst
        End Function

        ''' <summary>
        ''' Returns False for Nothing or a different count. Otherwise ranges are compared at
        ''' matching indexes with CFilteringAddressRange.Equals, which also compares Index, so two
        ''' lists with the same addresses but renumbered indexes are unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFilteringAddressRangeList) As Boolean
            If objInfo Is Nothing Then Return False
            If objInfo.Count <> Me.Count Then Return False

            For idx As Integer = 0 To Count - 1
                If objInfo.Item(idx).Equals(Me.Item(idx)) = False Then
                    Return False
                End If
            Next
            Return True

        End Function

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks>初期化</remarks>
        Public Sub New()

        End Sub
    End Class
End Namespace
