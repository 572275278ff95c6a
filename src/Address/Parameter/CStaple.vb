Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Serialized as "Staple". Has no SetDefault; all three fields start empty.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="Staple")> _
    Public Class CStaple

        '----- Definition of field name of XML
        Private myEnable As String = ""                         ' Attribute: Enable
        Private myType As String = ""                           ' Attribute: Type
        Private myDirection As String = ""                      ' Attribute: Direction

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
        ''' Direction property
        ''' </summary>
        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal Value As String)
                myDirection = Value
            End Set
        End Property


        ''' <summary>
        ''' Copy a CStaple instance
        ''' </summary>
        ''' <returns>CStaple instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CStaple
            ' All fields are strings, so assigning them yields an independent copy.
            Dim buf As New CStaple
            With buf
                .Enable = Enable
                .Type = Type
                .Direction = Direction
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CStaple instance</param>
        ''' <returns>True: Equal    False: Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CStaple) As Boolean
            With objInfo
                ' All fields compare as exact text, Enable included, so "True" and "true" differ
                ' here, unlike in CStamp. objInfo and each field must not be Nothing.
                If Not (Enable.Equals(.Enable)) Then
                    Return (False)
                End If
                If Not (Type.Equals(.Type)) Then
                    Return (False)
                End If
                If Not (Direction.Equals(.Direction)) Then
                    Return (False)
                End If
            End With
            Return True
        End Function

    End Class
End Namespace
