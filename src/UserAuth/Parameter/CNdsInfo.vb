' Holds an NDS tree name and context name for XML serialization under the type name NdsInfo. Both
' start empty, Copy transfers them to a new instance, and Equals compares them ordinally in order.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter
    <XmlType(TypeName:="NdsInfo")> _
    Public Class CNdsInfo

#Region "Member"

        Private myNdsTree As String
        Private myNdsContext As String
#End Region

#Region "Property"
        ''' <summary>
        ''' ツリー情報
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NdsTree() As String
            Get
                Return Me.myNdsTree
            End Get
            Set(ByVal Value As String)
                Me.myNdsTree = Value
            End Set
        End Property

        ''' <summary>
        ''' コンテキスト名
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NdsContext() As String
            Get
                Return Me.myNdsContext
            End Get
            Set(ByVal Value As String)
                Me.myNdsContext = Value
            End Set
        End Property

#End Region

#Region "Constructor / Destructor"

        ''' <summary>
        ''' Empty strings keep Equals from calling String.Equals on Nothing for a new object.
        ''' </summary>
        Public Sub New()
            myNdsTree = ""
            myNdsContext = ""
        End Sub

#End Region

#Region "Methods"
        Public Function Copy() As CNdsInfo
            Dim info As New CNdsInfo
            With info
                .NdsTree = MyClass.NdsTree
                .NdsContext = MyClass.NdsContext
            End With
            Return info
        End Function
        ''' <summary>
        ''' Comparison is case-sensitive, so tree names differing only in letter case are unequal. A
        ''' Nothing on objInfo's side compares unequal rather than failing, but objInfo itself must
        ''' exist.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CNdsInfo) As Boolean

            If NdsTree.Equals(objInfo.NdsTree) = False Then
                Return False
            End If
            If NdsContext.Equals(objInfo.NdsContext) = False Then
                Return False
            End If

            Return True

        End Function
#End Region

    End Class
End Namespace
