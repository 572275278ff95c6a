' Holds a function code string and a reboot-wait string, and turns the code into a list of
' one-character flags read from its right end. Setting FunctionCode stores the text and at once
' rebuilds the flag list through SetFuncBit, so the flags follow the last assigned code. IsFEK and
' IsSEARCHABLE_PDF each read one fixed position of that list. They answer False when the position
' is missing or the lookup fails. Copy and Equals work only on the two string properties; a copy
' rebuilds its own flag list rather than receiving this one.
Namespace AdminInfo.EnableFunctionInfo

    ' ==============================================================================================
    '    CFunctionBitStatus
    ' ==============================================================================================
    <System.Xml.Serialization.XmlType("FunctionBitStatus")> _
    Public Class CFunctionBitStatus

        Private myFunctionCode As String = ""
        Private myWaitReboot As String = ""
        ''' <summary>
        ''' Flag entries built by SetFuncBit from FunctionCode. Index 0 holds the last character of
        ''' the code, so positions count from the right end. Apart from this initializer, only
        ''' SetFuncBit changes it.
        ''' </summary>
        Private myFuncBitList As System.Collections.ArrayList = New System.Collections.ArrayList

        ''' <summary>
        ''' Positions in the flag list, counted from the right end of FunctionCode starting at 0.
        ''' </summary>
        Private Const FEK_IMAGE_BIT As Integer = 11
        Private Const FEK_SEARCHABLE_PDF_BIT As Integer = 5
        ''' <summary>
        ''' Flag values that list entries are compared against as text; the two flag properties
        ''' treat only the exact text of Fuc_Enable as set.
        ''' </summary>
        Private Const Fuc_Disable As String = "0"
        Private Const Fuc_Enable As String = "1"

        '---------------------------------------------------------------
        ' $Zm[gi>FEKEnable/Disable=p
        '---------------------------------------------------------------
        Public Function Copy() As CFunctionBitStatus
            ' Assigning through the FunctionCode property makes the new object run SetFuncBit
            ' itself, so the two objects never share one ArrayList.
            Dim objInfo As CFunctionBitStatus = New CFunctionBitStatus()
            With objInfo
                .FunctionCode = FunctionCode
                .WaitReboot = WaitReboot
            End With
            Return objInfo
        End Function

        '---------------------------------------------------------------
        ' @\:1[gi>$ZR[hg
        '---------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CFunctionBitStatus) As Boolean
            ' objInfo must not be Nothing, because its members are read directly. Both comparisons
            ' are ordinal and case-sensitive. The flag list is not compared because it is derived
            ' from FunctionCode.
            With objInfo
                If Not (FunctionCode.Equals(.FunctionCode)) Then Return False
                If Not (WaitReboot.Equals(.WaitReboot)) Then Return False
            End With
            Return True
        End Function

        '==============================================================================================
        '  name        :  SetFuncBit
        '  description :  #1FunctionCodeK@\j7'p
        '
        '  parameter   :  sSource  String class  FunctionCode:&'$F
        '  return      :  WsbNX                  'WF(j, =n#\[
        '
        '  create >>update    :  rel1.0
        '  >> date of changed :   2003.07.01
        '==============================================================================================
        Private Sub SetFuncBit(ByVal sSource As String)
            Dim i As Integer
            '1. 7\WF(&'FW\Functioncode \r  VöK0
            If sSource Is Nothing OrElse sSource.Length = 0 Then
                ' An empty or missing code leaves an empty flag list, so both flag properties then
                ' return False.
                If myFuncBitList IsNot Nothing Then myFuncBitList.Clear()
                Exit Sub
            End If

            '2. ÅHbg
            If myFuncBitList Is Nothing Then myFuncBitList = New System.Collections.ArrayList
            ' Clearing first keeps flags from an earlier, longer code from surviving when a
            ' shorter one is set.
            myFuncBitList.Clear()
            ' iLength walks the source from its last character back to its first while i counts
            ' up, so the list is the code reversed. For example, "100000" gives entries 0 to 4 as
            ' "0" and entry 5 as "1".
            Dim iLength As Integer = sSource.Length - 1
            For i = 0 To sSource.Length - 1
                myFuncBitList.Add(sSource.Substring(iLength, 1))
                iLength = iLength - 1
            Next
        End Sub

        ''' <summary>
        ''' Derived from FunctionCode on each read, so it is kept out of XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property IsFEK() As Boolean
            Get
                Try
                    ' Reads position 11, the twelfth character from the right. For the
                    ' twelve-character code "100000000000", entry 11 is "1" and the result is
                    ' True. Any exception raised by the lookup is caught and reported as False.
                    If myFuncBitList Is Nothing OrElse myFuncBitList.Count < FEK_IMAGE_BIT Then Return False

                    ' The entry is compared as text, so "0" or any other character falls through
                    ' to the final False.
                    If myFuncBitList.Item(FEK_IMAGE_BIT).ToString = Fuc_Enable Then Return True

                Catch ex As Exception
                    Return False
                End Try
                Return False
            End Get
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property IsSEARCHABLE_PDF() As Boolean
            Get
                Try
                    ' Reads position 5, the sixth character from the right. With code "100000" the
                    ' result is True; with the four-character "1000" the count check returns False
                    ' before any lookup.
                    If myFuncBitList Is Nothing OrElse myFuncBitList.Count < FEK_SEARCHABLE_PDF_BIT Then Return False

                    If myFuncBitList.Item(FEK_SEARCHABLE_PDF_BIT).ToString = Fuc_Enable Then Return True

                Catch ex As Exception
                    Return False
                End Try
                Return False
            End Get
        End Property

        Public Property FunctionCode() As String
            Get
                Return myFunctionCode
            End Get
            Set(ByVal Value As String)
                myFunctionCode = Value
                ' The flag list is refreshed on every assignment, including Nothing or an empty
                ' string, which empty it.
                SetFuncBit(Value)
            End Set
        End Property

        Public Property WaitReboot() As String
            Get
                Return myWaitReboot
            End Get
            Set(ByVal Value As String)
                myWaitReboot = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

    End Class
End Namespace
