Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Serialized as "Sort". Has no SetDefault; both fields start empty.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="Sort")> _
    Public Class CSort

        '----- Definition of field name of XML
        Private myEnable As String = ""                             ' Attribute: Enable
        Private myType As String = ""                              ' Attribute: Type

        '----- Definition of property

        ''' <summary>
        ''' Enable property
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Type property
        ''' </summary>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        ''' <summary>
        ''' Copy a CSort instance
        ''' </summary>
        ''' <returns>CSort instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSort
            Dim buf As New CSort
            With buf
                .Enable = Enable
                .Type = Type
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CSort instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSort) As Boolean
            With objInfo
                ' Enable and Type are compared as exact text. objInfo, or either field being
                ' Nothing, throws NullReferenceException.
                If Not (Enable.Equals(.Enable)) Then
                    Return (False)
                End If
                If Not (Type.Equals(.Type)) Then
                    Return (False)
                End If
            End With
            Return True
        End Function


    End Class
End Namespace
