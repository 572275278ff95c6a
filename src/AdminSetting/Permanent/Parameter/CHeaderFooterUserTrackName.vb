' Holds the on/off text for the user-track-name item of a header or footer, starting at "On". It
' offers a copy and an exact comparison of that single value.
Namespace AdminSetting.Permanent.Parameter
    Public Class CHeaderFooterUserTrackName

#Region "Declare Variable"
        ''' <summary>
        ''' Stored as text rather than a Boolean; every newly constructed CHeaderFooter starts with
        ''' this item at "On" because of this default.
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
        Public Function Copy() As CHeaderFooterUserTrackName

            Dim temp As New CHeaderFooterUserTrackName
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
        Public Function Equals(ByVal objInfo As CHeaderFooterUserTrackName) As Boolean

            With objInfo
                ' The argument must not be Nothing; Enable is compared ordinally, so case
                ' differences count as a mismatch.
                If Not Me.Enable.Equals(.Enable) Then Return (False)
            End With

            Return (True)

        End Function
#End Region

    End Class
End Namespace
