' Groups five string settings with a nested CPclFont object. Copy clones the nested font through
' CPclFont.Copy, and Equals compares it through CPclFont.Equals. Two instances are therefore equal
' only when their fonts match field by field. The font field starts as a fresh CPclFont, which
' both methods need because they dereference it directly.
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter
    Public Class CPclSetting
        Private myLinePerPage As String = ""
        Private myWideA4 As String = ""
        ''' <summary>
        ''' Created eagerly, so Font is never Nothing on a new instance. Setting Font to Nothing
        ''' makes both Copy and Equals throw NullReferenceException.
        ''' </summary>
        Private myFont As CPclFont = New CPclFont()
        Private myCrLfMapping As String = ""
        Private myFontSource As String = ""
        Private myPclErrorPrint As String = ""

        Public Property LinePerPage() As String
            Get
                Return Me.myLinePerPage
            End Get
            Set(ByVal Value As String)
                Me.myLinePerPage = Value
            End Set
        End Property

        Public Property WideA4() As String
            Get
                Return Me.myWideA4
            End Get
            Set(ByVal Value As String)
                Me.myWideA4 = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter keeps the reference it is given, so the caller and this object share one
        ''' CPclFont until Copy separates them.
        ''' </summary>
        Public Property Font() As CPclFont
            Get
                Return Me.myFont
            End Get
            Set(ByVal Value As CPclFont)
                Me.myFont = Value
            End Set
        End Property

        Public Property CrLfMapping() As String
            Get
                Return Me.myCrLfMapping
            End Get
            Set(ByVal Value As String)
                Me.myCrLfMapping = Value
            End Set
        End Property

        Public Property FontSource() As String
            Get
                Return Me.myFontSource
            End Get
            Set(ByVal Value As String)
                Me.myFontSource = Value
            End Set
        End Property

        Public Property PclErrorPrint() As String
            Get
                Return Me.myPclErrorPrint
            End Get
            Set(ByVal Value As String)
                Me.myPclErrorPrint = Value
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
        Public Function Copy() As CPclSetting
            Dim objInfo As New CPclSetting
            With objInfo
                .LinePerPage = Me.LinePerPage
                .WideA4 = Me.WideA4
                ' Deep copy: the clone gets its own CPclFont, so editing the clone's font leaves
                ' this instance's font unchanged.
                .Font = Me.Font.Copy()
                .CrLfMapping = Me.CrLfMapping
                .FontSource = Me.FontSource
                .PclErrorPrint = Me.PclErrorPrint
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPclSetting) As Boolean
            With objInfo
                If Me.LinePerPage.Equals(.LinePerPage) = False Then Return False
                If Me.WideA4.Equals(.WideA4) = False Then Return False
                ' Resolves to CPclFont.Equals, which compares all seven font fields rather than
                ' object identity.
                If Me.Font.Equals(.Font) = False Then Return False
                If Me.CrLfMapping.Equals(.CrLfMapping) = False Then Return False
                If Me.FontSource.Equals(.FontSource) = False Then Return False
                If Me.PclErrorPrint.Equals(.PclErrorPrint) = False Then Return False
            End With
            Equals = True
        End Function


#End Region

    End Class
End Namespace
