''' <summary>
''' Constants of the project that its classes read without an Imports line.
''' </summary>
Public Module MConstants
    ''' <summary>The text of a False Boolean as the data objects store it</summary>
    Public Const vbFalseString As String = "False"
End Module
