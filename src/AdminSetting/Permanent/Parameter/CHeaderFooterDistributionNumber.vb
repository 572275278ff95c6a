' Holds the on/off text for the distribution-number item of a header or footer, starting at "On".
' It offers a copy and a case-sensitive comparison of that one value.
Namespace AdminSetting.Permanent.Parameter
    Public Class CHeaderFooterDistributionNumber

#Region "Declare Variable"
        ''' <summary>
        ''' Stored as text rather than a Boolean; CHeaderFooter's constructor depends on this
        ''' default, so every new header or footer starts with this item at "On".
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
        Public Function Copy() As CHeaderFooterDistributionNumber

            Dim temp As New CHeaderFooterDistributionNumber
            With temp
                .Enable = Me.Enable
            End With
            Return (temp)

        End Function

        '****************************************************************
        ' Function. Compare with Other Object like Me
        '
        'Output:True/false
        '****************************************************************
        Public Function Equals(ByVal objInfo As CHeaderFooterDistributionNumber) As Boolean

            With objInfo
                ' The argument must not be Nothing, and the Enable texts must match exactly,
                ' including case.
                If Not Me.Enable.Equals(.Enable) Then Return (False)
            End With

            Return (True)

        End Function
#End Region

    End Class
End Namespace
