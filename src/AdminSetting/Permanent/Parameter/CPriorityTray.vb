' Pairs an index string with a tray ID string and provides field-by-field cloning and comparison.
' CPriorityTrayCollection clones and compares its entries through these two methods.
Namespace AdminSetting.Permanent.Parameter
    Public Class CPriorityTray
        ''' <summary>
        ''' Index is text, and nothing here ties it to the entry's position in a collection.
        ''' </summary>
        Private myIndex As String = ""
        Private myTrayID As String = ""

        Public Property Index() As String
            Get
                Return Me.myIndex
            End Get
            Set(ByVal Value As String)
                Me.myIndex = Value
            End Set
        End Property

        Public Property TrayID() As String
            Get
                Return Me.myTrayID
            End Get
            Set(ByVal Value As String)
                Me.myTrayID = Value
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
        Public Function Copy() As CPriorityTray
            ' Both values are strings, so the clone is independent of this instance.
            Dim objInfo As New CPriorityTray
            With objInfo
                .Index = Me.Index
                .TrayID = Me.TrayID
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPriorityTray) As Boolean
            With objInfo
                ' Compares Index and then TrayID ordinally. A Nothing argument throws
                ' NullReferenceException.
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.TrayID.Equals(.TrayID) = False Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
