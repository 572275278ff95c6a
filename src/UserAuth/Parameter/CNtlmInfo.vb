' Holds one NTLM domain string, serialized under the type name NtlmInfo. The constructor starts it
' empty, Copy transfers it, and Equals compares it ordinally and case-sensitively.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter
    <XmlType(TypeName:="NtlmInfo")> _
   Public Class CNtlmInfo
#Region "Member"
        Private myNtlmDomain As String
#End Region

#Region "Property"
        ''' <summary>
        ''' NTLM の対象ドメイン
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NtlmDomain() As String
            Get
                Return Me.myNtlmDomain
            End Get
            Set(ByVal Value As String)
                Me.myNtlmDomain = Value
            End Set
        End Property
#End Region

#Region "Constructor / Destructor"

        Public Sub New()
            myNtlmDomain = ""
        End Sub

#End Region

#Region "Methods"
        Public Function Copy() As CNtlmInfo
            Dim info As New CNtlmInfo
            With info
                .NtlmDomain = MyClass.NtlmDomain
            End With
            Return info
        End Function
        ''' <summary>
        ''' For example, "ABC" and "abc" compare unequal, because String.Equals is case-sensitive.
        ''' This object's domain must be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CNtlmInfo) As Boolean

            If NtlmDomain.Equals(objInfo.NtlmDomain) = False Then
                Return False
            End If

            Return True

        End Function
#End Region

    End Class
End Namespace
