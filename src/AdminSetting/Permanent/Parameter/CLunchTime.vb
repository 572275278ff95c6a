' Holds a lunch-time window: an enable flag stored as Boolean text, plus on and off times held in
' CCommonTimeAccessValue objects. Both time objects are created with the instance. Copy makes deep
' copies of them through their own Copy, and Equals uses their Equals. IsEnable is hidden from XML
' serialization and converts the flag between a string and a Boolean.
Imports System
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter


    ''' <summary> Lunch Time </summary>
    '''--------------------------------------------------------------------------------
    ''' <Created>	2005/03/24	</Created>
    '''--------------------------------------------------------------------------------
    Public Class CLunchTime

        ''' <summary>Enable</summary>
        Private myEnable As String = CType(False, String)

        ''' <summary>On Time</summary>
        Private myOnTime As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTimeAccessValue

        ''' <summary>Off Time</summary>
        Private myOffTime As New DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTimeAccessValue
        Public Property Enable() As String
            Get
                ' Holds "False" on a new instance, because CType(False, String) in the field
                ' initializer produces that text.
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property
        Public Property OnTime() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTimeAccessValue
            Get
                Return myOnTime
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTimeAccessValue)
                myOnTime = Value
            End Set
        End Property
        Public Property OffTime() As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTimeAccessValue
            Get
                Return myOffTime
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CCommonTimeAccessValue)
                myOffTime = Value
            End Set
        End Property

        Public Sub New()
        End Sub

        ''' <summary>
        ''' copy itself 
        ''' </summary>
        Public Function Copy() As CLunchTime
            Dim obj As New CLunchTime
            With obj
                .Enable = Me.Enable
                ' The time objects are copied rather than shared, so changing the clone's OnTime
                ' leaves this instance's value unchanged.
                .OnTime = Me.OnTime.Copy
                .OffTime = Me.OffTime.Copy
            End With
            Return obj
        End Function

        ''' <summary>
        ''' This method coompares obj parameter and its own members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLunchTime) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                ' The time comparison uses CCommonTimeAccessValue's Equals; OffTime is checked the
                ' same way below.
                If Not Me.OnTime.Equals(.OnTime) Then
                    Return False
                End If
                If Not Me.OffTime.Equals(.OffTime) Then
                    Return False
                End If
            End With
            Return True
        End Function


        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Text that is neither a Boolean word nor a number, including "", throws
                ' InvalidCastException here.
                Return CType(myEnable, Boolean)
            End Get
            Set(ByVal Value As Boolean)
                ' Writes "True" or "False", the same form the field initializer produces.
                myEnable = CType(Value, String)
            End Set
        End Property

    End Class
End Namespace
