' Holds a two-field setting, an enabled switch and a value, both kept as text, with a
' field-by-field copy and comparison. The constructor sets every field to a non-Nothing default
' before any property is read.
Namespace AdminSetting.Permanent.Parameter
    Public Class CSummerTime

#Region "define"
        ' Private Member
        Private myEnable As String
        Private myValue As String

#End Region

#Region "Method"

        Public Sub New()

            'Constructor

            ' Private Member variable Initialize
            myEnable = "False"
            ' Enable starts as the text "False" rather than a Boolean, and Value starts empty.
            myValue = ""

        End Sub

#End Region

#Region "Property"

        ''' <summary>
        ''' Enable
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        ''' <summary>
        ''' Value
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal value As String)
                myValue = value
            End Set
        End Property

#End Region

#Region "Function"
        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSummerTime

            ' Both fields are strings, so assigning them gives a fully independent copy.
            Dim objInfo As New CSummerTime()

            With objInfo
                .Enable = Me.Enable
                .Value = Me.Value
            End With

            Return objInfo

        End Function
        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSummerTime) As Boolean

            ' Ordinal, case-sensitive comparison: Enable "False" and "false" are treated as
            ' different settings.
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                ElseIf Not Me.Value.Equals(.Value) Then
                    Return False
                End If
            End With

            Return True

        End Function
#End Region

    End Class
End Namespace
