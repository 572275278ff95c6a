' Holds trap settings: two flags kept as "True"/"False" text, Enable and AuthTrapEnable, plus a
' CTargetIpList and a CTargetIpx, serialized under the XML type name SnmpTrap. The constructor
' starts both flags at "False" and creates new nested objects, so Copy and Equals can call into
' them without null checks. Copy duplicates the flag strings and obtains the nested objects from
' their own Copy methods. Equals compares the flags ordinally and then delegates to the nested
' objects' Equals. No Boolean Is* properties exist here, so callers read and write the flag text
' directly.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CSnmpTrap Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="SnmpTrap")> _
  Public Class CSnmpTrap
#Region "Property"
#Region "Member Variable"
    Private myEnable As String
    Private myAuthTrapEnable As String
    Private myTargetIpList As CTargetIpList
    Private myTargetIpx As CTargetIpx
#End Region

#Region "Enable Property"
    ''' <summary> Enable Property </summary> 
    Public Property Enable() As String
        Get
            Return myEnable
        End Get
        Set(ByVal value As String)

            myEnable = value
        End Set
    End Property
#End Region
#Region "AuthTrapEnable Property"
    ''' <summary> AuthTrapEnable Property </summary> 
    Public Property AuthTrapEnable() As String
        Get
            Return myAuthTrapEnable
        End Get
        Set(ByVal value As String)

            myAuthTrapEnable = value
        End Set
    End Property
#End Region
#Region "TargetIpList Property"
    ''' <summary> TargetIpList Property </summary> 
    Public Property TargetIpList() As CTargetIpList
        Get
            Return myTargetIpList
        End Get
        Set(ByVal value As CTargetIpList)

            myTargetIpList = value
        End Set
    End Property
#End Region
#Region "TargetIpx Property"
    ''' <summary> TargetIpx Property </summary> 
    Public Property TargetIpx() As CTargetIpx
        Get
            Return myTargetIpx
        End Get
        Set(ByVal value As CTargetIpx)

            myTargetIpx = value
        End Set
    End Property
#End Region
#End Region

    Public Sub New()
        ' These are the same "False" text that CStr(False) produces in the neighbouring classes,
        ' so the flags stay comparable with that form.
        Me.myEnable = CStr(False)
        Me.myAuthTrapEnable = CStr(False)
        Me.myTargetIpList = New CTargetIpList
        Me.myTargetIpx = New CTargetIpx
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CSnmpTrap
        Dim returnObj As New CSnmpTrap
        With returnObj
            .Enable = Me.Enable
            .AuthTrapEnable = Me.AuthTrapEnable
            ' Takes the nested values from their Copy methods instead of assigning the source's
            ' own references.
            .TargetIpList = Me.TargetIpList.Copy
            .TargetIpx = Me.TargetIpx.Copy
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CSnmpTrap) As Boolean

        With objInfo
            If Not (Me.Enable.Equals(.Enable)) Then
                Return False
            End If

            If Not (Me.AuthTrapEnable.Equals(.AuthTrapEnable)) Then
                Return False
            End If

            ' Delegates to the nested types' Equals. A TargetIpList or TargetIpx set to Nothing on
            ' this object raises NullReferenceException here.
            If Not (Me.TargetIpList.Equals(.TargetIpList)) Then
                Return False
            End If

            If Not (Me.TargetIpx.Equals(.TargetIpx)) Then
                Return False
            End If

            Return True
        End With
    End Function

End Class
End Namespace
