' Holds three ID-location settings as strings: IdBlockNumber "0", IdByteAddress "6" and IdLength
' "1". It offers a value copy and a comparison that checks the fields in order.
Namespace AdminSetting.Permanent.Parameter
    Public Class CHidIClass

#Region "Declare Variable"
        ''' <summary>
        ''' Values are text, not integers. Nothing here checks their range or numeric form, and
        ''' Equals compares them as characters, so "06" does not match "6".
        ''' </summary>
        Private myIdBlockNumber As String = "0"
        Private myIdByteAddress As String = "6"
        Private myIdLength As String = "1"
#End Region

#Region "Properties"
        Public Property IdBlockNumber() As String
            Get
                Return (myIdBlockNumber)
            End Get
            Set(ByVal value As String)
                myIdBlockNumber = value
            End Set
        End Property

        Public Property IdByteAddress() As String
            Get
                Return (myIdByteAddress)
            End Get
            Set(ByVal value As String)
                myIdByteAddress = value
            End Set
        End Property

        Public Property IdLength() As String
            Get
                Return (myIdLength)
            End Get
            Set(ByVal value As String)
                myIdLength = value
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
        Public Function Copy() As CHidIClass

            ' Plain assignment is enough, since every field is an immutable string.
            Dim temp As New CHidIClass
            With temp
                .IdBlockNumber = Me.IdBlockNumber
                .IdByteAddress = Me.IdByteAddress
                .IdLength = Me.IdLength
            End With
            Return (temp)

        End Function

        '****************************************************************
        ' Function. Compare with Other Object like Me
        '
        'Output:True/false
        '****************************************************************
        Public Function Equals(ByVal objInfo As CHidIClass) As Boolean

            With objInfo
                ' The argument must not be Nothing; the first of the three fields that differs
                ' returns False.
                If Not Me.IdBlockNumber.Equals(.IdBlockNumber) Then Return (False)
                If Not Me.IdByteAddress.Equals(.IdByteAddress) Then Return (False)
                If Not Me.IdLength.Equals(.IdLength) Then Return (False)
            End With

            Return (True)

        End Function
#End Region

    End Class
End Namespace
