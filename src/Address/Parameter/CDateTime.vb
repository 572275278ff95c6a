' Holds one Enable setting as text under the XML type name DateTime. XmlSerializer needs the
' public parameterless constructor. Copy builds a separate instance, and Equals compares the text
' ordinally.
Namespace Address.Parameter
    ''' <summary>
    ''' CDateTime.vb
    ''' Date Time
    ''' VSIP1.5
    ''' 2012.02.07
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="DateTime")> _
Public Class CDateTime

#Region "Declaration"
    Private myEnable As String
#End Region

#Region "Property"
    Public Property Enable() As String
        Get
            Return myEnable
        End Get
        Set(ByVal Value As String)
            myEnable = Value
        End Set
    End Property
#End Region

#Region "Constructor"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        ' Starts as an empty string rather than Nothing, so Equals can call String.Equals on it
        ' without a null check.
        myEnable = ""
    End Sub
#End Region

#Region "Public Method"

    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CDateTime

        Dim devResult As New CDateTime

        With devResult

            .Enable = Me.Enable

        End With

        Return devResult

    End Function

    ''' <summary>
    ''' 等しいかどうか
    ''' </summary>
    ''' <param name="objInfo">比較対象</param>
    ''' <returns>等しいかどうか</returns>
    Public Overloads Function Equals(ByVal objInfo As CDateTime) As Boolean

        ' objInfo must not be Nothing, and the comparison is case-sensitive. Only arguments typed
        ' as CDateTime reach this overload; an argument typed as Object goes to the inherited
        ' reference comparison.
        With objInfo

            If Me.Enable.Equals(.Enable) = False Then Return (False)

        End With

        Return (True)

    End Function

#End Region

End Class
End Namespace
