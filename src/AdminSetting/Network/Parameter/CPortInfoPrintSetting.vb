' Holds print options for a port (an enable flag, print number, duplex, staple, punch and binding)
' as strings serialized under the name PortInfoPrintSetting. CPortSetting owns one instance. It
' duplicates the instance with Copy and compares it with Equals when handling whole port settings,
' so the field lists in Copy and Equals must stay in step with the members here.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PortInfoPrintSetting")> Public Class CPortInfoPrintSetting

#Region "Member"
        ''' <summary>
        ''' Enable defaults to "False" and the other options start empty. No Boolean wrapper exists
        ''' here, so callers interpret the Enable text themselves.
        ''' </summary>
        Private myEnable As String = "False"
        Private myPrintNumber As String = ""
        Private myDuplex As String = ""
        Private myStaple As String = ""
        Private myPunch As String = ""
        Private myBinding As String = ""
#End Region

#Region "Property"
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal value As String)
                Me.myEnable = value
            End Set
        End Property

        Public Property PrintNumber() As String
            Get
                Return Me.myPrintNumber
            End Get
            Set(ByVal value As String)
                Me.myPrintNumber = value
            End Set
        End Property

        Public Property Duplex() As String
            Get
                Return Me.myDuplex
            End Get
            Set(ByVal value As String)
                Me.myDuplex = value
            End Set
        End Property

        Public Property Staple() As String
            Get
                Return Me.myStaple
            End Get
            Set(ByVal value As String)
                Me.myStaple = value
            End Set
        End Property

        Public Property Punch() As String
            Get
                Return Me.myPunch
            End Get
            Set(ByVal value As String)
                Me.myPunch = value
            End Set
        End Property

        Public Property Binding() As String
            Get
                Return Me.myBinding
            End Get
            Set(ByVal value As String)
                Me.myBinding = value
            End Set
        End Property
#End Region

#Region "Methods"
        ''' <summary>
        ''' The field initializers already set every default, so the constructor has no work.
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "Public Function"
        ''' <summary>
        ''' Copy own class
        ''' </summary>
        ''' <returns>Copy class</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPortInfoPrintSetting
            Dim objBase As New CPortInfoPrintSetting

            ' Every field is a string, so the new instance shares nothing that could be changed
            ' through it.
            With objBase
                .Enable = Me.Enable
                .PrintNumber = Me.PrintNumber
                .Duplex = Me.Duplex
                .Staple = Me.Staple
                .Punch = Me.Punch
                .Binding = Me.Binding
            End With

            Return objBase
        End Function

        ''' <summary>
        ''' Compareing own class
        ''' </summary>
        ''' <param name="objInfo">Compareing class</param>
        ''' <returns>True:Equals</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CPortInfoPrintSetting) As Boolean
            ' The argument must not be Nothing. Strings are compared ordinally, so "False" and
            ' "false" in Enable differ. The first mismatch returns False, and True means all six
            ' fields are equal.
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                If Not Me.PrintNumber.Equals(.PrintNumber) Then
                    Return False
                End If
                If Not Me.Duplex.Equals(.Duplex) Then
                    Return False
                End If
                If Not Me.Staple.Equals(.Staple) Then
                    Return False
                End If
                If Not Me.Punch.Equals(.Punch) Then
                    Return False
                End If
                If Not Me.Binding.Equals(.Binding) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region
    End Class
End Namespace
