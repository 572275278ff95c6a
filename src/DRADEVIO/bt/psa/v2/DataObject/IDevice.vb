Namespace Global.DRADEVIO.bt.psa.v2.DataObject
    ''' <summary>
    ''' A managed device as callers see it whatever its data-object version: its address, its
    ''' version key and the counts of its address book.
    ''' </summary>
    Public Interface IDevice
        Inherits System.ICloneable

        ''' <summary>Model name</summary>
        Property ModelName() As String
        ''' <summary>Host address</summary>
        Property HostAddress() As String
        ''' <summary>MAC address</summary>
        Property MacAddress() As String

        ''' <summary>The data-object version of the device</summary>
        Function Key() As String
        ''' <summary>Registered address entries</summary>
        Function GetAbbrCount() As Integer
        ''' <summary>Registered group entries</summary>
        Function GetGroupAbbrCount() As Integer
        ''' <summary>Registered program keys</summary>
        Function GetProgramKeyCount() As Integer
    End Interface
End Namespace
