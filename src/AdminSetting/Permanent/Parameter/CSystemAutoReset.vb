' Holds an automatic-reset setting: an enabled switch, a default entry and a time, all kept as
' text. The constructor gives each field a non-Nothing starting value. Copy and Equals work on all
' three fields.
Namespace AdminSetting.Permanent.Parameter
    ' CSystemAutoReset クラスの定義
    '
    ' 作成用途:
    '      システム自動リセットクラス
    '
    '	使用方法:
    '		・データ保持クラスで使用
    '

    Public Class CSystemAutoReset

#Region "define"
        ' Private Member
        Private myEnable As String
        Private myDefault As String
        Private myTime As String

#End Region

#Region "Method"

        Public Sub New()

            'Constructor

            ' Private Member variable Initialize
            myEnable = "False"
            ' DefaultInfo and Time start empty. Enable starts as the text "False".
            myDefault = ""
            myTime = ""

        End Sub

#End Region

#Region "Property"

        ''' <summary>
        ''' Enable
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        ''' <summary>
        ''' DefaultInfo
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DefaultInfo() As String
            Get
                Return myDefault
            End Get
            Set(ByVal value As String)
                myDefault = value
            End Set
        End Property

        ''' <summary>
        ''' Time
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Time() As String
            Get
                Return myTime
            End Get
            Set(ByVal value As String)
                myTime = value
            End Set
        End Property

#End Region

#Region "Function"
        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSystemAutoReset

            ' The copy gets all three string fields, so changing it leaves this instance
            ' unchanged.
            Dim objInfo As New CSystemAutoReset()

            With objInfo
                .Enable = Me.Enable
                .DefaultInfo = Me.DefaultInfo
                .Time = Me.Time
            End With

            Return objInfo

        End Function
        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSystemAutoReset) As Boolean

            ' Compares the three fields in order with case-sensitive ordinal String.Equals and
            ' returns False at the first difference. For example, Time "7:00" against "07:00" is
            ' unequal.
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                ElseIf Not Me.DefaultInfo.Equals(.DefaultInfo) Then
                    Return False
                ElseIf Not Me.Time.Equals(.Time) Then
                    Return False
                End If
            End With

            Return True

        End Function
#End Region

    End Class
End Namespace
