' Holds two string print settings, PcPrint and FaxPrint, which start as empty strings. Copy
' duplicates both into a new instance. Equals compares them in that order and returns False at the
' first difference. When a setting is added, the constructor, Copy and Equals must all be kept in
' step.
Namespace AdminSetting.Permanent.Parameter
    Public Class CReceivePrint

#Region " Field "

        Private myPcPrint As String
        Private myFaxPrint As String

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]PC Driver
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PcPrint() As String
            Get
                Return myPcPrint
            End Get
            Set (ByVal Value As String)
                myPcPrint = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Fax Driver
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property FaxPrint() As String
            Get
                Return myFaxPrint
            End Get
            Set (ByVal Value As String)
                myFaxPrint = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Empty strings rather than Nothing keep Me.PcPrint.Equals and Me.FaxPrint.Equals from
            ' throwing on a new instance.
            Me.myPcPrint = ""
            Me.myFaxPrint = ""
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CReceivePrint

            Dim objNew As New CReceivePrint
            With objNew

                ' Assigning the string references is a full copy, because strings cannot be
                ' changed in place.
                .PcPrint = Me.PcPrint
                .FaxPrint = Me.FaxPrint

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CReceivePrint) As Boolean

            ' objInfo must not be Nothing; the member access in this block would throw
            ' NullReferenceException instead of returning False.
            With objInfo

                If Not Me.PcPrint.Equals(.PcPrint) Then
                    Return False
                End If
                ' Reached only when PcPrint already matched. For example, "A"/"B" against "A"/"C"
                ' fails here rather than at the first check.
                If Not Me.FaxPrint.Equals(.FaxPrint) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
