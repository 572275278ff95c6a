' Holds a resend enable flag and a keep time, both as strings. The flag starts as "False" and the
' keep time as an empty string. Copy duplicates both values, and Equals compares the flag and then
' the keep time, stopping at the first difference.
Namespace AdminSetting.Permanent.Parameter
    Public Class CResend

#Region " Field "

        ''' <summary>Enable</summary>
        Private myEnable As String

        ''' <summary>Keep Time</summary>
        Private myKeepTime As String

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
        ''' [プロパティ]Keep Time
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property KeepTime() As String
            Get
                Return myKeepTime
            End Get
            Set(ByVal Value As String)
                ' The time is stored as text and never parsed here, so "5" and "05" are different
                ' values to Equals.
                myKeepTime = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' The flag is text rather than Boolean, so Equals treats "False", "false" and "" as
            ' three different states.
            Me.myEnable = "False"
            Me.myKeepTime = ""
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CResend

            Dim objNew As New CResend
            With objNew

                ' Sharing the immutable strings gives a copy that later assignments on either
                ' object do not affect.
                .Enable = Me.Enable
                .KeepTime = Me.KeepTime

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CResend) As Boolean

            ' objInfo must not be Nothing, or the member accesses here throw
            ' NullReferenceException.
            With objInfo

                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                ' Reached only when the enable flags already match.
                If Not Me.KeepTime.Equals(.KeepTime) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
