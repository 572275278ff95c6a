' Holds scan function settings as four text fields. Enable and NtlmUserAuthentication use the
' "True"/"False" form, NtlmSetting holds one of the mode constants, and DfsSetting uses the
' "On"/"Off" form. The constructor starts them at "False", V1, "False" and Off. Copy duplicates
' the four strings and Equals compares them ordinally, while the Boolean Is* properties, hidden
' from XML serialization, translate between those text forms and Boolean. IsDfsSetting's getter
' writes "Off" back into an empty or Nothing field, so reading it can change what Equals later
' reports.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CScanFunction Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="ScanFunction")> _
  Public Class CScanFunction

    ''' <summary> COMMON_ON Const. </summary>
    ''' <remarks></remarks>
    Public Const COMMON_ON As String = "On"
    ''' <summary> COMMON_OFF Const. </summary>
    ''' <remarks></remarks>
    Public Const COMMON_OFF As String = "Off"
    ''' <summary> Mode_V1 Const. </summary>
    ''' <remarks></remarks>
    Public Const Mode_V1 As String = "V1"
    ''' <summary> Mode_V2 Const. </summary>
    ''' <remarks></remarks>
    Public Const Mode_V2 As String = "V2"
    ''' <summary> Mode_V1V2 Const. </summary>
    ''' <remarks></remarks>
    Public Const Mode_V1V2 As String = "V1V2"


#Region "Property"
#Region "Member Variable"
    Private myEnable As String
    ''' <summary>
    ''' Set to Mode_V1, Mode_V2 or Mode_V1V2 by the shown code's constants, though the setter
    ''' accepts any text.
    ''' </summary>
    Private myNtlmSetting As String
    Private myNtlmUserAuthentication As String
    ''' <summary>
    ''' Uses On/Off text, unlike the True/False text of the other two flag fields.
    ''' </summary>
    Private myDfsSetting As String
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
#Region "NtlmSetting Property"
    ''' <summary> NtlmSetting Property </summary> 
    Public Property NtlmSetting() As String
        Get
            Return myNtlmSetting
        End Get
        Set(ByVal value As String)

            myNtlmSetting = value
        End Set
    End Property
#End Region
#Region "NtlmUserAuthentication Property"
    ''' <summary> NtlmUserAuthentication Property </summary> 
    Public Property NtlmUserAuthentication() As String
        Get
            Return myNtlmUserAuthentication
        End Get
        Set(ByVal value As String)

            myNtlmUserAuthentication = value
        End Set
    End Property
#End Region
#Region "DfsSetting Property"
    ''' <summary> DfsSetting Property </summary> 
    Public Property DfsSetting() As String
        Get
            Return myDfsSetting
        End Get
        Set(ByVal value As String)

            myDfsSetting = value
        End Set
    End Property
#End Region
#End Region

    Public Sub New()
        Me.myEnable = CStr(False)
        Me.myNtlmSetting = Mode_V1
        Me.myNtlmUserAuthentication = CStr(False)
        Me.myDfsSetting = COMMON_OFF
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CScanFunction
        Dim returnObj As New CScanFunction
        With returnObj
            .Enable = Me.Enable
            .NtlmSetting = Me.NtlmSetting
            .NtlmUserAuthentication = Me.NtlmUserAuthentication
            .DfsSetting = Me.DfsSetting
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CScanFunction) As Boolean

        ' This is an ordinal, case-sensitive comparison of raw text. "Off" and "" in DfsSetting
        ' therefore count as different, even though IsDfsSetting reads both as False.
        With objInfo
            If Not (Me.Enable.Equals(.Enable)) Then
                Return False
            End If

            If Not (Me.NtlmSetting.Equals(.NtlmSetting)) Then
                Return False
            End If

            If Not (Me.NtlmUserAuthentication.Equals(.NtlmUserAuthentication)) Then
                Return False
            End If

            If Not (Me.DfsSetting.Equals(.DfsSetting)) Then
                Return False
            End If

            Return True
        End With
    End Function
    ''' <summary> IsEnable Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsEnable() As Boolean
        Get
            ' CBool reads "True"/"False" or numeric text. Any other text in Enable raises
            ' InvalidCastException.
            Return CBool(Me.myEnable)
        End Get
        Set(ByVal value As Boolean)
            Me.myEnable = CStr(value)
        End Set
    End Property
    ''' <summary> IsNtlmUserAuthentication Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsNtlmUserAuthentication() As Boolean
        Get
            ' Same conversion rule as IsEnable, applied to the NtlmUserAuthentication text.
            Return CBool(Me.myNtlmUserAuthentication)
        End Get
        Set(ByVal value As Boolean)
            Me.myNtlmUserAuthentication = CStr(value)
        End Set
    End Property
    ''' <summary> IsDfsSetting Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsDfsSetting() As Boolean
        Get
            ' Reading normalizes a missing value to "Off" in the field itself. For example, a
            ' field holding "" makes Equals against an object holding "Off" return False. After
            ' one read of IsDfsSetting both fields hold "Off" and Equals returns True.
            If myDfsSetting Is Nothing OrElse myDfsSetting.Length = 0 Then
                myDfsSetting = COMMON_OFF
            End If

            ' Only the exact text "On" gives True. Text such as "on" or "True" gives False and is
            ' left unchanged.
            If myDfsSetting.Equals(COMMON_ON) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The setter always writes one of the two constants, replacing whatever text the field
            ' held.
            If value Then
                myDfsSetting = COMMON_ON
            Else
                myDfsSetting = COMMON_OFF
            End If
        End Set
    End Property

End Class
End Namespace
