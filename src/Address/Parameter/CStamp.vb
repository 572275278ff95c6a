' Holds the settings of a stamp printed on pages: whether it is on, first page only, fixed or user
' stamp, which stamp, a download file ID, the position with a fine adjustment, character size and
' color. Most values are text with named constants for the choices, while Enable and Only1stPage
' hold Boolean text that IsEnable and IsOnly1stPage convert. Copy duplicates the adjustment
' through its own Copy. Equals compares the two flags as Booleans and the rest as text, and
' SetDefault puts every field back to its initial value in place.
Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' With no XmlTypeAttribute, XmlSerializer uses the class name as the XML type name.
    ''' </summary>
    Public Class CStamp

        '----- Constant definition
        Public Const ComStampTypeSelectFixedStamp As String = "FixedStamp"
        Public Const ComStampTypeSelectUserStamp As String = "UserStamp"

        Public Const ComStampTypeStamp1 As String = "Stamp1"
        Public Const ComStampTypeStamp2 As String = "Stamp2"
        Public Const ComStampTypeStamp3 As String = "Stamp3"
        Public Const ComStampTypeStamp4 As String = "Stamp4"
        Public Const ComStampTypeStamp5 As String = "Stamp5"
        Public Const ComStampTypeStamp6 As String = "Stamp6"
        Public Const ComStampTypeStamp7 As String = "Stamp7"
        Public Const ComStampTypeStamp8 As String = "Stamp8"

        ''' <summary>
        ''' Choices for Position; the default is RightTop.
        ''' </summary>
        Public Const ComPositionLeftTop As String = "LeftTop"
        Public Const ComPositionCenterTop As String = "CenterTop"
        Public Const ComPositionRightTop As String = "RightTop"
        Public Const ComPositionLeftCenter As String = "LeftCenter"
        Public Const ComPositionCenterCenter As String = "CenterCenter"
        Public Const ComPositionRightCenter As String = "RightCenter"
        Public Const ComPositionLeftBottom As String = "LeftBottom"
        Public Const ComPositionCenterBottom As String = "CenterBottom"
        Public Const ComPositionRightBottom As String = "RightBottom"

        Public Const ComCharacterSizeLarge As String = "Large"
        Public Const ComCharacterSizeSmall As String = "Small"

        Public Const ComColorRed As String = "Red"
        Public Const ComColorBlue As String = "Blue"
        Public Const ComColorGreen As String = "Green"
        Public Const ComColorYellow As String = "Yellow"
        Public Const ComColorCyan As String = "Cyan"
        Public Const ComColorMagenta As String = "Magenta"
        Public Const ComColorBlack As String = "Black"


        '----- Definition of field name of XML
        Private myEnable As String = CStr(False)                                ' Attribute: Enable
        ''' <summary>
        ''' CStr(False) yields "False", so this field and Enable start as text that CBool reads back
        ''' as False.
        ''' </summary>
        Private myOnly1stPage As String = CStr(False)                           ' Attribute: Only1stPage
        Private myTypeSelect As String = ComStampTypeSelectFixedStamp           ' Attribute: TypeSelect
        Private myType As String = ComStampTypeStamp1                           ' Attribute: Type
        ''' <summary>
        ''' Kept as text with a default of "1"; no numeric check is made on it.
        ''' </summary>
        Private myDownloadFileID As String = "1"                                ' Attribute: DownloadFileID
        Private myPosition As String = ComPositionRightTop                      ' Attribute: Position
        ''' <summary>
        ''' Created along with the stamp, so Copy, Equals and SetDefault can call into it without a
        ''' Nothing check; replacing it with Nothing through the setter makes all three throw.
        ''' </summary>
        Private myPositionAdjust As New CPositionAdjust                         ' Element: PositionAdjust
        Private myCharacterSize As String = ComCharacterSizeLarge               ' Attribute: CharacterSize
        Private myColor As String = ComColorBlack                               ' Attribute: Color

        '----- Definition of property

        ''' <summary>
        ''' Enable property
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Only1stPage property
        ''' </summary>
        Public Property Only1stPage() As String
            Get
                Return myOnly1stPage
            End Get
            Set(ByVal Value As String)
                myOnly1stPage = Value
            End Set
        End Property

        ''' <summary>
        ''' TypeSelect property
        ''' </summary>
        Public Property TypeSelect() As String
            Get
                Return myTypeSelect
            End Get
            Set(ByVal Value As String)
                myTypeSelect = Value
            End Set
        End Property

        ''' <summary>
        ''' Type property
        ''' </summary>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        ''' <summary>
        ''' DownloadFileID property
        ''' </summary>
        Public Property DownloadFileID() As String
            Get
                Return myDownloadFileID
            End Get
            Set(ByVal Value As String)
                myDownloadFileID = Value
            End Set
        End Property

        ''' <summary>
        ''' Position property
        ''' </summary>
        Public Property Position() As String
            Get
                Return myPosition
            End Get
            Set(ByVal Value As String)
                myPosition = Value
            End Set
        End Property

        ''' <summary>
        ''' PositionAdjust property
        ''' </summary>
        Public Property PositionAdjust() As CPositionAdjust
            Get
                Return myPositionAdjust
            End Get
            Set(ByVal Value As CPositionAdjust)
                myPositionAdjust = Value
            End Set
        End Property

        ''' <summary>
        ''' CharacterSize property
        ''' </summary>
        Public Property CharacterSize() As String
            Get
                Return myCharacterSize
            End Get
            Set(ByVal Value As String)
                myCharacterSize = Value
            End Set
        End Property

        ''' <summary>
        ''' Color property
        ''' </summary>
        Public Property Color() As String
            Get
                Return myColor
            End Get
            Set(ByVal Value As String)
                myColor = Value
            End Set
        End Property

        ''' <summary>
        ''' Copy a CStamp instance
        ''' </summary>
        ''' <returns>CStamp instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CStamp
            ' The new stamp starts with default values and its own adjustment, which the
            ' assignments below overwrite.
            Dim buf As New CStamp
            With buf
                .Enable = Enable
                .Only1stPage = Only1stPage
                .TypeSelect = TypeSelect
                .Type = Type
                .DownloadFileID = DownloadFileID
                .Position = Position
                ' The adjustment comes from its own Copy rather than the source's reference, so
                ' replacing it on one stamp leaves the other alone.
                .PositionAdjust = PositionAdjust.Copy
                .CharacterSize = CharacterSize
                .Color = Color
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CStamp instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CStamp) As Boolean
            With objInfo
                ' The flags compare as Booleans, so "False" and "0" count as equal; Enable or
                ' Only1stPage text that CBool cannot read on either side, such as an empty string,
                ' makes this throw InvalidCastException.
                If Not (IsEnable.Equals(.IsEnable)) Then
                    Return False
                End If
                If Not (IsOnly1stPage.Equals(.IsOnly1stPage)) Then
                    Return False
                End If
                ' The remaining values compare as ordinal, case-sensitive text, so "Red" and "red"
                ' differ.
                If Not (TypeSelect.Equals(.TypeSelect)) Then
                    Return False
                End If
                If Not (Type.Equals(.Type)) Then
                    Return False
                End If
                If Not (DownloadFileID.Equals(.DownloadFileID)) Then
                    Return False
                End If
                If Not (Position.Equals(.Position)) Then
                    Return False
                End If
                If Not (PositionAdjust.Equals(.PositionAdjust)) Then
                    Return False
                End If
                If Not (CharacterSize.Equals(.CharacterSize)) Then
                    Return False
                End If
                If Not (Color.Equals(.Color)) Then
                    Return False
                End If
            End With

            ' Reached only when all nine values match; objInfo must not be Nothing.
            Return True
        End Function

        ''' <summary>
        ''' Set default value
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub SetDefault()
            ' These values mirror the field initializers.
            myEnable = CStr(False)
            myOnly1stPage = CStr(False)
            myTypeSelect = ComStampTypeSelectFixedStamp
            myType = ComStampTypeStamp1
            myDownloadFileID = "1"
            myPosition = ComPositionRightTop
            ' The existing adjustment object is reset in place rather than replaced, so any other
            ' holder of its reference sees the reset.
            myPositionAdjust.SetDefault()
            myCharacterSize = ComCharacterSizeLarge
            myColor = ComColorBlack
        End Sub

        ''' <summary>
        ''' XmlIgnore keeps this Boolean view out of the XML, so only Enable is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsEnable As Boolean
            Get
                ' CBool parses the text: "True" or "False" in any case, or a number where 0 is
                ' False and any other value is True; for example "1" reads True.
                Return CBool(myEnable)
            End Get
            Set(Value As Boolean)
                ' CStr writes "True" or "False", so a value set here reads back unchanged.
                myEnable = CStr(Value)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsOnly1stPage As Boolean
            Get
                ' Uses the same conversion as IsEnable, applied to Only1stPage.
                Return CBool(myOnly1stPage)
            End Get
            Set(Value As Boolean)
                myOnly1stPage = CStr(Value)
            End Set
        End Property

    End Class
End Namespace
