' Holds one color-space string that defaults to "FullColor", with Copy, Equals and an IsColor test
' all built on that value.
Imports System
Namespace AdminSetting.DetailInfo
''' <summary>
''' ÉZÉìÉTÉâÉX
''' </summary>
Public Class CSensor

    ''' <summary>ãêì¸óÕêF</summary>
    Public Property ColorSpace() As String
        Get
            Return myColorSpace
        End Get
        Set(ByVal Value As String)
            myColorSpace = Value
        End Set
    End Property
    Private myColorSpace As String = COLORSPACE_COLOR
    Private Const COLORSPACE_COLOR As String = "FullColor"

    '''<summary>
    ''' ÉRÉsÅ[
    ''' </summary>
    Public Function Copy() As CSensor
        Dim ret As New CSensor
        ret.ColorSpace = Me.ColorSpace
        Return ret
    End Function

    ''' <summary>
    ''' ìØìô
    ''' </summary>
    Public Function Equals(ByVal objInfo As CSensor) As Boolean
        ' Ordinal, case-sensitive comparison; throws if the argument or this ColorSpace is
        ' Nothing.
        If (Not Me.ColorSpace.Equals(objInfo.ColorSpace)) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>Is full color</summary>
    Public ReadOnly Property IsColor() As Boolean
        Get
            ' True only for an exact match with "FullColor", so a new instance reports True.
            ' Nothing, an empty string or "fullcolor" all give False.
            If (Me.myColorSpace Is Nothing) Then
                Return False
            End If
            If ("".Equals(Me.myColorSpace)) Then
                Return False
            End If
            If (COLORSPACE_COLOR.Equals(Me.myColorSpace)) Then
                Return True
            End If
            Return False
        End Get
    End Property
End Class
End Namespace
