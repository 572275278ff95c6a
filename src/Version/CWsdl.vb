' Describes WSD support as an Enable string plus a CWsdlVersion. Copy and Equals rely on the
' constructor defaults so that neither field is Nothing.
Imports System.Xml.Serialization

Namespace Version

    ''' <summary>Wsdl情報クラス</summary>
    <XmlType([Namespace] := "DataObjectV42.Device.Version")> _
    Public Class CWsdl
        ''' <summary>WSD対応可否</summary>
        Private myEnable As String
        ''' <summary>WSD対応？Notaプロトコルバージョン</summary>
        Private myVersion As CWsdlVersion
        ''' <summary>WSD対応可否</summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property
        ''' <summary>WSD対応？Notaプロトコルバージョン</summary>
        Public Property Version() As CWsdlVersion
            Get
                Return myVersion
            End Get
            Set(ByVal value As CWsdlVersion)
                myVersion = value
            End Set
        End Property
        ''' <summary>コンストラクタ</summary>
        Public Sub New()
            ' Starting with an empty string rather than Nothing keeps Me.Enable.Equals in Equals
            ' from throwing on a fresh instance.
            Me.myEnable = ""
            Me.myVersion = New CWsdlVersion
        End Sub

        ''' <summary>インスタンスを複製する</summary>
        Public Function Copy() As CWsdl
            Dim tmpCopy As New CWsdl
            With tmpCopy
                .Enable = Me.Enable
                ' Enable is an immutable String, so sharing it is enough. Version is copied so the
                ' two instances do not share one CWsdlVersion.
                .Version = Me.Version.Copy()
            End With
            Return tmpCopy
        End Function
        ''' <summary>パラメータがインスタンスの情報と等しいかどうかを返す</summary>
        Public Function Equals(ByVal objInfo As CWsdl) As Boolean
            With objInfo
                ' String.Equals here is ordinal and case-sensitive, so "ON" and "on" differ. A
                ' Nothing Enable on objInfo gives False.
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Version.Equals(.Version) Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
