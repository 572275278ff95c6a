' Holds a reset enable flag and a time, both as strings, starting as "False" and an empty string.
' Copy duplicates both values. Equals compares Enable and then Time with ordinal, case-sensitive
' String.Equals, returning False at the first difference.
Namespace AdminSetting.Permanent.Parameter
    Public Class CReset

#Region " Field "

        ''' <summary>Enable</summary>
        Private myEnable As String

        ''' <summary>Time</summary>
        Private myTime As String

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]Enable
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Time
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Time() As String
            Get
                Return myTime
            End Get
            Set(ByVal Value As String)
                ' The value is stored as given; the time text is never parsed or range-checked in
                ' this class.
                myTime = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' A new instance therefore equals another fresh one, but not one whose Enable was set
            ' to "false" in lower case.
            Me.myEnable = "False"
            Me.myTime = ""
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CReset

            Dim objNew As New CReset
            With objNew

                ' Assigning the string references is enough for an independent copy, because
                ' strings are immutable.
                .Enable = Me.Enable
                .Time = Me.Time

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CReset) As Boolean

            ' objInfo must not be Nothing, or the member accesses here throw
            ' NullReferenceException.
            With objInfo

                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                ' Checked only once Enable matches, so "True"/"10" against "True"/"20" fails here.
                If Not Me.Time.Equals(.Time) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
