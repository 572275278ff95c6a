' Holds the sleep mode switch and its value as strings, serialized under the type name SleepMode,
' with Boolean and display views layered on top. Enable is read through IsEnable via CBool. Value
' is shown through DispValue, which substitutes "0" when the text is not numeric.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    <XmlType(TypeName:="SleepMode")> _
    Public Class CSleepMode

        ''' <summary>
        ''' Kept as "True" or "False" text; IsEnable's setter assigns a Boolean here, which converts
        ''' to one of those two words.
        ''' </summary>
        Private myEnable As String = "False"
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property

        Private myValue As String = ""
        Public Property Value() As String
            Get
                Return Me.myValue
            End Get
            Set(ByVal Value As String)
                Me.myValue = Value
            End Set
        End Property
        Public Sub New()

        End Sub

        Public Function Copy() As CSleepMode
            Dim tmp As New CSleepMode

            With tmp
                .Enable = Me.Enable
                .Value = Me.Value
            End With

            Return tmp
        End Function

        Public Overloads Function Equals(ByVal objInfo As CSleepMode) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Value.Equals(.Value) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' CBool accepts "True", "False" and numeric text such as "1"; any other string, including
        ''' an empty one, throws InvalidCastException.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CBool(Me.myEnable)
            End Get
            Set(ByVal Value As Boolean)
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' ■DispValue()
        ''' [機能]    CSleepModeのvalueをValidateして0または自分のValueを返す。
        ''' [引数]    なし
        ''' [戻り値]  0または自分のValue
        ''' </summary>
        ''' <remarks>xsd.exeの関係で整数型にできないため</remarks>
        Public Function DispValue() As String
            ' Example: "" and "abc" give "0", while "30" is returned unchanged.
            If IsNumeric(myValue) = False Then
                Return "0"
            End If
            Return myValue.ToString
        End Function
    End Class

End Namespace
