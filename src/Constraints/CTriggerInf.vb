' Describes what sets off a constraint: a type string plus a string, a value list, a min/max pair
' and a Long, each copied and compared by the methods below. CConstraintsInf holds one trigger and
' calls this Copy and Equals from its own. The members mirror CTargetInf without TargetKey and
' Recover, and the type constants carry the same text.
Imports System.Xml.Serialization

Namespace Constraints


    ''' <summary>
    ''' トリガー情報
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CTriggerInf

        ''' <summary>
        ''' Non-Nothing defaults matter, because Copy and Equals call into every member without a
        ''' Nothing check.
        ''' </summary>
        Private myType As String = ""
        Private myValueStr As String = ""
        Private myValueList As CValueList = New CValueList
        Private myValueMinMax As CValueMinMax = New CValueMinMax
        Private myValueInt As Long = 0

        ''' <summary>
        ''' Type is not validated against these names; any string is kept and compared as given.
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

        'トリガー情報タイプ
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

        '------------------------------------------------------------------------
        '   トリガー情報のディープコピーを作る
        '------------------------------------------------------------------------
        Public Function Copy() As CTriggerInf
            Dim item As New CTriggerInf
            With item
                .Type = Me.Type
                .ValueStr = Me.ValueStr
                ' Only the list and the min/max pair need their own Copy. The other members are
                ' immutable strings or a Long.
                .ValueList = Me.ValueList.Copy
                .ValueMinMax = Me.ValueMinMax.Copy
                .ValueInt = Me.ValueInt
            End With

            Return item
        End Function

        '------------------------------------------------------------------------
        '   比較関数
        '------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CTriggerInf) As Boolean

            '比較対象のオブジェクトをトリガー情報に
            With objInfo
                '　トリガー情報タイプの比較
                If Type.Equals(.Type) Then
                Else
                    ' objInfo must not be Nothing. String members use String.Equals, which is
                    ' ordinal and case-sensitive.
                    Return False
                End If

                '値の比較
                If ValueStr.Equals(.ValueStr) Then
                Else
                    Return False
                End If

                'Listの比較
                If ValueList.Equals(.ValueList) Then
                Else
                    ' Every value holder is compared whatever Type says. For example, triggers
                    ' equal in Type and ValueStr but holding value lists of 1 and 2 items return
                    ' False here.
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
                    Return False
                End If


            End With

            ' Reached only when all five members match.
            Return True

        End Function

    End Class

End Namespace
