' Holds one S/MIME certificate entry for an address as an XML-serializable data object: two
' address identifiers, a size string, the raw certificate bytes and an address kind. Callers set
' values through the properties, duplicate an entry with Copy and compare two entries with Equals.
' Equals checks the strings ordinally and the certificate byte by byte.
Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' XmlSerializer uses "SMimeSetting" as the XML type name for this class instead of its class
    ''' name.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="SMimeSetting")> _
    Public Class CSMimeSetting

        ''' <summary>
        ''' Named values for AddressType; neither the AddressType setter nor Equals checks the
        ''' property against them.
        ''' </summary>
        Public Const ADDRESSTYPE_ABBR As String = "Abbr"
        Public Const ADDRESSTYPE_PROGRAM As String = "Program"

        '----- Definition of field name of XML
        Private myAddressType As String = ""                ' Attribute: AddressType
        Private myAddressNo As String = ""                  ' Attribute: AddressNo
        ''' <summary>
        ''' Kept as text beside CertData; nothing in this class keeps it in step with the array's
        ''' length.
        ''' </summary>
        Private myCertSize As String = ""                   ' Attribute: CertSize
        ''' <summary>
        ''' Starts as Nothing, unlike the string fields, so Equals treats a missing array as its own
        ''' case; XmlSerializer writes a Byte() property as base64 text.
        ''' </summary>
        Private myCertData As Byte() = Nothing              ' Element: CertData

        ''' <summary>
        ''' Defaults to "Public" rather than empty; since XmlSerializer builds objects through the
        ''' constructor, input without this value leaves "Public" in place.
        ''' </summary>
        Private myAddressKind As String = "Public"      ' V4.0.1.7 (0117878)

        '----- Definition of property

        ''' <summary>
        ''' AddressType property
        ''' </summary>
        Public Property AddressType() As String
            Get
                Return myAddressType
            End Get
            Set(ByVal Value As String)
                myAddressType = Value
            End Set
        End Property

        ''' <summary>
        ''' AddressNo property
        ''' </summary>
        Public Property AddressNo() As String
            Get
                Return myAddressNo
            End Get
            Set(ByVal Value As String)
                myAddressNo = Value
            End Set
        End Property

        ''' <summary>
        ''' CertSize property
        ''' </summary>
        Public Property CertSize() As String
            Get
                Return myCertSize
            End Get
            Set(ByVal Value As String)
                myCertSize = Value
            End Set
        End Property


        ''' <summary>
        ''' CertData property
        ''' </summary>
        Public Property CertData As Byte()
            Get
                Return myCertData
            End Get
            Set(Value As Byte())
                myCertData = Value
            End Set
        End Property

        ''' <summary>
        ''' AddressKind property
        ''' </summary>
        Public Property AddressKind As String
            Get
                Return myAddressKind
            End Get
            Set(Value As String)
                myAddressKind = Value
            End Set
        End Property

        '----- Definition of method

        ''' <summary>
        ''' Copy a CSMimeSetting instance
        ''' </summary>
        ''' <returns>CSMimeSetting instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSMimeSetting
            Dim buf As New CSMimeSetting
            With buf
                .AddressType = AddressType
                .AddressNo = AddressNo
                .CertSize = CertSize
                ' The array reference is assigned, not cloned, so the copy and the source share
                ' one byte buffer, and a change to a byte in either shows in both.
                .CertData = CertData
                .AddressKind = AddressKind
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CSMimeSetting instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSMimeSetting) As Boolean
            ' objInfo must not be Nothing, and neither may this instance's AddressType, AddressNo
            ' and CertSize, since Equals is called on them; the string comparisons are ordinal and
            ' case-sensitive.
            With objInfo
                If Not (AddressType.Equals(.AddressType)) Then
                    Return False
                End If
                If Not (AddressNo.Equals(.AddressNo)) Then
                    Return False
                End If
                If Not (CertSize.Equals(.CertSize)) Then
                    Return False
                End If
                ' Two Nothing arrays count as equal; if exactly one is Nothing the result is
                ' False.
                If (IsNothing(CertData)) Then
                    If Not (IsNothing(.CertData)) Then
                        Return False
                    End If
                Else
                    If (IsNothing(.CertData)) Then
                        Return False
                    Else
                        ' Lengths are checked before indexing so the loops below never read past
                        ' the shorter array; for example {1,2,3} against {1,2,4} passes this check
                        ' and then fails at index 2.
                        If CertData.Length <> .CertData.Length Then
                            Return False
                        End If
                        Dim i As Integer
                        For i = 0 To CertData.Length - 1
                            If (CertData(i) <> .CertData(i)) Then
                                Return False
                            End If
                        Next
                        For i = 0 To .CertData.Length - 1
                            If (CertData(i) <> .CertData(i)) Then
                                Return False
                            End If
                        Next
                    End If
                End If
            End With
            Return True
        End Function

    End Class
End Namespace
