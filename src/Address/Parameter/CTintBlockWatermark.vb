Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Serialized as "TintBlockWatermark". Has no fields, so Copy returns a fresh empty instance
    ''' and Equals returns True for any argument.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="TintBlockWatermark")> _
    Public Class CTintBlockWatermark


        ''' <summary>
        ''' Copy a CTintBlockWatermark instance
        ''' </summary>
        ''' <returns>CTintBlockWatermark instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTintBlockWatermark
            Dim buf As New CTintBlockWatermark
            With buf
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CTintBlockWatermark instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTintBlockWatermark) As Boolean
            With objInfo
            End With
            Return True
        End Function

    End Class
End Namespace
