' Wraps a single string value so that it can be copied, compared and serialized to XML as its own
' element type; CValueInf holds one of these.
Imports System.Xml.Serialization

Namespace Constraints

    ''' <summary>
    ''' ターゲット値
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CTargetValue

        Private myValue As String = ""

        '------------------------------------------------------------------------
        '   PROPERTY
        '------------------------------------------------------------------------
        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal value As String)
                myValue = value
            End Set
        End Property

        '------------------------------------------------------------------------
        '   ターゲット値のディープコピーを作る
        '------------------------------------------------------------------------
        Public Function Copy() As CTargetValue
            ' Assigning the string directly is enough for an independent copy, because strings are
            ' immutable.
            Dim item As New CTargetValue
            With item
                .Value = Me.Value
            End With

            Return item
        End Function

        '------------------------------------------------------------------------
        '   比較関数
        '------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CTargetValue) As Boolean

            '比較対象のオブジェクトをターゲット値に
            With objInfo
                '値の比較
                If Value.Equals(.Value) Then
                Else
                    ' Value uses String.Equals, which is ordinal and case-sensitive, so "ON" and
                    ' "on" differ. objInfo must not be Nothing.
                    Return False
                End If

            End With

            Return True

        End Function

    End Class

End Namespace
