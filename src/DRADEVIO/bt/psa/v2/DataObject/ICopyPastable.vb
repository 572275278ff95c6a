Namespace Global.DRADEVIO.bt.psa.v2.DataObject
    ''' <summary>
    ''' Data that can be copied and pasted between devices: a clone of it, the version of the
    ''' data object it belongs to, and how many items it holds.
    ''' </summary>
    Public Interface ICopyPastable
        Inherits System.ICloneable, System.Runtime.Serialization.ISerializable

        ''' <summary>The data-object version that the data belongs to</summary>
        Function VersionKey() As String

        ''' <summary>The number of items the data holds</summary>
        Function DataCount() As Integer
    End Interface
End Namespace
