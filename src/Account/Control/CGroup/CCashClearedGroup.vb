' Holds a replaceable collection of cash-cleared group elements behind one property, and CopyFrom
' loads another instance's elements into a new collection. The property getter returns the live
' collection, so a caller that adds to it changes this object directly.
Namespace Account.Control.CGroup

'=======================================================================================
'[クラス概要]
'  キャッシュクリアグループクラス
'=======================================================================================
<Serializable()> _
Public Class CCashClearedGroup

#Region " Member "
    '-------------------------------------------------------------------------
    ' メンバー
    '-------------------------------------------------------------------------

    '認証管理
    Private myCashClearedGroups As CObjectCollection(Of CCashClearedGroupElement)
#End Region

#Region " Constractor "
    '-------------------------------------------------------------------------
    ' コンストラクタ
    '-------------------------------------------------------------------------
    Public Sub New()
        myCashClearedGroups = New CObjectCollection(Of CCashClearedGroupElement)
    End Sub
#End Region

#Region " Property "
    '-------------------------------------------------------------------------
    ' 公開プロパティ
    '-------------------------------------------------------------------------
    ''' <summary>Cash Cleared Groups</summary>
    Public Property CashClearedGroups() As CObjectCollection(Of CCashClearedGroupElement)
        Get
            Return myCashClearedGroups
        End Get
        Set(ByVal value As CObjectCollection(Of CCashClearedGroupElement))
            myCashClearedGroups = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new collection instead of clearing the old one, so a reference taken earlier from
    ''' CashClearedGroups keeps its old contents. Each element of from is passed to Add without any
    ''' copy call. from must not be Nothing.
    ''' </summary>
    Public Sub CopyFrom(ByVal from As [CCashClearedGroup])
        myCashClearedGroups = New CObjectCollection(Of CCashClearedGroupElement)
        For Each element As CCashClearedGroupElement In from.CashClearedGroups
            myCashClearedGroups.Add(element)
        Next
    End Sub
#End Region

End Class

End Namespace
