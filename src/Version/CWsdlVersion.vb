' Holds a major and minor version number as strings for WSD support, nested inside CWsdl. Both
' start as empty strings. XmlSerializer leaves these in place when an element is absent, and
' Equals needs them, since it calls Equals on its own fields.
Imports System.Xml.Serialization

Namespace Version
    ''' <summary>WsdlVersion情報クラス</summary>
    <XmlType([Namespace] := "DataObjectV42.Device.Version")> _
    Public Class CWsdlVersion
        ''' <summary>WSD対応プロトコルXMLバージョン(メジャーバージョン)</summary>
        Private myMajor As String
        ''' <summary>WSD対応プロトコルXMLバージョン(マイナーバージョン)</summary>
        Private myMinor As String

        ''' <summary>WSD対応プロトコルXMLバージョン(メジャーバージョン)</summary>
        Public Property Major() As String
            Get
                Return myMajor
            End Get
            Set(ByVal value As String)
                myMajor = value
            End Set
        End Property
        ''' <summary>WSD対応プロトコルXMLバージョン(マイナーバージョン)</summary>
        Public Property Minor() As String
            Get
                Return myMinor
            End Get
            Set(ByVal value As String)
                myMinor = value
            End Set
        End Property

        ''' <summary>コンストラクタ</summary>
        Public Sub New()
            MyBase.New()

            ' Empty strings rather than Nothing keep Me.Major.Equals and Me.Minor.Equals in Equals
            ' from throwing.
            myMajor = ""
            myMinor = ""
        End Sub
        ''' <summary>インスタンスを複製する</summary>
        Public Function Copy() As CWsdlVersion
            Dim tmpCopy As New CWsdlVersion
            With tmpCopy
                .Major = Me.Major
                .Minor = Me.Minor
            End With
            Return tmpCopy
        End Function

        ''' <summary>パラメータがインスタンスの情報と等しいかどうかを返す</summary>
        Public Function Equals(ByVal objInfo As CWsdlVersion) As Boolean
            With objInfo
                ' Values compare as text, not as numbers, so "1" and "01" differ. Major is checked
                ' first, and a mismatch there returns False before Minor is read.
                If Not Me.Major.Equals(.Major) Then Return False
                If Not Me.Minor.Equals(.Minor) Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
