' Holds an authentication and tracking configuration as an XML-serializable object and derives
' mode classifications from two string codes, AuthMode.AuthType and TrackMode.TrackType. Copy
' duplicates each stored part through that part's own Copy, and Equals compares the parts one by
' one. EditFlag records edit state, which IsError and IsEdited read. AuthenticateMode maps the
' string pair to the detailed EAuthMode, SimpleAuthenticateMode maps it to the coarser
' EAuthModeSimple, and SimpleTrackMode reduces that result further. IsSameAuthMode and
' IsSameAuthModeForDetailWrite decide whether two settings count as the same mode, and the derived
' properties carry XmlIgnore so only the underlying parts are serialized.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine.EEditFlag
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth
<System.Xml.Serialization.XmlType("AuthSetting")> _
Public Class CAuthSetting
#Region "Enum"
    ''' <summary>
    ''' Detailed result of AuthenticateMode; ErrorMode marks any AuthType and TrackType pair that
    ''' none of its cases accept.
    ''' </summary>
    Public Enum EAuthMode As Integer
        None
        Device
        Server
        DeviceTrack
        DeviceTrackWith
        ServerTrack
        ServerTrackWith
        TrackAccount
        TrackPasswordOnly
        MiddleServer
        ErrorMode
    End Enum
    ''' <summary>
    ''' Coarse result of SimpleAuthenticateMode, where Device and Server both fold into UserAuth or
    ''' UserAuthAndTrack.
    ''' </summary>
    Public Enum EAuthModeSimple As Integer
        None
        UserAuth
        UserAuthAndTrack
        TrackAccount
        TrackPasswordOnly
        MiddleServer
        ErrorMode
    End Enum
    ''' <summary>
    ''' Result of SimpleTrackMode; None is also the Integer default 0, which that property returns
    ''' when no case matches.
    ''' </summary>
    Public Enum ETrackModeSimple As Integer
        None
        Account
        Password
    End Enum
#End Region

#Region "Member"
    ''' <summary>
    ''' New instances start as Registered, so IsError and IsEdited both return False until the flag
    ''' changes.
    ''' </summary>
    Private myEditFlag As Common.CEnumDefine.EEditFlag = Registered
    ''' <summary>
    ''' Each part is created with the instance, so Copy, Equals and the derived properties can
    ''' dereference it on a fresh object; assigning Nothing through a setter removes that guarantee.
    ''' </summary>
    Private myCommonMode As New CCommonMode
    Private myAuthMode As New CAuthMode
    Private myTrackMode As New CTrackMode
    Private myPublicUserSetting As New CAuthUserSetting
    Private myUserAndTrack As New CUserAndTrack
    Private myAuthAndPrintSetting As New CAuthAndPrintSetting

#End Region

#Region "Properties"
    Public Property EditFlag() As Common.CEnumDefine.EEditFlag
        Get
            Return Me.myEditFlag
        End Get
        Set(ByVal Value As Common.CEnumDefine.EEditFlag)
            Me.myEditFlag = Value
        End Set
    End Property
    Public Property CommonMode() As CCommonMode
        Get
            Return Me.myCommonMode
        End Get
        Set(ByVal Value As CCommonMode)
            Me.myCommonMode = Value
        End Set
    End Property
    Public Property AuthMode() As CAuthMode
        Get
            Return Me.myAuthMode
        End Get
        Set(ByVal Value As CAuthMode)
            Me.myAuthMode = Value
        End Set
    End Property
    Public Property TrackMode() As CTrackMode
        Get
            Return Me.myTrackMode
        End Get
        Set(ByVal Value As CTrackMode)
            Me.myTrackMode = Value
        End Set
    End Property
    Public Property PublicUserSetting() As CAuthUserSetting
        Get
            Return Me.myPublicUserSetting
        End Get
        Set(ByVal Value As CAuthUserSetting)
            Me.myPublicUserSetting = Value
        End Set
    End Property
    Public Property UserAndTrack() As CUserAndTrack
        Get
            Return Me.myUserAndTrack
        End Get
        Set(ByVal Value As CUserAndTrack)
            Me.myUserAndTrack = Value
        End Set
    End Property
    Public Property AuthAndPrintSetting() As CAuthAndPrintSetting
        Get
            Return Me.myAuthAndPrintSetting
        End Get
        Set(ByVal Value As CAuthAndPrintSetting)
            Me.myAuthAndPrintSetting = Value
        End Set
    End Property
#End Region

#Region "Function"
    ''' <summary>
    ''' Each part is rebuilt with its own Copy instead of sharing references, so edits to the copy
    ''' do not reach this object; EditFlag is an enum and is copied by value.
    ''' </summary>
    Public Function Copy() As CAuthSetting
        Dim objInfo As New CAuthSetting
        With objInfo
            .EditFlag = Me.EditFlag
            .CommonMode = Me.CommonMode.Copy
            .AuthMode = Me.AuthMode.Copy
            .TrackMode = Me.TrackMode.Copy
            .PublicUserSetting = Me.PublicUserSetting.Copy
            .UserAndTrack = Me.UserAndTrack.Copy
            .AuthAndPrintSetting = Me.AuthAndPrintSetting.Copy
        End With
        Return objInfo
    End Function
    ''' <summary>
    ''' This overloads Object.Equals rather than overriding it, so it runs only when the argument is
    ''' typed CAuthSetting. The six parts are compared in order and the method stops at the first
    ''' difference. EditFlag is not compared, so a copy marked Modified still equals its source. The
    ''' argument must not be Nothing because its members are read directly.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAuthSetting) As Boolean
        With objInfo
            If CommonMode.Equals(.CommonMode) = False Then
                Return False
            End If
            If AuthMode.Equals(.AuthMode) = False Then
                Return False
            End If
            If TrackMode.Equals(.TrackMode) = False Then
                Return False
            End If
            If PublicUserSetting.Equals(.PublicUserSetting) = False Then
                Return False
            End If
            If UserAndTrack.Equals(.UserAndTrack) = False Then
                Return False
            End If
            If AuthAndPrintSetting.Equals(.AuthAndPrintSetting) = False Then
                Return False
            End If
        End With
        Return True
    End Function
    ''' <summary>
    ''' Returns TrackType's link to user authentication as the text True or False; XmlIgnore keeps
    ''' this read/write property out of serialization because its state already lives in TrackMode.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TrackWithAuthentication() As String
        Get
            ' With no authentication the answer is False, whatever TrackType holds.
            If Me.AuthMode.AuthType.Equals("None") Then
                Return Boolean.FalseString
            End If
            If Me.TrackMode.TrackType.Equals("OnWithUserAuthentication") Then
                Return Boolean.TrueString
            End If
            Return Boolean.FalseString
        End Get

        Set(ByVal value As String)
            ' The setter only switches between the two account-tracking codes and ignores the
            ' value when there is no authentication, no tracking or password-only tracking. For
            ' example, Device with AccountPassword and the value True gives
            ' OnWithUserAuthentication.
            If Me.AuthMode.AuthType.Equals("None") Then
                Exit Property
            End If
            If Me.TrackMode.TrackType.Equals("None") Then
                Exit Property
            End If
            If Me.TrackMode.TrackType.Equals("Password") Then
                Exit Property
            End If
            If Convert.ToBoolean(value) Then
                Me.TrackMode.TrackType = "OnWithUserAuthentication"
            Else
                Me.TrackMode.TrackType = "AccountPassword"
            End If
        End Set
    End Property
    ''' <summary>
    ''' TrackWithAuthentication only returns Boolean.TrueString or Boolean.FalseString, so this
    ''' conversion always succeeds.
    ''' </summary>
    <XmlIgnore()> _
    Public ReadOnly Property IsTrackWithAuthentication() As Boolean
        Get
            Return CType(Me.TrackWithAuthentication, Boolean)
        End Get
    End Property

    ''' <summary>
    ''' Maps the AuthType and TrackType pair to EAuthMode. For example, Server with
    ''' OnWithUserAuthentication gives ServerTrackWith, while Device with Password gives ErrorMode
    ''' because Password is matched only under AuthType None.
    ''' </summary>
    <XmlIgnore()> _
    Public ReadOnly Property AuthenticateMode() As EAuthMode
        Get
            Select Case Me.AuthMode.AuthType
                Case "None"
                    Select Case Me.TrackMode.TrackType
                        Case "None"
                            Return EAuthMode.None
                        Case "AccountPassword"
                            Return EAuthMode.TrackAccount
                        Case "Password"
                            Return EAuthMode.TrackPasswordOnly
                        Case Else
                            Return EAuthMode.ErrorMode
                    End Select
                Case "Device"
                    Select Case Me.TrackMode.TrackType
                        Case "None"
                            Return EAuthMode.Device
                        Case "AccountPassword"
                            Return EAuthMode.DeviceTrack
                        Case "OnWithUserAuthentication"
                            Return EAuthMode.DeviceTrackWith
                        Case Else
                            Return EAuthMode.ErrorMode
                    End Select
                Case "Server"
                    Select Case Me.TrackMode.TrackType
                        Case "None"
                            Return EAuthMode.Server
                        Case "AccountPassword"
                            Return EAuthMode.ServerTrack
                        Case "OnWithUserAuthentication"
                            Return EAuthMode.ServerTrackWith
                        Case Else
                            Return EAuthMode.ErrorMode
                    End Select
                ' MiddleServer is returned without looking at TrackType.
                Case "MiddleServer"
                    Return EAuthMode.MiddleServer
                Case Else
                    Return EAuthMode.ErrorMode
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Works from the simple mode. For example, Server with OnWithUserAuthentication gives
    ''' UserAuthAndTrack and then Account. MiddleServer has no case here, so it falls through to the
    ''' Integer default, ETrackModeSimple.None.
    ''' </summary>
    <XmlIgnore()> _
    Public ReadOnly Property SimpleTrackMode() As ETrackModeSimple
        Get
            Select Case SimpleAuthenticateMode
                Case EAuthModeSimple.ErrorMode
                    Return ETrackModeSimple.None
                Case EAuthModeSimple.None
                    Return ETrackModeSimple.None
                Case EAuthModeSimple.TrackAccount
                    Return ETrackModeSimple.Account
                Case EAuthModeSimple.TrackPasswordOnly
                    Return ETrackModeSimple.Password
                Case EAuthModeSimple.UserAuth
                    Return ETrackModeSimple.None
                Case EAuthModeSimple.UserAuthAndTrack
                    Return ETrackModeSimple.Account
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Uses the same table as AuthenticateMode, but Device and Server collapse together and both
    ''' account-tracking codes become UserAuthAndTrack. As a result, Device with AccountPassword and
    ''' Server with OnWithUserAuthentication give the same value.
    ''' </summary>
    <XmlIgnore()> _
    Public ReadOnly Property SimpleAuthenticateMode() As EAuthModeSimple
        Get
            Select Case Me.AuthMode.AuthType
                Case "None"
                    Select Case Me.TrackMode.TrackType
                        Case "None"
                            Return EAuthModeSimple.None
                        Case "AccountPassword"
                            Return EAuthModeSimple.TrackAccount
                        Case "Password"
                            Return EAuthModeSimple.TrackPasswordOnly
                        Case Else
                            Return EAuthModeSimple.ErrorMode
                    End Select
                Case "Device"
                    Select Case Me.TrackMode.TrackType
                        Case "None"
                            Return EAuthModeSimple.UserAuth
                        Case "AccountPassword"
                            Return EAuthModeSimple.UserAuthAndTrack
                        Case "OnWithUserAuthentication"
                            Return EAuthModeSimple.UserAuthAndTrack
                        Case Else
                            Return EAuthModeSimple.ErrorMode
                    End Select
                Case "Server"
                    Select Case Me.TrackMode.TrackType
                        Case "None"
                            Return EAuthModeSimple.UserAuth
                        Case "AccountPassword"
                            Return EAuthModeSimple.UserAuthAndTrack
                        Case "OnWithUserAuthentication"
                            Return EAuthModeSimple.UserAuthAndTrack
                        Case Else
                            Return EAuthModeSimple.ErrorMode
                    End Select
                Case "MiddleServer"
                    Return EAuthModeSimple.MiddleServer
                Case Else
                    Return EAuthModeSimple.ErrorMode
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Returns True when both codes match exactly, or when both sides use authentication with
    ''' account tracking. For example, Device/AccountPassword against
    ''' Server/OnWithUserAuthentication gives True, while Device/None against Device/AccountPassword
    ''' gives False.
    ''' </summary>
    Public Function IsSameAuthMode(ByVal target As CAuthSetting) As Boolean
        ' AuthModeが同じ場合は完全にSimple読み込み時の処理を踏襲する
        If Me.AuthMode.AuthType.Equals(target.AuthMode.AuthType) Then
            If Me.TrackMode.TrackType.Equals(target.TrackMode.TrackType) Then
                Return True
            End If
        End If

        ' AuthModeが同じではない場合、
        ' 両方がNoneもしくはMiddleServer以外である場合はTrueを返す
        If Not Me.AuthMode.AuthType.Equals("None") And _
           Not Me.AuthMode.AuthType.Equals("MiddleServer") Then
            ' This side must be neither None nor MiddleServer and must use account tracking; on
            ' the target side only an AuthType of None is excluded before its TrackType is
            ' checked.
            If Me.TrackMode.TrackType.Equals("AccountPassword") OrElse _
               Me.TrackMode.TrackType.Equals("OnWithUserAuthentication") Then
                If Not target.AuthMode.AuthType.Equals("None") Then
                    If target.TrackMode.TrackType.Equals("AccountPassword") OrElse _
                        target.TrackMode.TrackType.Equals("OnWithUserAuthentication") Then
                        Return True
                    End If
                End If
            End If
        End If

        ' その他の場合falseを返す
        Return False
    End Function

    ' 差分Write用の比較関数
    ' SimpleAuthenticateModeが等しい場合にTrueを返す
    Public Function IsSameAuthModeForDetailWrite(ByVal target As CAuthSetting) As Boolean
        ' Coarser than IsSameAuthMode: settings that differ only in Device versus Server, or in
        ' the two account-tracking codes, match. Two unrecognized combinations also match, since
        ' both give ErrorMode.
        If Me.SimpleAuthenticateMode = target.SimpleAuthenticateMode Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' OnError and OnErrorDuplicate count as errors; any other flag returns False.
    ''' </summary>
    Public Function IsError() As Boolean
        Select Case Me.myEditFlag
            Case Common.CEnumDefine.EEditFlag.OnError, _
                Common.CEnumDefine.EEditFlag.OnErrorDuplicate
                Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' Only Modified counts as edited; Registered and the error flags do not.
    ''' </summary>
    Public Function IsEdited() As Boolean
        Select Case Me.myEditFlag
            Case Common.CEnumDefine.EEditFlag.Modified
                Return True
            Case Else
                Return False
        End Select
    End Function
#End Region

End Class
End Namespace
