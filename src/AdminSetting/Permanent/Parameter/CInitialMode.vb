' Records the initial mode choices for copy, scan and fax as strings, all starting as "". The copy
' value is exposed as CopyInfo, separate from the Copy method that clones the object. Copy
' duplicates all three fields, and Equals compares them in turn and stops at the first difference.
Imports System
Namespace AdminSetting.Permanent.Parameter


    ''' <summary> Initial mode setting </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2004/12/14	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CInitialMode
        ''' <summary>Copy </summary>
        Private myCopy As String = ""
        ''' <summary>Scan </summary>
        Private myScan As String = ""
        ''' <summary>Fax</summary>
        Private myFax As String = ""

        ''' <summary> Copy Access methods </summary>
        Public Property CopyInfo() As String
            Get
                ' Returns the copy-mode text, not a clone; the Copy method below does the cloning.
                Return myCopy
            End Get
            Set(ByVal Value As String)
                myCopy = Value
            End Set
        End Property
        ''' <summary> Scan Access methods </summary>
        Public Property Scan() As String
            Get
                Return myScan
            End Get
            Set(ByVal Value As String)
                myScan = Value
            End Set
        End Property
        ''' <summary> Fax Access methods </summary>
        Public Property Fax() As String
            Get
                Return myFax
            End Get
            Set(ByVal Value As String)
                myFax = Value
            End Set
        End Property

        Public Sub New()
        End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CInitialMode
            Dim obj As New CInitialMode
            With obj
                ' This assigns the copy-mode string; it does not call Copy recursively.
                .CopyInfo = Me.CopyInfo
                .Scan = Me.Scan
                .Fax = Me.Fax
            End With
            Return obj
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInitialMode) As Boolean
            With objInfo
                ' Each field on this instance must be non-Nothing for Equals to run. A Nothing on
                ' objInfo's side only makes the result False.
                If Not Me.CopyInfo.Equals(.CopyInfo) Then
                    Return False
                End If
                If Not Me.Scan.Equals(.Scan) Then
                    Return False
                End If
                If Not Me.Fax.Equals(.Fax) Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
