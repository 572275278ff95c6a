' Groups three string settings with a nested CForcedPrintInSending object. Copy clones the nested
' object through that class's own Copy, and Equals compares it through that class's own Equals
' before the strings. The outer result therefore depends on how CForcedPrintInSending defines
' copying and equality. The nested field is created at construction, which both methods need
' because they call into it directly.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter

    ''' <summary>
    ''' XmlSerializer writes this type under the name PrintInSending.
    ''' </summary>
    <XmlTypeAttribute(TypeName:="PrintInSending")> _
    Public Class CPrintInSending
        ''' <summary>
        ''' Never Nothing on a new instance. Assigning Nothing through ForcedPrintInSending makes
        ''' Copy and Equals throw NullReferenceException.
        ''' </summary>
        Private myForcedPrintInSending As New CForcedPrintInSending
        Private myLongPaperSend As String = ""
        Private myPdfMargeType As String = ""
        Private myPrintInFaxSending As String = ""

        ''' <summary>
        ''' The setter keeps the given reference, so the nested object is shared with the caller.
        ''' </summary>
        Public Property ForcedPrintInSending() As CForcedPrintInSending
            Get
                Return Me.myForcedPrintInSending
            End Get
            Set(ByVal Value As CForcedPrintInSending)
                Me.myForcedPrintInSending = Value
            End Set
        End Property

        Public Property LongPaperSend() As String
            Get
                Return Me.myLongPaperSend
            End Get
            Set(ByVal Value As String)
                Me.myLongPaperSend = Value
            End Set
        End Property

        Public Property PdfMargeType() As String
            Get
                Return Me.myPdfMargeType
            End Get
            Set(ByVal Value As String)
                Me.myPdfMargeType = Value
            End Set
        End Property

        Public Property PrintInFaxSending() As String
            Get
                Return Me.myPrintInFaxSending
            End Get
            Set(ByVal Value As String)
                Me.myPrintInFaxSending = Value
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
        Public Function Copy() As CPrintInSending
            Dim objInfo As New CPrintInSending
            With objInfo
                ' Assigns the result of the nested Copy rather than this object's own reference.
                .ForcedPrintInSending = Me.ForcedPrintInSending.Copy()
                .LongPaperSend = Me.LongPaperSend
                .PdfMargeType = Me.PdfMargeType
                .PrintInFaxSending = Me.PrintInFaxSending
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPrintInSending) As Boolean
            With objInfo
                ' The nested comparison runs first, and a mismatch there returns False before any
                ' string is checked.
                If Me.ForcedPrintInSending.Equals(.ForcedPrintInSending) = False Then Return False
                If Me.LongPaperSend.Equals(.LongPaperSend) = False Then Return False
                If Me.PdfMargeType.Equals(.PdfMargeType) = False Then Return False
                If Me.PrintInFaxSending.Equals(.PrintInFaxSending) = False Then Return False
            End With
            Return True
        End Function


#End Region

    End Class

End Namespace
