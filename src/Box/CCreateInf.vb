' Records who created a box and when it was created: a user name, a creator name and a CCommonTime
' value. Copy reuses the two strings and takes the time from CCommonTime.Copy. Equals compares the
' three members in the same order and stops at the first difference.
Namespace Box
''' <summary>
'''   作成者情報を保持するクラス
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Box")> _
Public Class CCreateInf
    Private myUserName As String = "" ''作成者情報のユーザー名称
    Private myCreatorName As String = "" ''作成者情報の作成者名称
    ''' <summary>
    ''' Created eagerly so that Copy and Equals can call into Time on a new instance; assigning
    ''' Nothing through the Time property makes both of them throw.
    ''' </summary>
    Private myTime As New Common.CCommonTime ''作成日時
    ''' <summary>
    '''  オブジェクト間を複写する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Copy() As CCreateInf
        Dim objCopy As New CCreateInf
        With objCopy
            .UserName = UserName
            .CreatorName = CreatorName
            ' The time comes from CCommonTime.Copy's result rather than from this instance's own
            ' time object reference, while the two strings are reused as they are.
            .Time = Time.Copy
        End With
        Return objCopy
    End Function
    ''' <summary>
    '''   オブジェクトが等しいか比較する
    ''' </summary>
    ''' <param name="objInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Equals(ByVal objInfo As CCreateInf) As Boolean
        ' A Nothing argument throws NullReferenceException here. Names are compared ordinally and
        ' case-sensitively, so "Admin" and "admin" count as different users.
        With objInfo
            If (Not Me.UserName.Equals(.UserName)) Then Return False
            If (Not Me.CreatorName.Equals(.CreatorName)) Then Return False
            ' Time equality is whatever CCommonTime.Equals decides, and it is checked only after
            ' both names already match.
            If (Not Me.Time.Equals(.Time)) Then Return False
        End With
        Return True
    End Function
    ''' <summary>
    '''   ユーザー名称
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UserName() As String
        Get
            Return myUserName
        End Get
        Set(ByVal Value As String)
            myUserName = Value
        End Set
    End Property

    ''' <summary>
    '''   作成者名称
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CreatorName() As String
        Get
            Return myCreatorName
        End Get
        Set(ByVal Value As String)
            myCreatorName = Value
        End Set
    End Property
    ''' <summary>
    '''   作成者日時
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Time() As Common.CCommonTime
        Get
            Return myTime
        End Get
        Set(ByVal Value As Common.CCommonTime)
            myTime = Value
        End Set
    End Property
End Class
End Namespace
