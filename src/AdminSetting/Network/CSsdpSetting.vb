' Keeps SSDP settings as strings for XML serialization, with EnableSsdp using "On"/"Off" text
' rather than "True"/"False". IsEnableSsdp is excluded from XML and maps that text to a Boolean:
' only the exact string "On" reads as True, and setting it writes "On" or "Off". Copy and Equals
' work field by field over the two strings.
Imports System.Xml.Serialization

Namespace AdminSetting.Network
    ''' <summary>
    ''' CSsdpSettingクラス
    ''' </summary>
    ''' <remarks></remarks>
    <XmlTypeAttribute(TypeName:="SsdpSetting")> Public Class CSsdpSetting

        Private Const COMMON_ON As String = "On"
        Private Const COMMON_OFF As String = "Off"

        ''' <summary>Ssdp通信の利用設定</summary>
        Private myEnableSsdp As String = ""
        ''' <summary>
        ''' Starts as "", which IsEnableSsdp reads as False; the setter stores any string unchecked.
        ''' </summary>
        Public Property EnableSsdp() As String
            Get
                Return myEnableSsdp
            End Get
            Set(ByVal Value As String)
                myEnableSsdp = Value
            End Set
        End Property

        ''' <summary>ネットワーク伝達範囲</summary>
        Private myMulticastTtlValue As String = "1"
        ''' <summary>
        ''' Defaults to "1" and is kept as text, with no numeric range check here.
        ''' </summary>
        Public Property MulticastTtlValue() As String
            Get
                Return myMulticastTtlValue
            End Get
            Set(ByVal Value As String)
                myMulticastTtlValue = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' 自クラスのコピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSsdpSetting

            ' Both fields are immutable strings, so a plain assignment copy fully separates the
            ' new instance.
            Dim retDataObj As New CSsdpSetting

            With retDataObj
                .EnableSsdp = EnableSsdp
                .MulticastTtlValue = MulticastTtlValue
            End With

            Return retDataObj

        End Function

        ''' <summary>
        ''' 値比較
        ''' </summary>
        ''' <param name="objInfo">相手先の値</param>
        ''' <returns>True 一致 　False 不一致</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CSsdpSetting) As Boolean

            ' objInfo must not be Nothing. The comparison is ordinal and case-sensitive, so "on"
            ' and "On" differ, and a Nothing EnableSsdp on this instance throws.
            With objInfo

                If Me.EnableSsdp.Equals(.EnableSsdp) = False Then
                    Return False
                End If

                If Me.MulticastTtlValue.Equals(.MulticastTtlValue) = False Then
                    Return False
                End If

            End With

            Return True

        End Function

        ''' <summary>
        ''' boolean型のプロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnableSsdp() As Boolean
            Get
                '未設定のときはfalse（Offと同値）
                If myEnableSsdp Is Nothing OrElse myEnableSsdp.Length = 0 Then
                    Return False
                Else
                    ' This is an exact, case-sensitive match, so "on", "ON" or "True" all read as
                    ' False. Unlike CBool, nothing here throws.
                    If myEnableSsdp.Equals(COMMON_ON) Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    ' The Boolean setter writes only "On" or "Off", so after any assignment Equals
                    ' sees one of these two strings.
                    myEnableSsdp = COMMON_ON
                Else
                    '未設定のときはboolean変換できないため、Offの値を設定する
                    myEnableSsdp = COMMON_OFF
                End If
            End Set
        End Property

    End Class
End Namespace
