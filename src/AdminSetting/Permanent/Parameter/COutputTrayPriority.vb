' Holds four free-form string values, exposed as CopyInfo, Print, Fax and PrintList, and provides
' field-by-field cloning and comparison. Copy and Equals walk the same four fields. A field added
' to the class must therefore be added to both, or a clone may no longer compare equal to its
' source.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    Public Class COutputTrayPriority
        Private myCopy As String = ""
        Private myPrint As String = ""
        Private myFax As String = ""
        Private myPrintList As String = ""

        ''' <summary>
        ''' Exposed as CopyInfo because a property named Copy would clash with the Copy function of
        ''' this class.
        ''' </summary>
        Public Property CopyInfo() As String
            Get
                Return Me.myCopy
            End Get
            Set
                Me.myCopy = value
            End Set
        End Property

        Public Property Print() As String
            Get
                Return Me.myPrint
            End Get
            Set
                Me.myPrint = value
            End Set
        End Property

        Public Property Fax() As String
            Get
                Return Me.myFax
            End Get
            Set
                Me.myFax = value
            End Set
        End Property

        Public Property PrintList() As String
            Get
                Return Me.myPrintList
            End Get
            Set
                Me.myPrintList = value
            End Set
        End Property

        Public Sub New()
        End Sub

        Public Function Copy() As COutputTrayPriority
            ' Every field is a String, and strings are immutable, so the clone shares no mutable
            ' state with this instance.
            Dim objInfo As New COutputTrayPriority
            With objInfo
                .CopyInfo = Me.CopyInfo
                .Print = Me.Print
                .Fax = Me.Fax
                .PrintList = Me.PrintList
            End With
            Copy = objInfo
        End Function

        Public Function Equals(ByVal objInfo As COutputTrayPriority) As Boolean
            ' Uses String.Equals, which is ordinal and case-sensitive, and returns False at the
            ' first mismatch. A Nothing argument throws NullReferenceException at the first member
            ' access, and so does a field of this instance set to Nothing. A Nothing field on the
            ' argument's side just compares unequal.
            With objInfo
                If Me.CopyInfo.Equals(.CopyInfo) = False Then Return False
                If Me.Print.Equals(.Print) = False Then Return False
                If Me.Fax.Equals(.Fax) = False Then Return False
                If Me.PrintList.Equals(.PrintList) = False Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
