' Holds three distribution-number settings as strings: NumberString starts empty, FormNumber
' starts at "Variable" and StartNumber starts at "1". It offers a value copy and a comparison that
' checks the fields in order. A CHeaderFooterStamp owns one of these for both its header and its
' footer.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    Public Class CHeaderFooterDistributionNumberInf

#Region "Declare Variable"
        ''' <summary>
        ''' Empty rather than Nothing, so Equals can call NumberString.Equals on a freshly built
        ''' instance.
        ''' </summary>
        Private myNumberString As String = ""
        Private myFormNumber As String = "Variable"
        ''' <summary>
        ''' StartNumber is text, so Equals compares characters rather than numbers: "01" and "1"
        ''' count as different, and nothing here rejects non-numeric text.
        ''' </summary>
        Private myStartNumber As String = "1"
#End Region

#Region "Properties"
        Public Property NumberString() As String
            Get
                Return (myNumberString)
            End Get
            Set(ByVal value As String)
                myNumberString = value
            End Set
        End Property


        Public Property FormNumber() As String
            Get
                Return (myFormNumber)
            End Get
            Set(ByVal value As String)
                myFormNumber = value
            End Set
        End Property

        Public Property StartNumber() As String
            Get
                Return (myStartNumber)
            End Get
            Set(ByVal value As String)
                myStartNumber = value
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
        Public Function Copy() As CHeaderFooterDistributionNumberInf

            ' All three fields are strings, so plain assignment gives a clone that shares nothing
            ' changeable.
            Dim temp As New CHeaderFooterDistributionNumberInf
            With temp
                .NumberString = Me.NumberString
                .FormNumber = Me.FormNumber
                .StartNumber = Me.StartNumber
            End With
            Return (temp)

        End Function

        '****************************************************************
        ' Function. Compare with Other Object like Me
        '
        'Output:True/false
        '****************************************************************
        Public Function Equals(ByVal objInfo As CHeaderFooterDistributionNumberInf) As Boolean

            With objInfo
                ' Fields are checked in declaration order, and the first mismatch returns False;
                ' the argument must not be Nothing.
                If Not Me.NumberString.Equals(.NumberString) Then Return (False)
                If Not Me.FormNumber.Equals(.FormNumber) Then Return (False)
                If Not Me.StartNumber.Equals(.StartNumber) Then Return (False)

            End With

            Return (True)

        End Function
#End Region

    End Class
End Namespace
