' Stores two IP-address fax options as strings, the compatibility mode and the color permission,
' which start as "NecMode" and "Disable". The public constants name the values the class uses as
' defaults, but the setters take any string without checking it. Copy and Equals work as a pair: a
' caller can duplicate the settings and later compare them field by field.
Imports System
Namespace AdminSetting.Permanent.Parameter

    ''' <summary> IP Address Fax Compatible Setting</summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2005/05/23	</Created>
    '''--------------------------------------------------------------------------------
Public Class CIPAddressFax

        ''' <summary>Compatible Setting</summary>
        Private myCompatibleSetting As String = CompatibleSetting_NecMode
        ''' <summary>Color Permission</summary>
        Private myColorPermission As String = ColorPermission_Disable
    ''' <summary>
    ''' These constants are public, so callers can test CompatibleSetting and ColorPermission
    ''' against named values. The field initializers above can use them because constants are fixed
    ''' at compile time.
    ''' </summary>
    Public Const CompatibleSetting_NecMode As String = "NecMode"
    Public Const CompatibleSetting_CiajMode As String = "CiajMode"
    Public Const ColorPermission_Enable As String = "Enable"
    Public Const ColorPermission_Disable As String = "Disable"

    Public Sub New()
        End Sub

    ''' <summary>
    ''' copy itself 
    ''' </summary>
    Public Function Copy() As CIPAddressFax
        Dim obj As New CIPAddressFax
        With obj
            .CompatibleSetting = Me.CompatibleSetting
            .ColorPermission = Me.ColorPermission
        End With
        Return obj
    End Function

    ''' <summary>
    ''' This method coompares obj parameter and its own members.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CIPAddressFax) As Boolean
        ' Ordinal, case-sensitive comparison of both fields that returns False at the first
        ' mismatch. objInfo and this instance's two fields must not be Nothing.
        With objInfo
            If Not Me.CompatibleSetting.Equals(.CompatibleSetting) Then
                Return False
            End If
            If Not Me.ColorPermission.Equals(.ColorPermission) Then
                Return False
            End If
        End With
        Return True
    End Function

#Region "Compatible Setting"
    ''' <summary> Compatible Setting </summary>
    Public Property CompatibleSetting() As String
        Get
            Return myCompatibleSetting
        End Get
        Set(ByVal Value As String)
            myCompatibleSetting = Value
        End Set
    End Property

#End Region

#Region "Color Permission"
    ''' <summary> Color Permission </summary>
    Public Property ColorPermission() As String
        Get
            Return myColorPermission
        End Get
        Set(ByVal Value As String)
            myColorPermission = Value
        End Set
    End Property
#End Region

End Class
End Namespace
