' Holds a value entry that wraps a CTargetValue, along with a typed, XML-serializable list of
' those entries that triggers and targets use as their ValueList. Copy on the list copies each
' entry, and each entry copies its CTargetValue, so the result shares no mutable objects with the
' source. Equals on the list checks Count first, then compares entries by position through
' CValueInf.Equals, which compares the wrapped strings.
Imports System.Xml.Serialization

Namespace Constraints
    ''' <summary>
    ''' 値情報
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CValueInf

        ''' <summary>
        ''' Initialized so that Copy and Equals can call into TargetValue without a Nothing check.
        ''' </summary>
        Private myTargetValue As CTargetValue = New CTargetValue

        '------------------------------------------------------------------------
        '   PROPERTY
        '------------------------------------------------------------------------
        Public Property TargetValue() As CTargetValue
            Get
                Return myTargetValue
            End Get
            Set(ByVal value As CTargetValue)
                myTargetValue = value
            End Set
        End Property


        '------------------------------------------------------------------------
        '   値情報のディープコピーを作る
        '------------------------------------------------------------------------
        Public Function Copy() As CValueInf
            Dim item As New CValueInf
            With item
                .TargetValue = TargetValue.Copy
            End With

            Return item

        End Function


        '------------------------------------------------------------------------
        '   比較関数
        '------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CValueInf) As Boolean

            '比較対象のオブジェクトを値情報に
            With objInfo

                If TargetValue.Equals(.TargetValue) Then
                Else
                    ' objInfo must not be Nothing, since its TargetValue is read directly.
                    Return False
                End If

            End With

            Return True

        End Function

    End Class

    ''' <summary>
    ''' 値情報のリスト
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CValueList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Xmlシリアライズ用デフォルトコンストラクタ
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Items are stored as Object in the base ArrayList and cast back here. An out-of-range
        ''' index raises ArgumentOutOfRangeException.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CValueInf
            Get
                Return CType(List.Item(index), CValueInf)
            End Get
            Set(ByVal value As CValueInf)
                List.Item(index) = value
            End Set
        End Property

        ''' <summary>
        ''' CollectionBase rejects Nothing with ArgumentNullException, so Copy and Equals can rely
        ''' on every element existing. Add returns the new index.
        ''' </summary>
        Public Function Add(ByVal value As CValueInf) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf, Remove and Contains use Object.Equals, which CValueInf does not override, so
        ''' only the same instance matches.
        ''' </summary>
        Public Function IndexOf(ByVal value As CValueInf) As Integer
            Return List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CValueInf)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CValueInf)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CValueInf) As Boolean
            Return List.Contains(value)
        End Function

        ''' -------------------------------------------------------------------------
        ''' <summary>
        '''     このオブジェクトのコピーを作る
        ''' </summary>
        ''' <returns>このインスタンスのコピー</returns>
        ''' -------------------------------------------------------------------------
        Public Function Copy() As CValueList

            Dim newItem As CValueList = New CValueList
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
        Public Function Equals(ByVal objInfo As CValueList) As Boolean

            If objInfo Is Nothing Then
                Return False
            End If

            'カウント数で先に確認
            If objInfo.Count <> Count Then
                ' For example, a list of 2 values compared with a list of 3 returns False here
                ' without reading any element.
                Return False
            End If

            'カウント数は同じなので全アイテムを調べる
            For index As Integer = 0 To Count - 1
                ' Order counts: values "A", "B" against "B", "A" fail at index 0.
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
