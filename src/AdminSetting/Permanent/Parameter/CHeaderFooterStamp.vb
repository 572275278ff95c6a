' Describes one header/footer stamp: identity and text-style settings as strings, numbering and
' date-time details, and separate Header and Footer objects built from CHeaderFooter. XmlType
' gives the type a fixed XML name. The constructor creates all four nested objects. Copy rebuilds
' each nested object through its own Copy, so the clone holds no object from the source. Equals
' checks the scalar settings first, then each nested object in turn, and stops at the first
' difference.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' XmlSerializer uses HeaderFooterStamp as this type's XML name in place of the class name.
    ''' </summary>
    <XmlType(TypeName:="HeaderFooterStamp")> _
    Public Class CHeaderFooterStamp

#Region "Declare Variable"
        ''' <summary>
        ''' Enable starts empty, unlike the "On" defaults of the header/footer parts, so a new stamp
        ''' carries no explicit on/off value.
        ''' </summary>
        Private myEnable As String = ""
        ''' <summary>
        ''' The ID is text starting at "1"; two stamps with the same ID but any other differing
        ''' setting still compare as unequal, since Equals checks every field.
        ''' </summary>
        Private myHeaderFooterID As String = "1"
        Private myHeaderFooterName As String = ""
        Private myOnly1stPage As String = "Off"
        Private myColor As String = "Black"
        Private myCharacterSize As String = "Point10"
        ''' <summary>
        ''' The initializer can name CHARACTERTYPE_SERIF even though it is declared below, because a
        ''' Const is fixed at compile time.
        ''' </summary>
        Private myCharacterType As String = CHARACTERTYPE_SERIF
        ''' <summary>
        ''' Public constants give callers the exact two character-type texts. Equals is
        ''' case-sensitive, so code that sets or tests CharacterType should use these constants
        ''' rather than retyped text.
        ''' </summary>
        Public Const CHARACTERTYPE_SERIF As String = "Serif"
        Public Const CHARACTERTYPE_SUNSERIF As String = "SunSerif"

        Private myDistributionNumberInf As CHeaderFooterDistributionNumberInf
        Private myDateTimeInf As CHeaderFooterDateTimeInf
        ''' <summary>
        ''' Header and Footer are two distinct CHeaderFooter instances, each with its own text and
        ''' five parts.
        ''' </summary>
        Private myHeader As CHeaderFooter
        Private myFooter As CHeaderFooter
#End Region

#Region "Properties"
        Public Property Enable() As String
            Get
                Return (myEnable)
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        Public Property HeaderFooterID() As String
            Get
                Return (myHeaderFooterID)
            End Get
            Set(ByVal value As String)
                myHeaderFooterID = value
            End Set
        End Property

        Public Property HeaderFooterName() As String
            Get
                Return (myHeaderFooterName)
            End Get
            Set(ByVal value As String)
                myHeaderFooterName = value
            End Set
        End Property

        Public Property Only1stPage() As String
            Get
                Return (myOnly1stPage)
            End Get
            Set(ByVal value As String)
                myOnly1stPage = value
            End Set
        End Property

        Public Property Color() As String
            Get
                Return (myColor)
            End Get
            Set(ByVal value As String)
                myColor = value
            End Set
        End Property

        Public Property CharacterSize() As String
            Get
                Return (myCharacterSize)
            End Get
            Set(ByVal value As String)
                myCharacterSize = value
            End Set
        End Property

        Public Property CharacterType() As String
            Get
                Return (myCharacterType)
            End Get
            Set(ByVal value As String)
                myCharacterType = value
            End Set
        End Property

        Public Property DistributionNumberInf() As CHeaderFooterDistributionNumberInf
            Get
                Return (myDistributionNumberInf)
            End Get
            Set(ByVal value As CHeaderFooterDistributionNumberInf)
                myDistributionNumberInf = value
            End Set
        End Property

        Public Property DateTimeInf() As CHeaderFooterDateTimeInf
            Get
                Return (myDateTimeInf)
            End Get
            Set(ByVal value As CHeaderFooterDateTimeInf)
                myDateTimeInf = value
            End Set
        End Property

        Public Property Header() As CHeaderFooter
            Get
                Return (myHeader)
            End Get
            Set(ByVal value As CHeaderFooter)
                myHeader = value
            End Set
        End Property

        Public Property Footer() As CHeaderFooter
            Get
                Return (myFooter)
            End Get
            Set(ByVal value As CHeaderFooter)
                myFooter = value
            End Set
        End Property
#End Region

#Region "Constructor"
        Public Sub New()
            MyBase.New()

            ' All four nested objects are created here rather than in field initializers, and Copy
            ' and Equals depend on them being present.
            myDistributionNumberInf = New CHeaderFooterDistributionNumberInf()
            myDateTimeInf = New CHeaderFooterDateTimeInf()
            myHeader = New CHeaderFooter()
            myFooter = New CHeaderFooter()
        End Sub
#End Region


#Region "Method"
        '****************************************************************
        ' Function. Copy Object
        '
        'Output:objectcopy
        '****************************************************************
        Public Function Copy() As CHeaderFooterStamp

            ' New gives the clone default nested objects, which are replaced with copies below;
            ' without the Copy calls, the clone and the source would share nested objects.
            Dim temp As New CHeaderFooterStamp
            With temp
                .Enable = Me.Enable
                .HeaderFooterID = Me.HeaderFooterID
                .HeaderFooterName = Me.HeaderFooterName
                .Only1stPage = Me.Only1stPage
                .Color = Me.Color
                .CharacterSize = Me.CharacterSize
                .CharacterType = Me.CharacterType
                .DistributionNumberInf = Me.DistributionNumberInf.Copy
                .DateTimeInf = Me.DateTimeInf.Copy
                .Header = Me.Header.Copy
                .Footer = Me.Footer.Copy
            End With
            Return (temp)

        End Function

        '****************************************************************
        ' Function. Compare with Other Object like Me
        '
        'Output:True/false
        '****************************************************************
        Public Function Equals(ByVal objInfo As CHeaderFooterStamp) As Boolean

            With objInfo
                ' Scalar settings are compared first with ordinal String.Equals; for example,
                ' CharacterType "Serif" against "serif" returns False here.
                If Not Me.Enable.Equals(.Enable) Then Return (False)
                If Not Me.HeaderFooterID.Equals(.HeaderFooterID) Then Return (False)
                If Not Me.HeaderFooterName.Equals(.HeaderFooterName) Then Return (False)
                If Not Me.Only1stPage.Equals(.Only1stPage) Then Return (False)
                If Not Me.Color.Equals(.Color) Then Return (False)
                If Not Me.CharacterSize.Equals(.CharacterSize) Then Return (False)
                If Not Me.CharacterType.Equals(.CharacterType) Then Return (False)
                ' Nested objects are compared by their own typed Equals. Header is matched only to
                ' Header and Footer only to Footer, so two stamps whose header and footer are
                ' swapped compare as unequal unless the two parts are themselves equal.
                If Not Me.DistributionNumberInf.Equals(.DistributionNumberInf) Then Return (False)
                If Not Me.DateTimeInf.Equals(.DateTimeInf) Then Return (False)
                If Not Me.Header.Equals(.Header) Then Return (False)
                If Not Me.Footer.Equals(.Footer) Then Return (False)
            End With

            Return (True)

        End Function
#End Region

    End Class
End Namespace
