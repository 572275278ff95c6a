' Holds a client-certificate switch as "On"/"Off" text, and also allows an empty value. IsEnable
' turns the text into a Boolean, and when read it rewrites an empty or Nothing value to "Off".
' Copy and Equals work on the raw text. The class has no XmlType attribute, so XmlSerializer uses
' the class name as the type name.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' クライアント証明書
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CClientCertificate

#Region "変数"
        Private myEnable As String     ' Required	DB上は値が無い場合もあり (例）証明書が無い)
#End Region

#Region "インデクサ"
        ''' <summary>
        ''' These are the only values IsEnable writes. The getter treats anything other than exactly
        ''' "On" as off.
        ''' </summary>
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"

        ''' <summary>
        ''' Enable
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
#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' デフォルトコンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Starts empty rather than "Off". Equals compares this raw text, so an untouched
            ' instance and one set through IsEnable = False compare unequal.
            myEnable = ""
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CClientCertificate
            Dim buf As New CClientCertificate
            With buf
                .Enable = Enable
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CClientCertificate) As Boolean
            With objInfo
                ' Ordinal, case-sensitive comparison of the raw text. This object's Enable must
                ' not be Nothing, because the method is called on it.
                If Enable.Equals(.Enable) = False Then Return False
            End With
            Return True
        End Function

#End Region

#Region "非表示"

        ''' <summary>
        ''' Enableのプロパティ(True/False)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Reading has a side effect: an empty or Nothing field is replaced by "Off", so
                ' Enable returns "Off" afterwards and a later Equals sees the changed text.
                If (myEnable Is Nothing) OrElse (myEnable.Length = 0) Then
                    myEnable = COMMON_OFF
                End If
                ' Requires an exact match on "On", so "on" or "True" reads as False.
                If myEnable.Equals(COMMON_ON) = True Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myEnable = COMMON_ON
                Else
                    myEnable = COMMON_OFF
                End If
            End Set
        End Property

#End Region

    End Class
End Namespace
