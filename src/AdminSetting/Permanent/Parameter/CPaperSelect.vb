' Pairs a paper type string with a size code string and provides field-by-field cloning and
' comparison.
Namespace AdminSetting.Permanent.Parameter

    Public Class CPaperSelect
        Private myType As String = ""
        Private mySizeCode As String = ""

        Public Property Type() As String
            Get
                Return Me.myType
            End Get
            Set(ByVal Value As String)
                Me.myType = Value
            End Set
        End Property

        Public Property SizeCode() As String
            Get
                Return Me.mySizeCode
            End Get
            Set(ByVal Value As String)
                Me.mySizeCode = Value
            End Set
        End Property

#Region "コンストラクタ"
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
        Public Function Copy() As CPaperSelect
            ' Both fields are strings, so the clone shares no mutable state with this instance.
            Dim objInfo As New CPaperSelect
            With objInfo
                .Type = Me.Type
                .SizeCode = Me.SizeCode
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPaperSelect) As Boolean
            With objInfo
                ' Checks Type before SizeCode, ordinally and case-sensitively. A Nothing argument
                ' throws NullReferenceException, while a Nothing field on the argument's side just
                ' makes the result False.
                If Me.Type.Equals(.Type) = False Then Return False
                If Me.SizeCode.Equals(.SizeCode) = False Then Return False
            End With
            Return True
        End Function
#End Region

    End Class

End Namespace
