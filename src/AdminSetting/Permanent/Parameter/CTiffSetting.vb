' Holds two TIFF-related options, automatic paper selection and image position, as text, with a
' field-by-field copy and comparison. Both fields start as empty strings, so a new instance can be
' copied or compared before anything is set.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' TIFF設定クラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CTiffSetting

#Region "define"
        'PrivateProperty
        Private myAutoPaperSelect As String = ""
        Private myImagePosition As String = ""
#End Region

#Region "Property"
        ''' <summary>
        ''' AutoPaperSelect
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AutoPaperSelect() As String
            Get
                Return myAutoPaperSelect
            End Get
            Set(ByVal Value As String)
                myAutoPaperSelect = Value
            End Set
        End Property

        ''' <summary>
        ''' Image Position
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ImagePosition() As String
            Get
                Return myImagePosition
            End Get
            Set(ByVal Value As String)
                myImagePosition = Value
            End Set
        End Property
#End Region

#Region "Function"
        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTiffSetting

            ' Both options are strings, so the copy shares no mutable state with the source.
            Dim objInfo As New CTiffSetting()

            With objInfo
                .AutoPaperSelect = Me.AutoPaperSelect
                .ImagePosition = Me.ImagePosition
            End With

            Return objInfo

        End Function
        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTiffSetting) As Boolean

            ' Checks AutoPaperSelect first and ImagePosition second, comparing case-sensitively.
            ' Any difference gives False.
            With objInfo
                If Not Me.AutoPaperSelect.Equals(.AutoPaperSelect) Then
                    Return False
                ElseIf Not Me.ImagePosition.Equals(.ImagePosition) Then
                    Return False
                End If
            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
