' Stores an automatic receive-check switch and its polling interval as strings for XmlSerializer
' under the type name AutoReceiveCheck. New instances start switched on with an interval of "15".
' IsEnable maps the stored "On"/"Off" text to a Boolean, while Copy and Equals work on the two
' strings directly.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' AutoReceiveCheck
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="AutoReceiveCheck")> _
    Public Class CAutoReceiveCheck

#Region "変数"
        ''' <summary>
        ''' Holds "On" or "Off" when written through IsEnable. The raw Enable property accepts any
        ''' text.
        ''' </summary>
        Private myEnable As String
        ''' <summary>
        ''' Text only. No unit or range is enforced in this class.
        ''' </summary>
        Private myPollingInterval As String
#End Region

#Region "インデクサ"

        ''' <summary>
        ''' 有効/無効
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' ポーリング間隔
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PollingInterval() As String
            Get
                Return myPollingInterval
            End Get
            Set(ByVal Value As String)
                myPollingInterval = Value
            End Set
        End Property

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' デフォルトコンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Enable_On is declared lower in the class but is usable here, so the receive check
            ' starts enabled.
            myEnable = Enable_On
            myPollingInterval = "15"
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CAutoReceiveCheck
            Dim buf As New CAutoReceiveCheck
            With buf
                .Enable = Enable
                ' Both fields are strings, so the clone shares no mutable state.
                .PollingInterval = PollingInterval
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CAutoReceiveCheck) As Boolean
            With objInfo
                ' The raw text is compared ordinally, so "on" differs from "On" here.
                If Enable.Equals(.Enable) = False Then Return False
                If PollingInterval.Equals(.PollingInterval) = False Then Return False
            End With
            Return True
        End Function

#End Region

#Region "非表示"

        ''' <summary>
        ''' Enable要素が取りうる定数
        ''' </summary>
        ''' <remarks></remarks>
        Private Const Enable_On As String = "On"                    ' 有効
        ''' <summary>
        ''' These are the only two values IsEnable writes.
        ''' </summary>
        Private Const Enable_Off As String = "Off"                  ' 無効

        ''' <summary>
        ''' 有効/無効設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Only an exact "On" counts as enabled. "on", "True" or an empty string all read
                ' as disabled, which is the opposite default from the classes that test for "Off".
                If myEnable = Enable_On Then      ' 有効である
                    Return True
                End If
                Return False
            End Get
            Set(ByVal Value As Boolean)
                ' Normalises the field to one of the two constants.
                If Value = True Then
                    myEnable = Enable_On
                Else
                    myEnable = Enable_Off
                End If
            End Set
        End Property

#End Region

    End Class
End Namespace
