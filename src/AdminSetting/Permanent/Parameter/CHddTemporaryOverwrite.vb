' Holds two settings for a temporary overwrite as strings, with Enable starting as "False" and
' Mode as "Mode1". It offers a value copy and a case-sensitive field comparison.
Namespace AdminSetting.Permanent.Parameter
    Public Class CHddTemporaryOverwrite

#Region "Declare Variable"
        ''' <summary>
        ''' Enable is text, not a Boolean. Equals compares it with String.Equals, so "false" and
        ''' "False" count as different values.
        ''' </summary>
        Private myEnable As String = "False"
        Private myMode As String = "Mode1"
#End Region

#Region "Properties"
        Public Property Enable() As String
            Get
                Return (myEnable)
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        Public Property Mode() As String
            Get
                Return (myMode)
            End Get
            Set(ByVal value As String)
                myMode = value
            End Set
        End Property
#End Region

#Region "Constructor"
        Public Sub New()
            MyBase.New()

        End Sub
#End Region


#Region "Method"
        '****************************************************************
        ' Function. Copy Object
        '
        'Output:objectcopy
        '****************************************************************
        Public Function Copy() As CHddTemporaryOverwrite

            ' Both fields are immutable strings, so this copy shares nothing changeable with the
            ' source.
            Dim temp As New CHddTemporaryOverwrite
            With temp
                .Enable = Me.Enable
                .Mode = Me.Mode
            End With
            Return (temp)

        End Function

        '****************************************************************
        ' Function. Compare with Other Object like Me
        '
        'Output:True/false
        '****************************************************************
        Public Function Equals(ByVal objInfo As CHddTemporaryOverwrite) As Boolean

            ' The argument and both properties on this side must be non-Nothing; the first field
            ' that differs returns False.
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return (False)
                If Not Me.Mode.Equals(.Mode) Then Return (False)
            End With

            Return (True)

        End Function
#End Region

    End Class
End Namespace
