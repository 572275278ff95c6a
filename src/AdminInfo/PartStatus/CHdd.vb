' Records a hard disk unit as three text fields: whether it exists, its status and its temporary
' rescue flag. Copy duplicates all three fields and Equals compares them ordinally in declaration
' order. Neither method interprets the values.
Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' Hard disk unit
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminInfo.PartStatus")> _
    Public Class CHdd

        Private myExist As String = ""
        Private myStatus As String = ""
        ''' <summary>
        ''' All fields start empty, so Copy and Equals work on a fresh object without prior
        ''' assignments.
        ''' </summary>
        Private myTemporaryRescue As String = ""

        ''' <summary>
        '''  Hard disk built-in
        ''' </summary>
        Public Property Exist() As String
            Get
                Return myExist
            End Get
            Set(ByVal Value As String)
                myExist = Value
            End Set
        End Property

        ''' <summary>
        '''  status
        ''' </summary>
        Public Property Status() As String
            Get
                Return myStatus
            End Get
            Set(ByVal Value As String)
                myStatus = Value
            End Set
        End Property

        ''' <summary>
        '''    Whether it can be rescued or not .
        ''' </summary>
        Public Property TemporaryRescue() As String
            Get
                Return myTemporaryRescue
            End Get
            Set(ByVal Value As String)
                myTemporaryRescue = Value
            End Set
        End Property


        Public Sub New()
            MyBase.New()
        End Sub

        Public Function Copy() As CHdd

            ' Code Start 
            Dim objCHdd As New CHdd()

            ' Copying the three strings is enough for an independent object, since strings are
            ' immutable.
            With objCHdd
                .Exist = Me.Exist
                .Status = Me.Status
                .TemporaryRescue = Me.TemporaryRescue
            End With

            Return objCHdd

        End Function

        Public Function Equals(ByVal objInfo As CHdd) As Boolean

            ' objInfo must not be Nothing. The first field that differs, such as Status "Ready"
            ' against "ready", makes the result False.
            With objInfo
                If Not Me.Exist.Equals(.Exist) Then Return False
                If Not Me.Status.Equals(.Status) Then Return False
                If Not Me.TemporaryRescue.Equals(.TemporaryRescue) Then Return False
            End With

            Return True

        End Function
    End Class
End Namespace
