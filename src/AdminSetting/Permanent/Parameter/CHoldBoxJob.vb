' Holds two hold-box job settings as strings, Enable and PrintAndDelete, each meant to read "On"
' or "Off", plus a Boolean view of each. XML serialization sees only the string properties.
' IsEnable and IsPrintAndDelete carry XmlIgnore and read and write the same backing fields. Copy
' builds a new instance field by field, and Equals compares both strings, so a caller can take a
' snapshot with Copy and later test it for edits with Equals.
Imports System
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter


    ''' <summary> Hold Box Job </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2005/09/02	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CHoldBoxJob
        ' class variables
        '---------------------------------------------------------------------------------------------------------
        ' Enable
        Private myEnable As String = ""
        ' Print And Delete
        Private myPrintAndDelete As String = ""

        ''' <summary>
        ''' The Boolean properties match and write these literals. The match is case-sensitive, so
        ''' "on" reads as False.
        ''' </summary>
        Private Const COMMON_ON As String = "On"
        Private Const COMMON_OFF As String = "Off"

        ' class properties
        '---------------------------------------------------------------------------------------------------------
        ''' <summary>
        ''' Set/Get Enable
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
        ''' Set/Get Print And DeleteI
        ''' </summary>
        Public Property PrintAndDelete() As String
            Get
                Return myPrintAndDelete
            End Get
            Set(ByVal Value As String)
                myPrintAndDelete = Value
            End Set
        End Property

        ' class constructors
        '---------------------------------------------------------------------------------------------------------
        Public Sub New()

        End Sub

        ' class methods
        '---------------------------------------------------------------------------------------------------------
        ''' <summary>
        ''' copy
        ''' </summary>
        Public Function Copy() As CHoldBoxJob
            Dim output As New CHoldBoxJob
            With output
                .Enable = Me.Enable
                .PrintAndDelete = Me.PrintAndDelete
            End With

            Return output
        End Function

        ''' <summary>
        ''' compare
        ''' </summary>
        ''' <param name="objInfo">obj for comparing</param>
        ''' <returns>True:same value, False:difference value</returns>
        Public Overloads Function Equals(ByVal objInfo As CHoldBoxJob) As Boolean

            With objInfo
                ' Requires objInfo and this instance's Enable to be non-Nothing. String.Equals
                ' compares ordinally, and it returns False when the other side's value is Nothing.
                If Not Me.Enable.Equals(.Enable) Then
                     Return False
                End If
                If Not Me.PrintAndDelete.Equals(.PrintAndDelete) Then
                    Return False
                End If
            End With
            Return True
        End Function

        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Nothing or empty reads as False. The field starts as "", so a new instance
                ' reports False until a value is assigned.
                If Me.myEnable Is Nothing OrElse Me.myEnable.Length = 0 Then
                     Return False
                End If
                ' Only the exact text "On" gives True. "Off", "ON" or any other text gives False.
                If Me.myEnable.Equals(COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' The setter always writes one of the two constants, so after any assignment the
                ' string is "On" or "Off" and reads back unchanged through the getter.
                If Value Then
                    Me.myEnable = COMMON_ON
                Else
                    Me.myEnable = COMMON_OFF
                End If
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsPrintAndDelete() As Boolean
            Get
                ' Same rules as IsEnable: blank or Nothing is False, and only exact "On" is True.
                If Me.myPrintAndDelete Is Nothing OrElse Me.myPrintAndDelete.Length = 0 Then
                     Return False
                End If
                If Me.myPrintAndDelete.Equals(COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    Me.myPrintAndDelete = COMMON_ON
                Else
                    Me.myPrintAndDelete = COMMON_OFF
                End If
            End Set
        End Property

        

    End Class
End Namespace
