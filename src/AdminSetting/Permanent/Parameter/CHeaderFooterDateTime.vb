' Holds the on/off text for the date-and-time item of a header or footer, starting at "On". It
' offers a copy and a case-sensitive comparison of that single value.
Namespace AdminSetting.Permanent.Parameter
    Public Class CHeaderFooterDateTime

#Region "Declare Variable"
        ''' <summary>
        ''' Stored as text; because CHeaderFooter's constructor creates one of these, every new
        ''' header or footer starts with this item at "On".
        ''' </summary>
        Private myEnable As String = "On"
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
        Public Function Copy() As CHeaderFooterDateTime

            Dim temp As New CHeaderFooterDateTime
            With temp
                ' Copying the one immutable string is enough to make the clone independent.
                .Enable = Me.Enable
            End With
            Return (temp)

        End Function

        '****************************************************************
        ' Function. Compare with Other Object like Me
        '
        'Output:True/false
        '****************************************************************
        Public Function Equals(ByVal objInfo As CHeaderFooterDateTime) As Boolean

            With objInfo
                ' The argument and this side's Enable must be non-Nothing; "on" and "On" compare
                ' as unequal.
                If Not Me.Enable.Equals(.Enable) Then Return (False)
            End With

            Return (True)

        End Function
#End Region

    End Class
End Namespace
