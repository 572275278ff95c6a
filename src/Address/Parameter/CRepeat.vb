' Holds five repeat settings as plain strings, together with a deep copy and a field-by-field
' comparison. The class carries an XmlType namespace, so XmlSerializer writes each public String
' property as its own element under that namespace. Copy and Equals both work through the public
' properties. Any property added here therefore needs a matching line in each of them, or copies
' will drop it and comparisons will ignore it.
Option Strict On
Option Explicit On
Imports System.Xml.Serialization

Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter

Namespace Address.Parameter
    ''' <summary>Repeat information</summary>
    <XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CRepeat

#Region "Variable"
        '-----------------------------------------------------------------------
        ' リスト定義 (Definition of Repeat)
        '-----------------------------------------------------------------------
        ''' <summary>Enable Repeat </summary>
        Private myEnable As String
        ''' <summary>FullPaperSize object </summary>
        Private myFullPaperSize As String
        ''' <summary>FixedRepeat object </summary>
        Private myFixedRepeat As String
        ''' <summary>Repeat Width </summary>
        Private myWidth As String
        ''' <summary>Space object </summary>
        Private mySpace As String

#End Region

#Region "Property"
        '-----------------------------------------------------------------------
        '	PROPERTY Definition
        '-----------------------------------------------------------------------

        ''' <summary>Set/Get Enable Repeat </summary>
        Public Property Enable() As String
            Get
                Return (myEnable)
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>Set/Get FullPaperSize object</summary>
        Public Property FullPaperSize() As String
            Get
                Return (myFullPaperSize)
            End Get
            Set(ByVal Value As String)
                myFullPaperSize = Value
            End Set
        End Property

        ''' <summary>Set/Get FixedRepeat object</summary>
        Public Property FixedRepeat() As String
            Get
                Return (myFixedRepeat)
            End Get
            Set(ByVal Value As String)
                myFixedRepeat = Value
            End Set
        End Property

        ''' <summary>Set/Get Repeat Width</summary>
        Public Property Width() As String
            Get
                Return (myWidth)
            End Get
            Set(ByVal Value As String)
                myWidth = Value
            End Set
        End Property

        ''' <summary>Set/Get Space object</summary>
        Public Property Space() As String
            Get
                Return (mySpace)
            End Get
            Set(ByVal Value As String)
                mySpace = Value
            End Set
        End Property
#End Region

#Region "Constructor"
        '-----------------------------------------------------------------------
        '	CONSTRUCTOR Definition
        '-----------------------------------------------------------------------
        ''' <summary>Initialize Class</summary>
        Public Sub New()
            ' Every field starts as an empty string rather than Nothing because Equals calls
            ' String.Equals on this instance's values. A Nothing field here would throw
            ' NullReferenceException, and a Nothing set later through a property still reaches
            ' that path.
            myEnable = ""
            myFullPaperSize = ""
            myFixedRepeat = ""
            myWidth = ""
            mySpace = ""
        End Sub

#End Region

#Region "Method"
        '-----------------------------------------------------------------------
        '	METHOD Definition
        '-----------------------------------------------------------------------

        ''' <summary>Copy The Instance of Repeat Info</summary>
        ''' <returns>instance of Repeat information</returns>
        Public Function Copy() As CRepeat
            ' Builds a fresh instance and assigns each property. Strings are immutable, so sharing
            ' the references still gives a copy that later property sets on either object cannot
            ' affect.
            Dim objInfo As New CRepeat
            With objInfo
                .Enable = Me.Enable
                .FullPaperSize = Me.FullPaperSize
                .FixedRepeat = Me.FixedRepeat
                .Width = Me.Width
                .Space = Me.Space
            End With
            Return (objInfo)
        End Function

        ''' <summary>Compare CRepeat with its instance</summary>
        ''' <param name="objInfo">Selected Repeat information</param>
        ''' <returns>Value indicating whether the two object are equal or not</returns>
        Public Overloads Function Equals(ByVal objInfo As CRepeat) As Boolean
            ' The argument is used directly, so a Nothing argument throws on the first property
            ' read. Each test is an ordinal, case-sensitive String.Equals, so Enable "True"
            ' against "true" returns False at once.
            Dim compObjInfo As CRepeat = objInfo
            If Not Me.Enable.Equals(compObjInfo.Enable) Then
                Return (False)
            End If
            If Not Me.FullPaperSize.Equals(compObjInfo.FullPaperSize) Then
                Return (False)
            End If
            If Not Me.FixedRepeat.Equals(compObjInfo.FixedRepeat) Then
                Return (False)
            End If
            If Not Me.Width.Equals(compObjInfo.Width) Then
                Return (False)
            End If
            If Not Me.Space.Equals(compObjInfo.Space) Then
                Return (False)
            End If

            ' Reached only when all five strings match exactly. Two freshly constructed instances,
            ' whose fields are all empty, also reach it.
            Return (True)
        End Function

#End Region

    End Class
End Namespace
