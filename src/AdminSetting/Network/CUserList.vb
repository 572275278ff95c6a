Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network
    ''' <summary>
    ''' UserListクラス
    ''' </summary>
    ''' <remarks></remarks>
    <XmlTypeAttribute(TypeName:="UserList")> Public Class CUserList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' プロパティ
        ''' </summary>
        ''' <param name="index"></param>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public Property Item(ByVal index As Integer) As CSnmpUser
            Get
                ' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException.
                Return CType(List.Item(index), CSnmpUser)
            End Get
            Set(ByVal Value As CSnmpUser)
                List.Item(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' 追加
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CSnmpUser) As Integer
            ' Returns the index of the new item. CollectionBase rejects Nothing with
            ' ArgumentNullException. The count is not limited here.
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' インデックス取得
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CSnmpUser) As Integer
            ' Returns -1 when the user is absent. The lookup goes through the untyped list, so it
            ' uses Equals(Object), not a typed Equals overload.
            Return (List.IndexOf(value))
        End Function

        ''' <summary>
        ''' 挿入
        ''' </summary>
        ''' <param name="index"></param>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CSnmpUser)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' 削除
        ''' </summary>
        ''' <param name="value"></param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CSnmpUser)
            ' CollectionBase throws ArgumentException when the item is not in the list.
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' Contains
        ''' </summary>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CSnmpUser) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' 自クラスのコピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CUserList
            Dim retDataObj As New CUserList
            Dim num As Integer
            ' Items are added in their original order, so the copy lines up index by index with
            ' this list in Equals.
            For num = 0 To Me.Count - 1
                retDataObj.Add(Me.Item(num).Copy)
            Next
            Return retDataObj
        End Function

        ''' <summary>
        ''' 値比較
        ''' </summary>
        ''' <param name="objInfo">相手先の値</param>
        ''' <returns>True 一致　False 不一致</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CUserList) As Boolean

            If objInfo Is Nothing Then
                Return False
            End If

            If objInfo.Count <> Me.Count Then
                Return False
            End If

            Dim lp As Integer
            For lp = 0 To Me.Count - 1
                ' Users are compared by position, so the same users in a different order count as
                ' unequal.
                If objInfo.Item(lp).Equals(Me.Item(lp)) = False Then
                    Return False
                End If
            Next

            Return True

        End Function

        ''' <summary>
        ''' アクセス権を指定してリストメンバを取得
        ''' </summary>
        ''' <param name="_AccessType"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetItemByAccessType(ByVal _AccessType As String) As CSnmpUser
            Dim number As Integer = 0

            ' Only the first user with the given access type is returned. Nothing is returned when
            ' no user has it.
            For number = 0 To Me.Count - 1
                If Me.Item(number).AccessType = _AccessType Then
                    Return Item(number)
                End If
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' アクセス権を指定してインデックス取得
        ''' </summary>
        ''' <param name="_AccessType"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetIndexByAccessTypeIndex(ByVal _AccessType As String) As Integer
            Dim number As Integer = 0

            For number = 0 To Me.Count - 1
                If Me.Item(number).AccessType = _AccessType Then
                    Return number
                End If
            Next

            ' When nothing matches, the result is 0, the same as a match at the first index.
            Return 0
        End Function

        ''' <summary>
        ''' 認証・暗号化パスワードが設定されているか
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function IsSetPassword() As Boolean
            Dim user As CSnmpUser

            'ReadWrite権限に対して認証・暗号化パスワードが設定されているか
            user = GetItemByAccessType("ReadWrite")
            ' When the list holds no "ReadWrite" user, user is Nothing and this check is False.
            ' Or evaluates both sides.
            If user IsNot Nothing AndAlso (user.IsEnableAuthPassword Or user.IsEnablePrivacyPassword) Then
                Return True

            Else
                'Read権限に対して認証・暗号化パスワードが設定されているか
                user = GetItemByAccessType("ReadOnly")
                ' Reached when there is no ReadWrite user or it has neither password. When the
                ' list holds no "ReadOnly" user, this check is False as well.
                If user IsNot Nothing AndAlso (user.IsEnableAuthPassword Or user.IsEnablePrivacyPassword) Then
                    Return True

                Else
                    Return False
                End If
            End If

        End Function

    End Class
End Namespace
