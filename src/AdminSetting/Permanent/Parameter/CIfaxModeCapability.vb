' Groups Internet fax capability settings: a flag stored as the text of a Boolean, plus three
' nested objects for resolution, paper and compression. The nested objects are created with the
' instance, so a new object has all its parts. Copy makes a deep copy by calling each nested
' type's own Copy, and Equals uses each nested type's Equals, so both operations depend on those
' classes. IsIfaxCapability is hidden from XML serialization and converts between the stored
' string and a Boolean.
Imports System
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter

    ''' <summary> Ifax Capability </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2005/05/30	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CIfaxModeCapability

        ''' <summary>Ifax Capability</summary>
        Private myIfaxCapability As String = CStr(False)
        ''' <summary>Resolution Capability</summary>
        Private myResolutionCapability As New CResolutionCapability
        ''' <summary>Paper Capability</summary>
        Private myPaperCapability As New CPaperCapability
        ''' <summary>Compression</summary>
        Private myCompression As New CCompression

        ''' <summary> Ifax Capability Access methods </summary>
        Public Property IfaxCapability() As String
            Get
                ' Returns the raw text, for example "False" on a new instance; this string form is
                ' what serialization reads and writes.
                Return myIfaxCapability
            End Get
            Set(ByVal Value As String)
                myIfaxCapability = Value
            End Set
        End Property

        ''' <summary> Resolution Capability Access methods </summary>
        Public Property ResolutionCapability() As CResolutionCapability
            Get
                Return myResolutionCapability
            End Get
            Set(ByVal Value As CResolutionCapability)
                myResolutionCapability = Value
            End Set
        End Property

        ''' <summary> Paper Capability Access methods </summary>
        Public Property PaperCapability() As CPaperCapability
            Get
                Return myPaperCapability
            End Get
            Set(ByVal Value As CPaperCapability)
                myPaperCapability = Value
            End Set
        End Property

        ''' <summary> Compresisson Capability Access methods </summary>
        Public Property Compression() As CCompression
            Get
                Return myCompression
            End Get
            Set(ByVal Value As CCompression)
                myCompression = Value
            End Set
        End Property

        Public Sub New()
        End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CIfaxModeCapability
            Dim objCopy As New CIfaxModeCapability
            With objCopy
                .IfaxCapability = Me.IfaxCapability
                ' Each nested object is copied through its own Copy rather than shared, so
                ' changing the copy's resolution settings leaves this instance unchanged.
                .ResolutionCapability = Me.ResolutionCapability.Copy
                .PaperCapability = Me.PaperCapability.Copy
                .Compression = Me.Compression.Copy
            End With
            Return objCopy
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIfaxModeCapability) As Boolean
            With objInfo
                If Not Me.IfaxCapability.Equals(.IfaxCapability) Then
                    Return False
                End If
                ' The nested comparison uses CResolutionCapability's Equals; the other two nested
                ' checks below work the same way with their own types.
                If Not Me.ResolutionCapability.Equals(.ResolutionCapability) Then
                    Return False
                End If
                If Not Me.PaperCapability.Equals(.PaperCapability) Then
                    Return False
                End If
                If Not Me.Compression.Equals(.Compression) Then
                    Return False
                End If
            End With
            Return True
        End Function

#Region "Ifax Capability Property"
        <XmlIgnore()> _
		Public Property IsIfaxCapability() As Boolean
			Get
				' CType from String to Boolean accepts "True" or "False" in any case, and numeric
				' text such as "0". Any other text, including "", throws InvalidCastException.
				Return CType(myIfaxCapability,Boolean)
			End Get
			Set(ByVal Value As Boolean)
				' CStr on a Boolean gives "True" or "False", so the setter always stores text the
				' getter can read back.
				myIfaxCapability = CStr(Value)
			End Set
		End Property
#End Region

    End Class
End Namespace
