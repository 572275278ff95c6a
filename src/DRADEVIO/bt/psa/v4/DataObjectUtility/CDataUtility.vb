' Reads one value out of an object graph by a dotted property path, and converts hex text to
' Base64. GetValueByPath reads one public property per path segment by reflection and recurses
' into the value it finds. ConvertHexDataToMimeData parses the hex through hexStringToByteArray
' before encoding. Both entry points catch any exception and return an empty string instead.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device
Imports System.Reflection

Namespace Global.DRADEVIO.bt.psa.v4.DataObjectUtility
    Public Class CDataUtility
        Public Shared Function GetValueByPath(ByVal target As Object, ByVal path As String) As String

            ' Only the first dot splits the path. "Version.Major" on a CWsdl reads Version, then
            ' recurses with "Major" on the CWsdlVersion it finds. This line is outside the Try, so
            ' a Nothing path throws to the caller.
            Dim Point As Integer = path.IndexOf(".")

            Dim FirstPath As String

            If Point = -1 Then
                FirstPath = path
            Else
                FirstPath = path.Substring(0, Point)
            End If

            Try
                Dim t As Type = target.GetType
                Dim proper As PropertyInfo = t.GetProperty(FirstPath)

                ' A name with no matching public property leaves proper as Nothing, so this call
                ' throws and the Catch returns an empty string.
                Dim value As Object = proper.GetValue(target, Nothing)

                If value Is Nothing Then
                    Return ""
                End If

                ' A String-typed property ends the walk, even if more segments remain in the path.
                ' With no dot left, the value read here is the result whatever its type.
                If proper.PropertyType.Name.Equals("String") OrElse Point = -1 Then
                    Return Convert.ToString(value)
                End If

                Dim newPath As String = path.Substring(Point + 1)
                Return GetValueByPath(value, newPath)
            Catch ex As Exception

            End Try

            Return ""
        End Function

        Public Shared Function ConvertHexDataToMimeData(ByVal source As String) As String
            Try
                ' An odd-length input gives Nothing, which ToBase64String rejects, so the result
                ' is an empty string. "12345678" becomes the bytes 12 34 56 78 and then
                ' "EjRWeA==".
                Dim data As Byte() = hexStringToByteArray(source)
                Return Convert.ToBase64String(data)
            Catch ex As Exception

            End Try

            Return ""
        End Function
        ''' <summary>
        ''' ""12345678"⇒{0x12,0x34,0x56,0x78}"
        ''' </summary>
        Public Shared Function hexStringToByteArray(ByVal hexString As String) As Byte()
            'ex)"12345678"->(byte[]){0x12,0x34,0x56,0x78}
            If hexString.Length Mod 2 <> 0 Then Return Nothing

            ' The upper bound is half the length minus one, so "" gives an empty array and the
            ' loop never runs.
            Dim ret(Convert.ToInt32(hexString.Length / 2 - 1)) As Byte
            For i As Integer = 0 To hexString.Length / 2 - 1
                ' Each byte comes from characters i*2 and i*2+1. A non-hex pair throws
                ' FormatException here, and this method does not catch it.
                ret(i) = Byte.Parse(hexString.Substring(i * 2, 2), System.Globalization.NumberStyles.AllowHexSpecifier)
            Next
            Return ret
        End Function
    End Class
End Namespace
