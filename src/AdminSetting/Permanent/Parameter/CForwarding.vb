' Holds one forwarding setting as strings for XmlSerializer: a line type, a destination, a
' condition, a Kind telling how the destination is given, and TargetNo. Public constants list the
' expected Kind and Condition values, but the setters store any string. IsLinkedToAbbr and
' IsLinkedToGroupAbbr report whether this setting points at a given number and match only when
' Kind selects the corresponding type. Copy and Equals cover all five properties.
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter
Public Class CForwarding
    ''' <summary>
    ''' 谗井斥及中Ｂ匹
    ''' </summary>
    Private myLineType As String = ""
    Public Property LineType() As String
        Get
            Return Me.myLineType
        End Get
        Set(ByVal Value As String)
            Me.myLineType = Value
        End Set
    End Property
    ''' <summary>
    ''' 分井糌欄のアドレス
    ''' </summary>
    Private myTo As String = ""
    ''' <summary>
    ''' The element is named "To" while the property is ToInfo, because To is a reserved word in
    ''' Visual Basic.
    ''' </summary>
    <XmlElement(ElementName:="To")> _
     Public Property ToInfo() As String
        Get
            Return Me.myTo
        End Get
        Set(ByVal Value As String)
            Me.myTo = Value
        End Set
    End Property
    ''' <summary>
    ''' 蠻件
    ''' </summary>
    Private myCondition As String = ""
    Public Property Condition() As String
        Get
            Return Me.myCondition
        End Get
        Set(ByVal Value As String)
            Me.myCondition = Value
        End Set
    End Property
    ''' <summary>
    ''' IsLinkedToAbbr and IsLinkedToGroupAbbr compare Kind with these constants using ordinal
    ''' String.Equals, so the stored text must match exactly, case included.
    ''' </summary>
    Public Const Kind_Abbr As String = "Abbr"
    Public Const Kind_Group As String = "Group"
    Public Const Kind_Direct As String = "Direct"
    Public Const Kind_None As String = "None"

    Public Const ForwardingCondition_None As String = "None"
    Public Const ForwardingCondition_Always As String = "Always"
    Public Const ForwardingCondition_Interrupt As String = "Interrupt"
    ''' <summary>
    ''' 鞴手
    ''' </summary>
    Private myKind As String = "None"
    Public Property Kind() As String
        Get
            Return Me.myKind
        End Get
        Set(ByVal Value As String)
            Me.myKind = Value
        End Set
    End Property
    Private myTargetNo As String = ""
    Public Property TargetNo() As String
        Get
            Return Me.myTargetNo
        End Get
        Set(ByVal Value As String)
            Me.myTargetNo = Value
        End Set
    End Property
    ''' <summary>
    ''' Copy処理
    ''' </summary>
    Public Function Copy() As CForwarding
        Dim objInfo As New CForwarding
        With objInfo
            .LineType = Me.LineType
            .ToInfo = Me.ToInfo
            .Condition = Me.Condition
            .Kind = Me.Kind
            .TargetNo = Me.TargetNo
        End With
        Return objInfo
    End Function

    ''' <summary>
    ''' Kunin処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CForwarding) As Boolean
        If Not Me.LineType.Equals(objInfo.LineType) Then
            Return False
        End If
        If Not Me.ToInfo.Equals(objInfo.ToInfo) Then
            Return False
        End If
        If Not Me.Condition.Equals(objInfo.Condition) Then
            Return False
        End If
        If Not Me.Kind.Equals(objInfo.Kind) Then
            Return False
        End If
        If Not Me.TargetNo.Equals(objInfo.TargetNo) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' uabbrNov分井系中夫仿元6及市5鹵⑩手毛堡允月分濠桀
    ''' </summary>
    Public Function IsLinkedToAbbr(ByVal abbrNo As String) As Boolean
        ' A Kind that is Nothing or "" returns False before any comparison. For any Kind other
        ' than Kind_Abbr, no Return is reached and the function yields the Boolean default, False.
        If Me.Kind Is Nothing OrElse "".Equals(Me.Kind) Then
            Return False
        End If
        If Kind_Abbr.Equals(Me.Kind) Then
            ' This is a plain string comparison: with TargetNo "12", an abbrNo of "12" gives True
            ' but "012" gives False. abbrNo must not be Nothing, because Equals is called on it.
            If abbrNo.Equals(Me.TargetNo) Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' uGroupAbbrNov分井系中夫仿元6及市5鹵⑩手毛堡允月分濠桀
    ''' </summary>
    Public Function IsLinkedToGroupAbbr(ByVal groupAbbrNo As String) As Boolean
        If Me.Kind Is Nothing OrElse "".Equals(Me.Kind) Then
            Return False
        End If
        ' Follows the same steps as IsLinkedToAbbr but for Kind_Group. Any other Kind, including
        ' Kind_Abbr, falls through to False, and groupAbbrNo must not be Nothing.
        If Kind_Group.Equals(Me.Kind) Then
            If groupAbbrNo.Equals(Me.TargetNo) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

End Class
End Namespace
