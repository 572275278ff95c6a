''' <summary>
'''  認証情報を保持するクラス
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device")> _
Public Class CAuthentication
    ''' <summary>
    ''' All five members are created eagerly, so Copy, Equals and the entry-count methods can
    ''' dereference them on a fresh instance.
    ''' </summary>
    Private myAuthSetting As New DataObjectV42.Device.UserAuth.CAuthSetting
    Private myUserCollection As New DataObjectV42.Device.UserAuth.CUserInfoCollection
    Private myTrackCollection As New DataObjectV42.Device.UserAuth.CTrackInfoCollection
    Private myAuthCapability As New DataObjectV42.Device.UserAuth.CAuthCapability
    Private myMiddleServerInf As New DataObjectV42.Device.UserAuth.CMiddleServerInf

    ''' <summary>
    '''  オブジェクト間を複写する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Copy() As CAuthentication
        ' The copy is built member by member from each member's Copy result, so it keeps none of
        ' this object's member references.
        Dim objCopy As New CAuthentication
        With objCopy
            .AuthSetting = AuthSetting.Copy
            .UserCollection = UserCollection.Copy
            .TrackCollection = TrackCollection.Copy
            .AuthCapability = AuthCapability.Copy
            .MiddleServerInf = MiddleServerInf.Copy
        End With
        Return objCopy
    End Function
    ''' <summary>
    '''   オブジェクトが等しいか比較する
    ''' </summary>
    ''' <param name="objInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Equals(ByVal objInfo As CAuthentication) As Boolean
        ' The comparison stops at the first unequal member, and a Nothing argument throws
        ' NullReferenceException.
        With objInfo
            If (Not Me.AuthSetting.Equals(.AuthSetting)) Then Return False
            If (Not Me.UserCollection.Equals(.UserCollection)) Then Return False
            If (Not Me.TrackCollection.Equals(.TrackCollection)) Then Return False
            If (Not Me.AuthCapability.Equals(.AuthCapability)) Then Return False
            If (Not Me.MiddleServerInf.Equals(.MiddleServerInf)) Then Return False
        End With
        Return True
    End Function

    ''' <summary>
    '''  認証設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AuthSetting() As DataObjectV42.Device.UserAuth.CAuthSetting
        Get
            Return myAuthSetting
        End Get
        Set(ByVal Value As DataObjectV42.Device.UserAuth.CAuthSetting)
            myAuthSetting = Value
        End Set
    End Property
    ''' <summary>
    '''  ユーザー情報のコレクション
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UserCollection() As DataObjectV42.Device.UserAuth.CUserInfoCollection
        Get
            Return myUserCollection
        End Get
        Set(ByVal Value As DataObjectV42.Device.UserAuth.CUserInfoCollection)
            myUserCollection = Value
        End Set
    End Property
    ''' <summary>
    '''  トラック情報のコレクション
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TrackCollection() As DataObjectV42.Device.UserAuth.CTrackInfoCollection
        Get
            Return myTrackCollection
        End Get
        Set(ByVal Value As DataObjectV42.Device.UserAuth.CTrackInfoCollection)
            myTrackCollection = Value
        End Set
    End Property
    ''' <summary>
    '''  認証機能の制限
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AuthCapability() As DataObjectV42.Device.UserAuth.CAuthCapability
        Get
            Return myAuthCapability
        End Get
        Set(ByVal Value As DataObjectV42.Device.UserAuth.CAuthCapability)
            myAuthCapability = Value
        End Set
    End Property
    ''' <summary>
    '''  サーバー設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MiddleServerInf() As DataObjectV42.Device.UserAuth.CMiddleServerInf
        Get
            Return myMiddleServerInf
        End Get
        Set(ByVal Value As DataObjectV42.Device.UserAuth.CMiddleServerInf)
            myMiddleServerInf = Value
        End Set
    End Property

    ''' <summary>
    '''  認証方式にあったユーザー最大登録数を取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetUserMaxEntryCount() As Integer
        ' Only the two user-authentication modes give a nonzero user limit; None, ErrorMode and
        ' both track-only modes return 0.
        Select Case Me.AuthSetting.SimpleAuthenticateMode
            Case UserAuth.CAuthSetting.EAuthModeSimple.None
                Return 0
            Case UserAuth.CAuthSetting.EAuthModeSimple.TrackAccount
                Return 0
            Case UserAuth.CAuthSetting.EAuthModeSimple.TrackPasswordOnly
                Return 0
            Case UserAuth.CAuthSetting.EAuthModeSimple.UserAuth
                ' MaxEntry is converted with Convert.ToInt32, so non-numeric text throws
                ' FormatException and Nothing reads as 0.
                Return System.Convert.ToInt32(Me.AuthCapability.MaxEntry)
            Case UserAuth.CAuthSetting.EAuthModeSimple.UserAuthAndTrack
                ' AssignedAuthUserは更新済みの筈
                Return System.Convert.ToInt32(Me.AuthSetting.AuthMode.AssignedAuthUser)
            Case UserAuth.CAuthSetting.EAuthModeSimple.ErrorMode
                Return 0
            Case Else
                ' ここには来ない
                Return 0
        End Select
    End Function

    ''' <summary>
    '''  複合認証の場合、認証ユーザーの登録数を更新する
    ''' </summary>
    ''' <param name="min"></param>
    ''' <param name="max"></param>
    ''' <remarks></remarks>
    Public Sub UpdateAssignedAuthUserCount(ByVal min As Integer, ByVal max As Integer)
        ' Outside the combined user-and-track mode the stored count is left untouched.
        If Me.AuthSetting.SimpleAuthenticateMode <> UserAuth.CAuthSetting.EAuthModeSimple.UserAuthAndTrack Then
            Exit Sub
        End If
        Dim count As Integer = System.Convert.ToInt32(Me.AuthSetting.AuthMode.AssignedAuthUser)
        ' Clamps the count into min..max: with min 1 and max 100, a stored "150" becomes "100" and
        ' "0" becomes "1". The min bound is tested first, so when min is above max a value below
        ' min ends at min.
        If count < min Then
            count = min
        ElseIf count > max Then
            count = max
        End If
        ' The count is written back as decimal text, which is the form that GetUserMaxEntryCount
        ' and GetTrackMaxEntryCount read.
        Me.AuthSetting.AuthMode.AssignedAuthUser = count.ToString
    End Sub

    ''' <summary>
    '''  認証方式にあったトラック最大登録数を取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetTrackMaxEntryCount() As Integer

        ' This Select has no Case Else, so an unlisted mode falls through to End Function, which
        ' returns 0 for an Integer function.
        Select Case Me.AuthSetting.SimpleAuthenticateMode
            Case UserAuth.CAuthSetting.EAuthModeSimple.None
                Return 0
            Case UserAuth.CAuthSetting.EAuthModeSimple.TrackAccount
                ' Both track-only modes give the whole of MaxEntry to tracks.
                Return System.Convert.ToInt32(Me.AuthCapability.MaxEntry)
            Case UserAuth.CAuthSetting.EAuthModeSimple.TrackPasswordOnly
                Return System.Convert.ToInt32(Me.AuthCapability.MaxEntry)
            Case UserAuth.CAuthSetting.EAuthModeSimple.UserAuth
                Return 0
            Case UserAuth.CAuthSetting.EAuthModeSimple.UserAuthAndTrack
                ' AssignedAuthUserは更新済みの筈
                Dim maxentry As Integer = System.Convert.ToInt32(Me.AuthCapability.MaxEntry)
                Dim assignedUser As Integer = System.Convert.ToInt32(Me.AuthSetting.AuthMode.AssignedAuthUser)
                ' Tracks get what users leave: a MaxEntry of "1000" and an AssignedAuthUser of
                ' "300" give 700. The result goes negative when the assigned count exceeds
                ' MaxEntry, which UpdateAssignedAuthUserCount prevents only when it is called with
                ' a max no greater than MaxEntry.
                Return maxentry - assignedUser
            Case UserAuth.CAuthSetting.EAuthModeSimple.ErrorMode
                Return 0
        End Select

    End Function

End Class
