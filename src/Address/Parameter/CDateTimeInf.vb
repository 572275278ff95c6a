' Pairs a date format value and a time format value, both kept as text, under the XML type name
' DateTimeInf. The constructor starts both at empty strings. Copy moves both to a new instance,
' and Equals requires both to match exactly.
Namespace Address.Parameter
    ''' <summary>
    ''' CDateTimeInf.vb
    ''' Date &amp; Time Information
    ''' VSIP1.5
    ''' 2012.02.07
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="DateTimeInf")> _
Public Class CDateTimeInf

#Region "Declaration"
    Private myDateType As String
    Private myTimeType As String
#End Region

#Region "Property"
    Public Property DateType() As String
        Get
            Return myDateType
        End Get
        Set(ByVal Value As String)
            myDateType = Value
        End Set
    End Property
    Public Property TimeType() As String
        Get
            Return myTimeType
        End Get
        Set(ByVal Value As String)
            myTimeType = Value
        End Set
    End Property
#End Region

#Region "Constructor"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        ' Empty strings, not Nothing, so Equals can call String.Equals on each field, and two new
        ' instances compare equal.
        myDateType = ""
        myTimeType = ""
    End Sub
#End Region

#Region "Public Method"

    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CDateTimeInf

        Dim devResult As New CDateTimeInf

        With devResult

            .DateType = Me.DateType
            .TimeType = Me.TimeType

        End With

        Return devResult

    End Function

    ''' <summary>
    ''' 等しいかどうか
    ''' </summary>
    ''' <param name="objInfo">比較対象</param>
    ''' <returns>等しいかどうか</returns>
    Public Overloads Function Equals(ByVal objInfo As CDateTimeInf) As Boolean

        With objInfo

            ' Case-sensitive ordinal comparison, so "Date" and "date" differ. Returns at the first
            ' mismatch, and objInfo must not be Nothing.
            If Me.DateType.Equals(.DateType) = False Then Return (False)
            If Me.TimeType.Equals(.TimeType) = False Then Return (False)

        End With

        Return (True)

    End Function

#End Region

End Class
End Namespace
