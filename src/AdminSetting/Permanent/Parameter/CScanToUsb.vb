' Holds one enable flag as the text "On" or "Off", serialized under the XML type name ScanToUsb
' and starting as "Off". XML serialization sees the string property, while the XmlIgnore IsEnable
' property reads and writes the same field as a Boolean. Copy and Equals use the raw text, so two
' objects can report the same IsEnable value yet compare unequal.
Imports System
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    <XmlType("ScanToUsb")> _
    Public Class CScanToUsb

#Region " Field "

        Private myEnable As String

        ''' <summary>
        ''' IsEnable writes only these two texts, while Enable itself accepts any string.
        ''' </summary>
        Private Const FUNC_STATUS_ON As String = "On"
        Private Const FUNC_STATUS_OFF As String = "Off"

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]Enable
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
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
#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' A new instance reads as IsEnable False and equals any other instance holding "Off".
            Me.myEnable = FUNC_STATUS_OFF
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CScanToUsb

            Dim objNew As New CScanToUsb
            With objNew

                .Enable = Me.Enable

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CScanToUsb) As Boolean

            With objInfo

                ' This is a raw text comparison: "Yes" and "On" both make IsEnable True, but they
                ' fail here.
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

#Region " Property2 "

        ''' <summary>Enable(bool型)</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Only FUNC_STATUS_OFF reads as False. "On", "Yes", "" and Nothing all read as
                ' True, since none of them equals "Off".
                If Me.myEnable = FUNC_STATUS_OFF Then
                    Return False
                End If

                Return True
            End Get
            Set(ByVal Value As Boolean)
                ' The setter normalises the value: whatever text was stored before, it leaves "On"
                ' or "Off".
                If Value = True Then
                    Me.myEnable = FUNC_STATUS_ON
                Else
                    Me.myEnable = FUNC_STATUS_OFF
                End If
            End Set
        End Property

#End Region

    End Class
End Namespace
