' Holds a single Enable value as text under the XML type name DistributionNumber. Copy produces a
' separate instance, and Equals compares that one value.
Namespace Address.Parameter
    ''' <summary>
    ''' CDistributionNumber.vb
    ''' DistributionNumber
    ''' VSIP1.5
    ''' 2012.02.10
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="DistributionNumber")> _
Public Class CDistributionNumber

#Region " Declaration "

    Private myEnable As String

#End Region

#Region " Property "

    ''' <summary>
    ''' Enable &amp; Disable
    ''' </summary>
    Public Property Enable() As String
        Get
            Return (myEnable)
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

        ' Empty string rather than Nothing, which keeps Equals from failing on a new instance.
        myEnable = ""

    End Sub
#End Region

#Region "Public Method"
    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CDistributionNumber

        ' Built through the constructor, so the field starts empty before it is overwritten.
        Dim devResult As New CDistributionNumber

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
    Public Overloads Function Equals(ByVal objInfo As CDistributionNumber) As Boolean

        With objInfo

            ' Exact, case-sensitive text match, so "True" and "true" are treated as different.
            ' objInfo must not be Nothing.
            If Me.Enable.Equals(.Enable) = False Then Return (False)

        End With

        Return (True)

    End Function

#End Region

End Class
End Namespace
