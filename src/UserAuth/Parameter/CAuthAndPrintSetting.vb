' Holds the authenticate-and-print settings as strings that XmlSerializer writes under the type
' name AuthAndPrintSetting, each field starting from one of the class constants. Copy builds a new
' object field by field, and Equals compares the four raw strings. IsAuthAndPrintEnable, which the
' serializer skips, gives a Boolean view of AuthAndPrintEnable and writes back only "On" or "Off".
Namespace UserAuth.Parameter
    ''' <summary>
    ''' User Authentication Data Object :AuthAndPrintSetting
    ''' </summary>
    <System.Xml.Serialization.XmlType("AuthAndPrintSetting")> _
    Public Class CAuthAndPrintSetting
        Public Const FUNC_COMMON_ON As String = "On"
        Public Const FUNC_COMMON_OFF As String = "Off"
        Public Const PUBLICUSERJOB_Print As String = "Print"
        Public Const PUBLICUSERJOB_Store As String = "Store"

        Public Const AUTHANDPRINTACTION_All As String = "All"
        Public Const AUTHANDPRINTACTION_Single As String = "Single"

        Public Const AUTHDEFAULTACTION_PrintStart As String = "PrintStart"
        Public Const AUTHDEFAULTACTION_PrintAndMainDisplay As String = "PrintAndMainDisplay"
        Public Const AUTHDEFAULTACTION_MainDisplay As String = "MainDisplay"

#Region "<User Authentication And Print Setting>"
        ''' <summary>
        ''' Stored as text so it serializes as given; a new object starts at "Off", which
        ''' IsAuthAndPrintEnable reads as False.
        ''' </summary>
        Private myAuthAndPrintEnable As String = FUNC_COMMON_OFF
        ''' <summary>Use Auth And Print </summary>
        Public Property AuthAndPrintEnable() As String
            Get
                Return myAuthAndPrintEnable
            End Get
            Set(ByVal Value As String)
                myAuthAndPrintEnable = Value
            End Set
        End Property

        Private myPublicUserJob As String = PUBLICUSERJOB_Print
        ''' <summary>Available Job</summary>
        Public Property PublicUserJob() As String
            Get
                Return myPublicUserJob
            End Get
            Set(ByVal Value As String)
                myPublicUserJob = Value
            End Set
        End Property

        Private myAuthAndPrintAction As String = AUTHANDPRINTACTION_Single
        ''' <summary>Action type</summary>
        Public Property AuthAndPrintAction() As String
            Get
                Return myAuthAndPrintAction
            End Get
            Set(ByVal Value As String)
                myAuthAndPrintAction = Value
            End Set
        End Property

        Private myAuthDefaultAction As String = AUTHDEFAULTACTION_MainDisplay
        ''' <summary>Default operation</summary>
        Public Property AuthDefaultAction() As String
            Get
                Return myAuthDefaultAction
            End Get
            Set(ByVal Value As String)
                myAuthDefaultAction = Value
            End Set
        End Property
        ''' <summary>
        ''' Copy
        ''' </summary>
        Public Function Copy() As CAuthAndPrintSetting
            ' Strings are immutable, so after the copy, reassigning a property on either object
            ' leaves the other one unchanged.
            Dim objDest As CAuthAndPrintSetting = New CAuthAndPrintSetting
            With objDest
                .AuthAndPrintEnable = Me.AuthAndPrintEnable
                .PublicUserJob = Me.PublicUserJob
                .AuthAndPrintAction = Me.AuthAndPrintAction
                .AuthDefaultAction = Me.AuthDefaultAction
            End With
            Return objDest
        End Function

        ''' <summary>
        ''' 一致したか
        ''' </summary>
        ''' <param name="objInfo">比較するオブジェクト</param>
        Public Function Equals(ByVal objInfo As CAuthAndPrintSetting) As Boolean
            ' Each line calls Equals on this object's string, so this object's four values and
            ' objInfo itself must not be Nothing. The comparison is ordinal and case-sensitive, so
            ' "on" and "On" differ here even though IsAuthAndPrintEnable reads both as True.
            With objInfo
                If Not Me.AuthAndPrintEnable.Equals(.AuthAndPrintEnable) Then Return False
                If Not Me.PublicUserJob.Equals(.PublicUserJob) Then Return False
                If Not Me.AuthAndPrintAction.Equals(.AuthAndPrintAction) Then Return False
                If Not Me.AuthDefaultAction.Equals(.AuthDefaultAction) Then Return False
            End With
            Return True
        End Function
#End Region

        ''' <summary>"AuthAndPrintSetting"のAuthAndPrintEnable(Boolean)</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAuthAndPrintEnable() As Boolean
            Get
                ' nullもしくは空白の場合はFalse
                If myAuthAndPrintEnable Is Nothing OrElse myAuthAndPrintEnable.Length = 0 Then Return False
                ' Both sides are upper-cased, so "on", "ON" and "On" all give True; any other
                ' text, such as "Off" or "Yes", gives False.
                If myAuthAndPrintEnable.ToUpper.Equals(FUNC_COMMON_ON.ToUpper) Then Return True
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The setter always stores the exact constant, so two objects set through it pass
                ' the case-sensitive comparison in Equals.
                If value Then
                    myAuthAndPrintEnable = FUNC_COMMON_ON
                Else
                    myAuthAndPrintEnable = FUNC_COMMON_OFF
                End If
            End Set
        End Property

    End Class
End Namespace
