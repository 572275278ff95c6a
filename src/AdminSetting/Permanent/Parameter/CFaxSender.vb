' Holds the sender list and a default value for XmlSerializer. The list of CFaxSenderInfo items is
' written as an array whose items use the element name FaxSenderInfo, and DefaultVal is stored
' under the element name Default. Copy duplicates the list through CFaxSenderInfoList.Copy, which
' copies each item, and Equals compares the two strings and the list.
Imports System.Xml.Serialization
Imports System.Xml.Schema

Namespace AdminSetting.Permanent.Parameter
''' -----------------------------------------------------
''' <summary>
''' 田御９『Ｋ９）あ邦矢中Ｂ匹
''' </summary>
''' <remarks>
''' XmlSerializer を使って serialize するためのクラスです．
''' XmlSerializer は public なフィールドとプロパティしか処理しません．
''' </remarks>
''' -----------------------------------------------------
Public Class CFaxSender
    ''' <summary>Ｋ９）あ邦矢中Ｂ匹及ぶ蜑</summary>
    Private myFaxSenderInfoList As New CFaxSenderInfoList
    ''' <summary>
    ''' Form Unqualified on both attributes writes the array and its item elements without a
    ''' namespace qualifier.
    ''' </summary>
    <XmlArrayItem("FaxSenderInfo", GetType(CFaxSenderInfo), Form:=XmlSchemaForm.Unqualified), _
     XmlArray(Form:=XmlSchemaForm.Unqualified)> _
     Public Property FaxSenderInfoList() As CFaxSenderInfoList
        Get
            Return Me.myFaxSenderInfoList
        End Get
        Set(ByVal Value As CFaxSenderInfoList)
            Me.myFaxSenderInfoList = Value
        End Set
    End Property
    ''' <summary>褡月分Ｋ９）</summary>
    Private myDefault As String = "0"
    ''' <summary>
    ''' The property is called DefaultVal because Default is a reserved word in Visual Basic, but
    ''' the element stays Default. Renaming the element would change the XML that is read and
    ''' written.
    ''' </summary>
    <XmlElement(ElementName:="Default")> _
     Public Property DefaultVal() As String
        Get
            Return Me.myDefault
        End Get
        Set(ByVal Value As String)
            Me.myDefault = Value
        End Set
    End Property
    'remark:本体側でdefault2は未使用
    ''' <summary>
    ''' 备SaveTargetの場合に備えて取っておく
    ''' </summary>
    Private myDefault2 As String = "0"
    Public Property Default2() As String
        Get
            Return Me.myDefault2
        End Get
        Set(ByVal Value As String)
            Me.myDefault2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Copy処理
    ''' </summary>
    Public Function Copy() As CFaxSender
        Dim objInfo As New CFaxSender
        With objInfo
            .DefaultVal = Me.DefaultVal
            ' Copy on the list copies each item, so the two senders share neither the list nor its
            ' entries.
            .FaxSenderInfoList = Me.FaxSenderInfoList.Copy
            .Default2 = Me.Default2
        End With
        Return objInfo
    End Function

    ''' <summary>
    ''' Kunin処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CFaxSender) As Boolean
        If Not Me.DefaultVal.Equals(objInfo.DefaultVal) Then
            Return False
        End If
        ' CFaxSenderInfoList.Equals compares items by position, so the same items in a different
        ' order make the two senders unequal.
        If Not Me.FaxSenderInfoList.Equals(objInfo.FaxSenderInfoList) Then
            Return False
        End If
        If Not Me.Default2.Equals(objInfo.Default2) Then
            Return False
        End If
        Return True
    End Function

End Class
End Namespace
