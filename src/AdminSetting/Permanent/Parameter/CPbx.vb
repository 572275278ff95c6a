' Holds a string enable flag that starts as "False" and a string access code, and provides
' field-by-field cloning and comparison.
Namespace AdminSetting.Permanent.Parameter
    Public Class CPbx
        ''' <summary>
        ''' Kept as text with no Boolean view in this class, so any string can be stored here.
        ''' </summary>
        Private myEnable As String = "False"
        Private myOutlineAccessCode As String = ""

        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property

        Public Property OutlineAccessCode() As String
            Get
                Return Me.myOutlineAccessCode
            End Get
            Set(ByVal Value As String)
                Me.myOutlineAccessCode = Value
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
        Public Function Copy() As CPbx

            ' Both values are strings, so the clone is independent of this instance.
            Dim objInfo As New CPbx
            With objInfo
                .Enable = Me.Enable
                .OutlineAccessCode = Me.OutlineAccessCode
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPbx) As Boolean
            With objInfo
                ' Compares ordinally, so Enable "false" and "False" count as different. The first
                ' mismatch returns False, and a Nothing argument throws NullReferenceException.
                If Me.Enable.Equals(.Enable) = False Then Return False
                If Me.OutlineAccessCode.Equals(.OutlineAccessCode) = False Then Return False
            End With
            Equals = True
        End Function


#End Region

    End Class
End Namespace
