' Holds the searchable-PDF options as On/Off and language strings, with Boolean views for the two
' switches. Equals checks Enable first and compares the language and direction settings only when
' this instance reads as enabled, so content left behind in a disabled setting does not affect
' equality. Copy duplicates the three strings, and SetDefault turns both switches Off and clears
' the language.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace Address.Parameter
#Region "CSearchablePdf"
    ''' <summary>Pdf information</summary>
    <XmlType(TypeName:="SearchablePdf")> _
    Public Class CSearchablePdf

        'value
        Private Const COMMON_ON As String = "On"
        ''' <summary>
        ''' Switch values are stored as exactly "On" or "Off". IsEnable and
        ''' IsDirectionCorrectionSetting match "On" case-sensitively.
        ''' </summary>
        Private Const COMMON_OFF As String = "Off"

#Region "Variable"
        Private myEnable As String

        ''' <summary>SelectedLanguage collection information</summary>
        Private mySelectLanguage As String

        ''' <summary>DirectionCorrectionSetting collection information</summary>
        Private myDirectionCorrectionSetting As String

#End Region

#Region "Property"
        ''' <summary>Set/Get Enable Setting information</summary>
        Public Property Enable() As String
            Get
                Return (myEnable)
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>Set/Get SelectLanguage Setting information</summary>
        Public Property SelectLanguage() As String
            Get
                Return (mySelectLanguage)
            End Get
            Set(ByVal Value As String)
                mySelectLanguage = Value
            End Set
        End Property

        ''' <summary>Set/Get DirectionCorrectionSetting Setting information</summary>
        Public Property DirectionCorrectionSetting() As String
            Get
                Return (myDirectionCorrectionSetting)
            End Get
            Set(ByVal Value As String)
                myDirectionCorrectionSetting = Value
            End Set
        End Property

#End Region

#Region "Method"

        '-----------------------------------------------------------------------
        '	CONSTRUCTOR Definition
        '-----------------------------------------------------------------------
        ''' <summary>Initialize Class</summary>
        ''' <remarks>No Details</remarks>
        Public Sub New()
            ' Fields start empty rather than "Off". IsEnable reads empty as False, but Equals
            ' compares Enable as text, so a new instance ("") and a reset one ("Off") are unequal.
            myEnable = ""
            mySelectLanguage = ""
            myDirectionCorrectionSetting = "" 'Default value is NOT_CALL_DB 
        End Sub

        ''' <summary>Copy The Instance of Pdf Info</summary>
        ''' <returns>instance of Pdf information</returns>
        ''' <remarks>No Details</remarks>
        Public Function Copy() As CSearchablePdf
            ' Strings are immutable, so copying the three references gives an independent
            ' instance.
            Dim objInfo As New CSearchablePdf

            With objInfo
                .Enable = Me.Enable
                .SelectLanguage = Me.SelectLanguage
                .DirectionCorrectionSetting = Me.DirectionCorrectionSetting
            End With

            Return (objInfo)

        End Function

        ''' <summary>Compare CSearchablePdf with its instance</summary>
        ''' <param name="objInfo">Selected Searchable Pdf information</param>
        ''' <returns>Value indicating whether the two object are equal or not</returns>
        ''' <remarks>No Details</remarks>
        Public Overloads Function Equals(ByVal objInfo As CSearchablePdf) As Boolean
            ' A Nothing argument throws when its Enable is read.
            Dim compObjInfo As CSearchablePdf = objInfo

            ' Check enable
            If Not Me.Enable.Equals(compObjInfo.Enable) Then
                Return (False)
            Else
                ' Check content
                If Me.IsEnable Then
                    ' Only reached when both Enable texts are equal and are "On". If both are
                    ' "Off", languages "X" and "Y" still give True, while the same languages with
                    ' both "On" give False.
                    If Not Me.SelectLanguage.Equals(compObjInfo.SelectLanguage) Then
                        Return (False)
                    End If

                    If Not Me.DirectionCorrectionSetting.Equals(compObjInfo.DirectionCorrectionSetting) Then
                        Return (False)
                    End If
                End If
            End If
            Return (True)
        End Function

        ''' <summary>Reset default value to The member values of the class</summary>
        ''' <remarks>No Details</remarks> 
        Public Sub SetDefault()
            ' The language is cleared while both switches become "Off", so IsEnable and
            ' IsDirectionCorrectionSetting read False after a reset.
            myEnable = COMMON_OFF
            mySelectLanguage = ""
            myDirectionCorrectionSetting = COMMON_OFF
        End Sub

        <XmlIgnoreAttribute()> _
        Public Property IsEnable() As Boolean
            Get
                ' Nothing or empty reads as disabled before any string method is called on the
                ' field.
                If Me.myEnable Is Nothing OrElse Me.myEnable.Length = 0 Then
                    Return (False)
                End If
                If (Me.myEnable.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter writes only the On/Off constants, so a value set through it always
                ' satisfies the getter's exact match.
                If value Then
                    Me.myEnable = COMMON_ON
                Else
                    Me.myEnable = COMMON_OFF
                End If

            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property IsDirectionCorrectionSetting() As Boolean
            Get
                ' Same rule as IsEnable: only "On" is True, and "on", "True" and empty all read as
                ' False.
                If Me.myDirectionCorrectionSetting Is Nothing OrElse Me.myDirectionCorrectionSetting.Length = 0 Then
                    Return (False)
                End If
                If (Me.myDirectionCorrectionSetting.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    Me.myDirectionCorrectionSetting = COMMON_ON
                Else
                    Me.myDirectionCorrectionSetting = COMMON_OFF
                End If

            End Set
        End Property

#End Region

    End Class
#End Region
End Namespace
