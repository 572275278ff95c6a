' Holds an enable flag and a number, both as strings. The flag starts as "False" and the number as
' an empty string. Copy duplicates both into a new instance. Equals compares the flag and then the
' number, returning False at the first difference.
Namespace AdminSetting.Permanent.Parameter
    Public Class CRemoteOn
#Region " Field "

        ''' <summary>Enable</summary>
        Private myEnable As String

        ''' <summary>No.</summary>
        Private myNo As String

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
        ''' [プロパティ]No.
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property No() As String
            Get
                Return myNo
            End Get
            Set(ByVal Value As String)
                myNo = Value
            End Set
        End Property


#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' The flag is text, not Boolean, so "False", "false" and "" are three different stored
            ' values that Equals tells apart.
            Me.myEnable = "False"
            Me.myNo = ""
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CRemoteOn

            Dim objNew As New CRemoteOn
            With objNew

                ' Sharing the immutable strings is enough for an independent copy.
                .Enable = Me.Enable
                .No = Me.No

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CRemoteOn) As Boolean

            ' objInfo must not be Nothing, or the member accesses here throw
            ' NullReferenceException.
            With objInfo

                ' This is an ordinal, case-sensitive comparison, so "True" against "true" returns
                ' False here.
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                ' Checked only after the flags match, so two objects that differ in both fail at
                ' the flag check.
                If Not Me.No.Equals(.No) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
