' Describes one target of a constraint: a key, a type string, several value holders (a string, a
' list of values, a min/max pair and a Long) and a Recover string, along with a typed list of
' targets. CConstraintsInf holds a CTargetList and reaches these Copy and Equals methods through
' its own. Copy duplicates the nested list and min/max objects and assigns the other members
' directly. Equals checks each member in a fixed order and returns False at the first mismatch.
Imports System.Xml.Serialization

Namespace Constraints

    ''' <summary>
    ''' ターゲット情報
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CTargetInf

        ''' <summary>
        ''' Every field starts non-Nothing, and Copy and Equals depend on this because they call
        ''' methods on each member without a Nothing check. If a setter assigns Nothing, those calls
        ''' raise NullReferenceException.
        ''' </summary>
        Private myTargetKey As String = ""
        Private myType As String = ""
        Private myValueStr As String = ""
        Private myValueList As CValueList = New CValueList
        Private myValueMinMax As CValueMinMax = New CValueMinMax
        Private myValueInt As Long = 0
        Private myRecover As String = ""

        ''' <summary>
        ''' These are candidate values for Type, with the same text as the constants in CTriggerInf.
        ''' Type is not checked against them, and nothing here ties a type to a particular value
        ''' field.
        ''' </summary>
        Public Const TYPE_CONSTRAINT_TYPE_AND_VALUE As String = "CONSTRAINT_TYPE_AND_VALUE"
        Public Const TYPE_CONSTRAINT_TYPE_LT_MAX As String = "CONSTRAINT_TYPE_LT_MAX"
        Public Const TYPE_CONSTRAINT_TYPE_LT_MIN As String = "CONSTRAINT_TYPE_LT_MIN"
        Public Const TYPE_CONSTRAINT_TYPE_LT_MINMAX As String = "CONSTRAINT_TYPE_LT_MINMAX"
        Public Const TYPE_CONSTRAINT_TYPE_LTEQ_MAX As String = "CONSTRAINT_TYPE_LTEQ_MAX"
        Public Const TYPE_CONSTRAINT_TYPE_LTEQ_MIN As String = "CONSTRAINT_TYPE_LTEQ_MIN"
        Public Const TYPE_CONSTRAINT_TYPE_LTEQ_MINMAX As String = "CONSTRAINT_TYPE_LTEQ_MINMAX"
        Public Const TYPE_CONSTRAINT_TYPE_NOT As String = "CONSTRAINT_TYPE_NOT"
        Public Const TYPE_CONSTRAINT_TYPE_OR_VALUE As String = "CONSTRAINT_TYPE_OR_VALUE"
        Public Const TYPE_CONSTRAINT_TYPE_VALUE As String = "CONSTRAINT_TYPE_VALUE"

        '------------------------------------------------------------------------
        '   PROPERTY 
        '------------------------------------------------------------------------

        'ターゲットキー
        Public Property TargetKey() As String
            Get
                Return myTargetKey
            End Get
            Set(ByVal value As String)
                myTargetKey = value
            End Set
        End Property

        'ターゲット情報タイプ
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property

        Public Property ValueStr() As String
            Get
                Return myValueStr
            End Get
            Set(ByVal value As String)
                myValueStr = value
            End Set
        End Property

        Public Property ValueList() As CValueList
            Get
                Return myValueList
            End Get
            Set(ByVal value As CValueList)
                myValueList = value
            End Set
        End Property

        Public Property ValueMinMax() As CValueMinMax
            Get
                Return myValueMinMax
            End Get
            Set(ByVal value As CValueMinMax)
                myValueMinMax = value
            End Set
        End Property

        Public Property ValueInt() As Long
            Get
                Return myValueInt
            End Get
            Set(ByVal value As Long)
                myValueInt = value
            End Set
        End Property

        ' SDK要件 #4 Setting_Item_Information　全般 Recover追加
        Public Property Recover() As String
            Get
                Return myRecover
            End Get
            Set(ByVal value As String)
                myRecover = value
            End Set
        End Property

        '------------------------------------------------------------------------
        '   ターゲット情報のディープコピーを作る
        '------------------------------------------------------------------------
        Public Function Copy() As CTargetInf
            Dim item As New CTargetInf
            With item
                .TargetKey = Me.TargetKey
                .Type = Me.Type
                .ValueStr = Me.ValueStr
                ' ValueList and ValueMinMax are rebuilt through their own Copy so the new target
                ' shares no mutable object. The strings and the Long are assigned directly because
                ' they are immutable or plain values.
                .ValueList = Me.ValueList.Copy
                .ValueMinMax = Me.ValueMinMax.Copy
                .ValueInt = Me.ValueInt
                .Recover = Me.Recover
            End With

            Return item
        End Function

        '------------------------------------------------------------------------
        '   比較関数
        '------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CTargetInf) As Boolean

            '比較対象のオブジェクトをターゲット情報に
            With objInfo
                'ターゲットキーの比較
                If TargetKey.Equals(.TargetKey) Then
                Else
                    ' objInfo must not be Nothing, since its members are read directly. String
                    ' members use String.Equals, which is ordinal and case-sensitive.
                    Return False
                End If

                '　ターゲット情報タイプの比較
                If Type.Equals(.Type) Then
                Else
                    Return False
                End If

                '値の比較
                If ValueStr.Equals(.ValueStr) Then
                Else
                    ' Every value holder is compared whatever Type holds. For example, two targets
                    ' with equal Type and ValueStr, one with Min 0 and the other with Min 1 in
                    ' ValueMinMax, still return False.
                    Return False
                End If

                'Listの比較
                If ValueList.Equals(.ValueList) Then
                Else
                    Return False
                End If

                'MinMaxの比較
                If ValueMinMax.Equals(.ValueMinMax) Then
                Else
                    Return False
                End If

                'ValueIntの比較
                If ValueInt.Equals(.ValueInt) Then
                Else
                    ' ValueInt is a Long, so this is a plain numeric check: 5 matches 5 but not 6.
                    Return False
                End If

                'Recoverの比較
                If Recover.Equals(.Recover) Then
                Else
                    ' Recover takes part in equality just as it does in Copy, so changing only
                    ' Recover on a copy makes it compare unequal to its source.
                    Return False
                End If


            End With

            ' Reached only when all seven members match.
            Return True

        End Function

    End Class


    ''' <summary>
    ''' ターゲット情報のリスト
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CTargetList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Xmlシリアライズ用デフォルトコンストラクタ
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Items live in the base ArrayList as Object and are cast back on read. An index outside 0
        ''' to Count - 1 raises ArgumentOutOfRangeException.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CTargetInf
            Get
                Return CType(List.Item(index), CTargetInf)
            End Get
            Set(ByVal value As CTargetInf)
                List.Item(index) = value
            End Set
        End Property

        ''' <summary>
        ''' CollectionBase refuses Nothing with ArgumentNullException, so every stored element can
        ''' be copied and compared. Add returns the index of the new element.
        ''' </summary>
        Public Function Add(ByVal value As CTargetInf) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf, Remove and Contains use Object.Equals, which CTargetInf does not override, so
        ''' they find only the same instance, not an equal copy.
        ''' </summary>
        Public Function IndexOf(ByVal value As CTargetInf) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CTargetInf)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CTargetInf)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CTargetInf) As Boolean
            Return List.Contains(value)
        End Function


        ''' -------------------------------------------------------------------------
        ''' <summary>
        '''     このオブジェクトのコピーを作る
        ''' </summary>
        ''' <returns>このインスタンスのコピー</returns>
        ''' -------------------------------------------------------------------------
        Public Function Copy() As CTargetList

            Dim newItem As CTargetList = New CTargetList
            For index As Integer = 0 To Count - 1
                ' Each element is copied through CTargetInf.Copy, which gives an independent list.
                ' An empty source yields an empty list.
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
        Public Function Equals(ByVal objInfo As CTargetList) As Boolean

            If objInfo Is Nothing Then
                Return False
            End If

            'カウント数で先に確認
            If objInfo.Count <> Count Then
                Return False
            End If

            'カウント数は同じなので全アイテムを調べる
            For index As Integer = 0 To Count - 1
                ' The comparison goes position by position through CTargetInf.Equals, with the
                ' argument's element as receiver. The same targets in a different order compare
                ' unequal.
                If objInfo(index).Equals(Me.Item(index)) Then
                Else
                    Return False
                End If
            Next

            '全てのアイテムが等しい場合
            Return True

        End Function


    End Class


End Namespace
