' Holds six Internet fax report printing switches. Each is stored as the text of a Boolean, so XML
' serialization writes "True" or "False". Every string property has an Is… twin marked XmlIgnore
' that converts the same field with CType and CStr, so the string and Boolean views never
' disagree. Copy duplicates all six values, and Equals compares them as text in the same order.
' Every field starts as "True" except the DSN field, which starts as "False".
Imports System
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter

    ''' <summary> Ifax Permanent Reporting </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2005/07/14	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CIfaxPermanentReport

#Region "定数"
#End Region

#Region "Constructor"
        ''' <summary>
        ''' constructor
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "member variables"

        '------------------------------------------------------------------------------------------
        ' private member variable Permanent Report member variables
        '------------------------------------------------------------------------------------------
        Private myMdnMessagePrint As String = CStr(True)
        ''' <summary>
        ''' CStr(False) gives "False"; this is the only switch that starts off.
        ''' </summary>
        Private myDsnMessagePrint As String = CStr(False)
        Private myMailBodyPrint As String = CStr(True)
        Private myErrorMailPrint As String = CStr(True)
        Private mySendErrorReportPrint As String = CStr(True)
        Private myReceiveErrorReportPrint As String = CStr(True)

        '------------------------------------------------------------------------------------------
        ' property set methods
        '------------------------------------------------------------------------------------------
        Public Property MdnMessagePrint() As String
            Get
                ' Returns the stored text as is, which may differ in case from what CStr would
                ' write if it was set through this string property.
                Return myMdnMessagePrint
            End Get
            Set(ByVal Value As String)
                myMdnMessagePrint = Value
            End Set
        End Property
        Public Property DsnMessagePrint() As String
            Get
                Return myDsnMessagePrint
            End Get
            Set(ByVal Value As String)
                myDsnMessagePrint = Value
            End Set
        End Property
        Public Property MailBodyPrint() As String
            Get
                Return myMailBodyPrint
            End Get
            Set(ByVal Value As String)
                myMailBodyPrint = Value
            End Set
        End Property
        Public Property ErrorMailPrint() As String
            Get
                Return myErrorMailPrint
            End Get
            Set(ByVal Value As String)
                myErrorMailPrint = Value
            End Set
        End Property
        Public Property SendErrorReportPrint() As String
            Get
                Return mySendErrorReportPrint
            End Get
            Set(ByVal Value As String)
                mySendErrorReportPrint = Value
            End Set
        End Property
        Public Property ReceiveErrorReportPrint() As String
            Get
                Return myReceiveErrorReportPrint
            End Get
            Set(ByVal Value As String)
                myReceiveErrorReportPrint = Value
            End Set
        End Property
#End Region

#Region "Copy"
        ''' <summary>
        ''' create this clone
        ''' </summary>
        Public Function Copy() As CIfaxPermanentReport
            'object create
            Dim objCopyto As New CIfaxPermanentReport

            'assign values
            With objCopyto
                ' Copying the string references is enough because strings are immutable.
                .MdnMessagePrint = Me.MdnMessagePrint
                .DsnMessagePrint = Me.DsnMessagePrint
                .MailBodyPrint = Me.MailBodyPrint
                .ErrorMailPrint = Me.ErrorMailPrint
                .SendErrorReportPrint = Me.SendErrorReportPrint
                .ReceiveErrorReportPrint = Me.ReceiveErrorReportPrint
            End With
            ' return value
            Return objCopyto
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        ''' This method compares Obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIfaxPermanentReport) As Boolean
            With objInfo
                ' This compares text, not Boolean values. "True" and "true" both read as True
                ' through the Is… properties, but Equals counts them as different.
                If Not Me.MdnMessagePrint.Equals(.MdnMessagePrint) Then
                    Return False
                End If
                If Not Me.DsnMessagePrint.Equals(.DsnMessagePrint) Then
                    Return False
                End If
                If Not Me.MailBodyPrint.Equals(.MailBodyPrint) Then
                    Return False
                End If
                If Not Me.ErrorMailPrint.Equals(.ErrorMailPrint) Then
                    Return False
                End If
                If Not Me.SendErrorReportPrint.Equals(.SendErrorReportPrint) Then
                    Return False
                End If
                ' The last switch is checked only when the five before it match, and Equals
                ' returns True only when all six pass.
                If Not Me.ReceiveErrorReportPrint.Equals(.ReceiveErrorReportPrint) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

#Region "Permanent Report Ifax Property"
        <XmlIgnore()> _
        Public Property IsMdnMessagePrint() As Boolean
            Get
                ' CType accepts "True" or "False" in any case, and numeric text, where "0" is
                ' False and any other number is True. A blank or any other word throws
                ' InvalidCastException.
                Return CType(myMdnMessagePrint, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr writes "True" or "False", so a Boolean assignment replaces whatever casing
                ' the field held before.
                myMdnMessagePrint = CStr(Value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IsDsnMessagePrint() As Boolean
            Get
                ' Default "False" reads as False; the other five getters read their "True"
                ' defaults as True.
                Return CType(myDsnMessagePrint, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myDsnMessagePrint = CStr(Value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IsMailBodyPrint() As Boolean
            Get
                Return CType(myMailBodyPrint, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myMailBodyPrint = CStr(Value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IsErrorMailPrintt() As Boolean
            Get
                ' Boolean view of ErrorMailPrint, with the same conversion rules as the other Is…
                ' properties.
                Return CType(myErrorMailPrint, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myErrorMailPrint = CStr(Value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IsSendErrorReportPrint() As Boolean
            Get
                Return CType(mySendErrorReportPrint, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                mySendErrorReportPrint = CStr(Value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IsReceiveErrorReportPrint() As Boolean
            Get
                ' An assignment to ReceiveErrorReportPrint such as "1" reads as True here, but it
                ' will not match "True" in Equals.
                Return CType(myReceiveErrorReportPrint, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                myReceiveErrorReportPrint = CStr(Value)
            End Set
        End Property
#End Region


    End Class

End Namespace
