' Holds a pair of Long bounds, Min and Max, for triggers and targets, with a value copy and a
' field-by-field comparison.
Imports System.Xml.Serialization

Namespace Constraints
    ''' <summary>
    ''' 値情報(Min/Max)
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CValueMinMax

        ''' <summary>
        ''' Both bounds start at 0 and are not checked against each other, so a Min greater than Max
        ''' is stored, copied and compared as given.
        ''' </summary>
        Private myMin As Long = 0
        Private myMax As Long = 0

        '------------------------------------------------------------------------
        '   PROPERTY
        '------------------------------------------------------------------------
        Public Property Min() As Long
            Get
                Return myMin
            End Get
            Set(ByVal value As Long)
                myMin = value
            End Set
        End Property

        Public Property Max() As Long
            Get
                Return myMax
            End Get
            Set(ByVal value As Long)
                myMax = value
            End Set
        End Property

        '------------------------------------------------------------------------
        '   値情報のディープコピーを作る
        '------------------------------------------------------------------------
        Public Function Copy() As CValueMinMax
            Dim item As New CValueMinMax
            With item
                .Min = Me.Min
                .Max = Me.Max
            End With

            Return item
        End Function


        '------------------------------------------------------------------------
        '   比較関数
        '------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CValueMinMax) As Boolean

            '比較対象のオブジェクトを値情報に
            With objInfo
                'Minの比較
                If Min.Equals(.Min) Then
                Else
                    ' objInfo must not be Nothing. The check stops at Min, so Min 1/Max 9 against
                    ' Min 2/Max 9 returns False without reading Max.
                    Return False
                End If

                'Maxの比較
                If Max.Equals(.Max) Then
                Else
                    Return False
                End If

            End With

            ' Reached only when both Min and Max are equal.
            Return True

        End Function

    End Class

End Namespace
