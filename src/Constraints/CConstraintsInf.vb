' Models one constraint as a trigger, a type string and a list of targets, along with a typed,
' XML-serializable list of such constraints. Copy on either class builds a new object graph by
' calling Copy on the nested trigger, the target list and each element, so edits to the copy never
' reach the source. Equals on either class compares member by member and stops at the first
' difference. The list version walks elements by position and hands each pair to the element
' Equals, which in turn hands off to the trigger and target-list Equals.
Imports System.Xml.Serialization

Namespace Constraints

    ''' <summary>
    ''' 制約情報
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CConstraintsInf

        ''' <summary>
        ''' Field initializers give every new instance non-Nothing nested objects. Copy and Equals
        ''' rely on this, because both call into TriggerInf and TargetList without a Nothing check.
        ''' </summary>
        Private myTriggerInf As CTriggerInf = New CTriggerInf
        Private myType As String = ""
        Private myTargetList As CTargetList = New CTargetList

        ''' <summary>
        ''' These are candidate values for Type, but the property setter does not check against
        ''' them, so any string is stored, copied and compared as given.
        ''' </summary>
        Public Const TYPE_ActMessage As String = "ActMessage"
        Public Const TYPE_ActOverwrite As String = "ActOverwrite"
        Public Const TYPE_NoAction As String = "NoAction"

        '------------------------------------------------------------------------
        '   PROPERTY
        '------------------------------------------------------------------------
        Public Property TriggerInf() As CTriggerInf
            Get
                Return myTriggerInf
            End Get
            Set(ByVal value As CTriggerInf)
                myTriggerInf = value
            End Set
        End Property

        '制約情報タイプ
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property

        Public Property TargetList() As CTargetList
            Get
                Return myTargetList
            End Get
            Set(ByVal value As CTargetList)
                myTargetList = value
            End Set
        End Property

        '------------------------------------------------------------------------
        '   制約情報のディープコピーを作る
        '------------------------------------------------------------------------
        Public Function Copy() As CConstraintsInf
            Dim item As New CConstraintsInf
            With item
                ' TriggerInf and TargetList are rebuilt through their own Copy so the new
                ' constraint shares no mutable object. Type can be assigned directly because
                ' strings are immutable.
                .TriggerInf = TriggerInf.Copy
                .Type = Me.Type
                .TargetList = TargetList.Copy
            End With

            Return item

        End Function

        '------------------------------------------------------------------------
        '   比較関数
        '------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CConstraintsInf) As Boolean

            '比較対象のオブジェクトを制約条件に
            With objInfo
                'トリガー情報の比較
                If TriggerInf.Equals(.TriggerInf) Then
                Else
                    ' Reached when the triggers differ. objInfo must not be Nothing, since its
                    ' members are read here without a check.
                    Return False
                End If

                '制約情報タイプの比較
                If Type.Equals(.Type) Then
                Else
                    ' Type uses String.Equals, which is ordinal and case-sensitive, so "NoAction"
                    ' and "noaction" count as different.
                    Return False
                End If

                'ターゲットリストの比較
                If TargetList.Equals(.TargetList) Then
                Else
                    Return False
                End If


            End With

            ' Reached only when trigger, type and target list all match.
            Return True

        End Function

    End Class

    ''' <summary>
    ''' 制約情報のリスト
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CConstraintsList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Xmlシリアライズ用デフォルトコンストラクタ
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Items are stored in the base ArrayList as Object and cast back here. An index outside 0
        ''' to Count - 1 raises ArgumentOutOfRangeException.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CConstraintsInf
            Get
                Return CType(List.Item(index), CConstraintsInf)
            End Get
            Set(ByVal value As CConstraintsInf)
                List.Item(index) = value
            End Set
        End Property

        ''' <summary>
        ''' CollectionBase rejects Nothing with ArgumentNullException, so the list never holds
        ''' Nothing and Copy and Equals can call into every element. Add returns the index of the
        ''' new element.
        ''' </summary>
        Public Function Add(ByVal value As CConstraintsInf) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf, Remove and Contains go through Object.Equals, which CConstraintsInf does not
        ''' override. They therefore find only the same instance, not an equal copy.
        ''' </summary>
        Public Function IndexOf(ByVal value As CConstraintsInf) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CConstraintsInf)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CConstraintsInf)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CConstraintsInf) As Boolean
            Return List.Contains(value)
        End Function

        ''' -------------------------------------------------------------------------
        ''' <summary>
        '''     このオブジェクトのコピーを作る
        ''' </summary>
        ''' <returns>このインスタンスのコピー</returns>
        ''' -------------------------------------------------------------------------
        Public Function Copy() As CConstraintsList

            Dim newItem As CConstraintsList = New CConstraintsList
            ' For an empty list the loop runs zero times and an empty list is returned.
            For index As Integer = 0 To Count - 1
                newItem.Add(Item(index).Copy)
            Next
            Return newItem

        End Function

        ''' -------------------------------------------------------------------------
        ''' <summary>
        '''     指定された値とリストの要素が等しいか確認
        ''' </summary>
        ''' <param name="objInfo">比較されるオブジェクト</param>
        ''' <returns>true:等しい / false:等しくない</returns>
        ''' -------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CConstraintsList) As Boolean

            If objInfo Is Nothing Then
                Return False
            End If

            'カウント数で先に確認
            If objInfo.Count <> Count Then
                Return False
            End If

            'カウント数は同じなので全アイテムを調べる
            For index As Integer = 0 To Count - 1
                ' Elements are compared pair by pair at the same index, so order matters: [A, B]
                ' and [B, A] compare unequal unless A equals B.
                If objInfo(index).Equals(Me.Item(index)) Then
                Else
                    Return False
                End If
            Next

            'すべてのアイテムが等しい場合
            Return True

        End Function

    End Class

End Namespace
