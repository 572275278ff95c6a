' Holds the date and time format codes that a CHeaderFooterStamp keeps once for both its header
' and its footer. DateType starts at "Date1" and TimeType at "Off". It offers a value copy and a
' two-field comparison.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    Public Class CHeaderFooterDateTimeInf

#Region "Declare Variable"
        ''' <summary>
        ''' Both defaults are plain text codes, and nothing here checks a newly assigned value
        ''' against a set of allowed codes.
        ''' </summary>
        Private myDateType As String = "Date1"
        Private myTimeType As String = "Off"
#End Region

#Region "Properties"
        Public Property DateType() As String
            Get
                Return (myDateType)
            End Get
            Set(ByVal value As String)
                myDateType = value
            End Set
        End Property

        Public Property TimeType() As String
            Get
                Return (myTimeType)
            End Get
            Set(ByVal value As String)
                myTimeType = value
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
        Public Function Copy() As CHeaderFooterDateTimeInf

            ' Strings are immutable, so copying the two values is enough to produce an independent
            ' clone.
            Dim temp As New CHeaderFooterDateTimeInf
            With temp
                .DateType = Me.DateType
                .TimeType = Me.TimeType
            End With
            Return (temp)

        End Function

        '****************************************************************
        ' Function. Compare with Other Object like Me
        '
        'Output:True/false
        '****************************************************************
        Public Function Equals(ByVal objInfo As CHeaderFooterDateTimeInf) As Boolean

            With objInfo
                ' Stops at the first of the two fields that differs; the comparison is ordinal, so
                ' "date1" does not match "Date1".
                If Not Me.DateType.Equals(.DateType) Then Return (False)
                If Not Me.TimeType.Equals(.TimeType) Then Return (False)
            End With

            Return (True)

        End Function
#End Region

    End Class
End Namespace
