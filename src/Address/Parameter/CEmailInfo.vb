' Holds email settings as text: a subject number, a contents number and how attachments are split,
' under the XML type name EmailInfo. The attachment setting is expected to be one of the two
' constants MultiFile or PerFile, though the property accepts any text. The constructor and
' SetDefault write the same defaults, so a reset object equals a new one.
Namespace Address.Parameter
    ''' <summary>
    ''' CEmailInfo.vb
    ''' VSIP1.5
    ''' 2013.01.xx
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="EmailInfo")> _
Public Class CEmailInfo

#Region "Constant"
    ''' <summary>
    ''' Values written to AttachmentFileSetting. MultiFile is the default in both the constructor
    ''' and SetDefault.
    ''' </summary>
    Public Const ATTACHMENTFILESETTING_MULTIFILE As String = "MultiFile"
    Public Const ATTACHMENTFILESETTING_PERFILE As String = "PerFile"
#End Region

#Region "Declaration"

    Private mySubjectNo As String
    Private myContentsNo As String
    Private myAttachmentFileSetting As String

#End Region

#Region "Property"

    ''' <summary>
    ''' 件名番号
    ''' </summary>
    Public Property SubjectNo() As String
        Get
            Return mySubjectNo
        End Get
        Set(ByVal Value As String)
            mySubjectNo = Value
        End Set
    End Property

    ''' <summary>
    ''' 本文番号
    ''' </summary>
    Public Property ContentsNo() As String
        Get
            Return myContentsNo
        End Get
        Set(ByVal Value As String)
            myContentsNo = Value
        End Set
    End Property

    ''' <summary>
    ''' 添付ファイル設定
    ''' </summary>
    Public Property AttachmentFileSetting() As String
        Get
            Return myAttachmentFileSetting
        End Get
        Set(ByVal Value As String)
            myAttachmentFileSetting = Value
        End Set
    End Property

#End Region

#Region "Constructor"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()

        ' Numbers start as "0" rather than empty, which matches SetDefault.
        mySubjectNo = "0"
        myContentsNo = "0"
        myAttachmentFileSetting = ATTACHMENTFILESETTING_MULTIFILE

    End Sub
#End Region


#Region "Public Method"

    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CEmailInfo

        ' Uses the constructor, so the copy holds the defaults until each field is overwritten.
        Dim result As New CEmailInfo

        With result
            .SubjectNo = Me.SubjectNo
            .ContentsNo = Me.ContentsNo
            .AttachmentFileSetting = Me.AttachmentFileSetting
        End With

        Return (result)

    End Function

    ''' <summary>
    ''' 等しいかどうか
    ''' </summary>
    ''' <param name="objInfo">比較対象</param>
    ''' <returns>等しいかどうか</returns>
    Public Overloads Function Equals(ByVal objInfo As CEmailInfo) As Boolean

        With objInfo
            If Me.SubjectNo.Equals(.SubjectNo) = False Then Return (False)
            If Me.ContentsNo.Equals(.ContentsNo) = False Then Return (False)
            ' Case-sensitive, so "multifile" does not equal ATTACHMENTFILESETTING_MULTIFILE. Store
            ' the constant values exactly.
            If Me.AttachmentFileSetting.Equals(.AttachmentFileSetting) = False Then Return (False)
        End With

        Return (True)

    End Function

    ''' <summary>
    ''' setDefault
    ''' 値をデフォルトに設定する
    ''' 最終更新 2013/09/19
    ''' </summary>
    Public Sub SetDefault()

        ' Keep these in step with the constructor; if they drift apart, Equals will report a new
        ' object and a reset one as different.
        mySubjectNo = "0"
        myContentsNo = "0"
        myAttachmentFileSetting = ATTACHMENTFILESETTING_MULTIFILE

    End Sub

#End Region

End Class
End Namespace
