' Holds three fax information settings: the TTI position, the RTI position, and whether receiver
' names print. TTI and RTI use the Off, Inside and Outside constants and default to Outside and
' Off. Receiver-name printing uses On/Off text. Copy and Equals cover all three fields.
' IsPrintReceiversName is hidden from XML and gives a Boolean view that also fills in a blank
' field.
Imports System
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter

	''' <summary> Fax Setting </summary>
	'''--------------------------------------------------------------------------------
	''' <Created>	2005/01/19	</Created>
	'''--------------------------------------------------------------------------------
	Public Class CInformation

        ''' <summary>
        ''' Tti_Off, Rti_Off and COMMON_OFF all hold "Off", so comparing against any of them gives
        ''' the same result.
        ''' </summary>
        Public Const Tti_Off As String = "Off"
        Public Const Tti_InSide As String = "Inside"
		Public Const Tti_OutSide As String = "Outside"
		
		Public Const Rti_Off As String = "Off"
        Public Const Rti_InSide As String = "Inside"
		Public Const Rti_OutSide As String = "Outside"

        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"

        ''' <summary>Tti</summary>
        Private myTti As String = Tti_OutSide
        ''' <summary>Print Receivers Name</summary>
        Private myPrintReceiversName As String = COMMON_OFF
        ''' <summary>Rti</summary>
        Private myRti As String = Rti_OFF

        ''' <summary> Tti Access methods </summary>
        Public Property Tti() As String
            Get
                ' The setter below stores any string, so Tti may hold text other than the three
                ' Tti_ constants.
                Return myTti
            End Get
            Set(ByVal Value As String)
                myTti = Value
            End Set
        End Property

        ''' <summary> PrintReceiversName Access methods </summary>
        Public Property PrintReceiversName() As String
            Get
                Return myPrintReceiversName
            End Get
            Set(ByVal Value As String)
                myPrintReceiversName = Value
            End Set
        End Property

        ''' <summary> Rti Access methods </summary>
        Public Property Rti() As String
            Get
                Return myRti
            End Get
            Set(ByVal Value As String)
                myRti = Value
            End Set
        End Property

		Public Sub New()
		End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CInformation
            Dim obj As New CInformation
            With obj
                .Tti = Me.Tti
                .PrintReceiversName = Me.PrintReceiversName
                .Rti = Me.Rti
            End With
            Return obj
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInformation) As Boolean
            With objInfo
                ' Ordinal comparison that stops at the first difference. This instance's fields
                ' must not be Nothing.
                If Not Me.Tti.Equals(.Tti) Then
                    Return False
                End If
                If Not Me.PrintReceiversName.Equals(.PrintReceiversName) Then
                    Return False
                End If
                If Not Me.Rti.Equals(.Rti) Then
                    Return False
                End If
            End With
            Return True
        End Function


        <XmlIgnore()> _
        Public Property IsPrintReceiversName() As Boolean
            Get
                ' The getter writes COMMON_OFF into the field when it is Nothing or empty, so
                ' reading the property can change the stored string and later Equals results. For
                ' example, a field set to "" holds "Off" after the first read.
                If myPrintReceiversName Is Nothing OrElse myPrintReceiversName.Length = 0 Then
                    myPrintReceiversName = COMMON_OFF
                End If
                ' Only text equal to COMMON_ON gives True; "Off" and any other value give False.
                If myPrintReceiversName = COMMON_ON Then Return True
                Return False
            End Get
            Set(ByVal Value As Boolean)
                ' Always stores one of the two constants, so the field never stays blank after an
                ' assignment.
                If Value Then
                    myPrintReceiversName = COMMON_ON
                Else
                    myPrintReceiversName = COMMON_OFF
                End If
            End Set
        End Property
    End Class
End Namespace
