' Wraps one CTextPrintInfo for XmlSerializer under the XML type name ForcedPrintInSending, and
' passes Copy and Equals on to that object.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Address.Parameter
Namespace AdminSetting.Permanent.Parameter
''' -----------------------------------------------------
''' <summary>
''' 田御９『饮凶
''' </summary>
''' <remarks>
''' XmlSerializer を使って serialize するためのクラスです．
''' XmlSerializer は public なフィールドとプロパティしか処理しません．
''' </remarks>
''' -----------------------------------------------------
<XmlType("ForcedPrintInSending")> Public Class CForcedPrintInSending

    ''' <summary>
    ''' Created with New so that Copy and Equals, which call into it without checking, have an
    ''' object to use on a new instance.
    ''' </summary>
    Private myTextPrintInfo As New CTextPrintInfo
    Public Property TextPrintInfo() As CTextPrintInfo
        Get
            Return Me.myTextPrintInfo
        End Get
        Set(ByVal value As CTextPrintInfo)
            Me.myTextPrintInfo = value
        End Set
    End Property


    ''' <summary>
    ''' Copy処理
    ''' </summary>
    Public Function Copy() As CForcedPrintInSending
        Dim objInfo As New CForcedPrintInSending

        ' Uses CTextPrintInfo.Copy instead of sharing the reference.
        objInfo.TextPrintInfo = Me.TextPrintInfo.Copy

        Return objInfo
    End Function

    ''' <summary>
    ''' Kunin処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CForcedPrintInSending) As Boolean
        ' objInfo must not be Nothing, and its TextPrintInfo is passed to CTextPrintInfo's Equals.
        If Not Me.TextPrintInfo.Equals(objInfo.TextPrintInfo) Then Return False

        Return True
    End Function

End Class
End Namespace
