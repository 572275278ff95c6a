' Holds two string values, FaxPrint and PcPrint, and provides field-by-field cloning and
' comparison.
Namespace AdminSetting.Permanent.Parameter
    Public Class CPermission
        ''' <summary>
        ''' Both start empty, and nothing in this class restricts them to particular values.
        ''' </summary>
        Private myFaxPrint As String = ""
        Private myPcPrint As String = ""

        Public Property FaxPrint() As String
            Get
                Return Me.myFaxPrint
            End Get
            Set(ByVal Value As String)
                Me.myFaxPrint = Value
            End Set
        End Property

        Public Property PcPrint() As String
            Get
                Return Me.myPcPrint
            End Get
            Set(ByVal Value As String)
                Me.myPcPrint = Value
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
        Public Function Copy() As CPermission

            ' Both values are strings, so the clone shares no mutable state with this instance.
            Dim objInfo As New CPermission
            With objInfo
                .FaxPrint = Me.FaxPrint
                .PcPrint = Me.PcPrint
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo">比較クラス</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPermission) As Boolean
            With objInfo
                ' Compares ordinally and case-sensitively. FaxPrint is checked first, and a
                ' mismatch there returns False without looking at PcPrint. A Nothing argument
                ' throws NullReferenceException.
                If Me.FaxPrint.Equals(.FaxPrint) = False Then Return False
                If Me.PcPrint.Equals(.PcPrint) = False Then Return False
            End With
            Return True
        End Function


#End Region

    End Class
End Namespace
