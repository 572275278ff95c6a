' Describes a distribution number as three text values, a number string, a form number and a start
' number, under the XML type name DistributionNumberInf. All three start empty. Copy moves them to
' a new instance, and Equals requires all three to match. None of the values is parsed here, so
' numeric forms such as "01" and "1" stay distinct.
Namespace Address.Parameter
    ''' <summary>
    ''' CDistributionNumberInf.vb
    ''' Distribution Number Infomation
    ''' VSIP1.5
    ''' 2012.02.10
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="DistributionNumberInf")> _
Public Class CDistributionNumberInf

#Region " Declaration "
    Private myNumberString As String
    Private myFormNumber As String
    Private myStartNumber As String
#End Region

#Region " Property "

    Public Property NumberString() As String
        Get
            Return (myNumberString)
        End Get
        Set(ByVal Value As String)
            myNumberString = Value
        End Set
    End Property
    Public Property FormNumber() As String
        Get
            Return (myFormNumber)
        End Get
        Set(ByVal Value As String)
            myFormNumber = Value
        End Set
    End Property
    Public Property StartNumber() As String
        Get
            Return (myStartNumber)
        End Get
        Set(ByVal Value As String)
            myStartNumber = Value
        End Set
    End Property
#End Region

#Region "Constructor"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        ' All three start as empty strings, so Equals can call String.Equals on each without a
        ' null check.
        myNumberString = ""
        myFormNumber = ""
        myStartNumber = ""
    End Sub
#End Region

#Region "Public Method"
    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CDistributionNumberInf

        Dim devResult As New CDistributionNumberInf

        With devResult

            ' Every field is copied here, so a field added later must also be added here and in
            ' Equals.
            .NumberString = Me.NumberString
            .FormNumber = Me.FormNumber
            .StartNumber = Me.StartNumber

        End With

        Return devResult

    End Function

    ''' <summary>
    ''' 等しいかどうか
    ''' </summary>
    ''' <param name="objInfo">比較対象</param>
    ''' <returns>等しいかどうか</returns>
    Public Overloads Function Equals(ByVal objInfo As CDistributionNumberInf) As Boolean

        With objInfo

            ' Checked in declaration order, returning at the first difference. objInfo must not be
            ' Nothing.
            If Me.NumberString.Equals(.NumberString) = False Then Return (False)
            If Me.FormNumber.Equals(.FormNumber) = False Then Return (False)
            If Me.StartNumber.Equals(.StartNumber) = False Then Return (False)


        End With

        Return (True)

    End Function

#End Region

End Class
End Namespace
