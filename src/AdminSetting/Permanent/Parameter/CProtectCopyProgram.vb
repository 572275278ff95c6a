' Holds two string values, KeyNo and Lock, and provides field-by-field cloning and comparison.
Namespace AdminSetting.Permanent.Parameter
    Public Class CProtectCopyProgram
        ''' <summary>
        ''' Both fields start empty. KeyNo is text, so no number format is enforced.
        ''' </summary>
        Private myKeyNo As String = ""
        Private myLock As String = ""

        Public Property KeyNo() As String
            Get
                Return Me.myKeyNo
            End Get
            Set(ByVal Value As String)
                Me.myKeyNo = Value
            End Set
        End Property

        Public Property Lock() As String
            Get
                Return Me.myLock
            End Get
            Set(ByVal Value As String)
                Me.myLock = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' コピー生成
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CProtectCopyProgram
            ' Both values are strings, so the clone is independent of this instance.
            Dim objInfo As New CProtectCopyProgram
            With objInfo
                .KeyNo = Me.KeyNo
                .Lock = Me.Lock
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CProtectCopyProgram) As Boolean
            With objInfo
                ' Compares KeyNo and then Lock ordinally, returning False at the first mismatch. A
                ' Nothing argument throws NullReferenceException.
                If Me.KeyNo.Equals(.KeyNo) = False Then Return False
                If Me.Lock.Equals(.Lock) = False Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
