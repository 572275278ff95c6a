' Groups the version data reported for the MIB: a version, an implementation version and a list of
' supported versions. The constructor fills each field with a new empty object. A fresh instance,
' or one that XmlSerializer builds from only some elements, can therefore be copied and compared
' without null checks. Copy and Equals walk the three parts in the same order and hand each part
' to its own Copy and Equals.
Imports System.Xml.Serialization

Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace Version
    ''' <summary>MIBバージョン情報クラス</summary>
    <XmlType([Namespace] := "DataObjectV42.Device.Version")> _
    Public Class CMibVersionInf
        'MIBバージョン
        Private myVersion As CCommonVersion
        'MIBインプリバージョン
        Private myImplementVersion As CCommonImplementVersion
        'MIBバージョン一覧
        Private mySupportVersion As CCommonSupportVersionList

        ''' <summary>MIBバージョン</summary>
        Public Property Version() As CCommonVersion
            Get
                Return myVersion
            End Get
            Set(ByVal value As CCommonVersion)
                myVersion = value
            End Set
        End Property

        ''' <summary>MIBインプリバージョン</summary>
        Public Property ImplementVersion() As CCommonImplementVersion
            Get
                Return myImplementVersion
            End Get
            Set(ByVal value As CCommonImplementVersion)
                myImplementVersion = value
            End Set
        End Property

        ''' <summary>MIBバージョン一覧</summary>
        Public Property SupportVersion() As CCommonSupportVersionList
            Get
                Return mySupportVersion
            End Get
            Set(ByVal value As CCommonSupportVersionList)
                mySupportVersion = value
            End Set
        End Property

        ''' <summary>コンストラクタ</summary>
        Public Sub New()
            'MIBバージョン
            myVersion = New CCommonVersion()
            'MIBインプリバージョン
            myImplementVersion = New CCommonImplementVersion()
            'MIBバージョン一覧
            mySupportVersion = New CCommonSupportVersionList()
        End Sub

        ''' <summary>インスタンスを複製する</summary>
        Public Function Copy() As CMibVersionInf
            ' Each part comes from its own Copy rather than sharing the reference. A part set to
            ' Nothing through its setter makes this throw.
            Dim tmpCopy As New CMibVersionInf
            With tmpCopy
                .Version = Version.Copy()
                .ImplementVersion = ImplementVersion.Copy()
                .SupportVersion = SupportVersion.Copy()
            End With
            Return tmpCopy
        End Function

        ''' <summary>パラメータがインスタンスの情報と等しいかどうかを返す</summary>
        Public Function Equals(ByVal objInfo As CMibVersionInf) As Boolean
            ' objInfo must not be Nothing, since .Version is read from it. The parts are compared
            ' in order, and the first mismatch returns False without checking the rest.
            With objInfo
                If Not Version.Equals(.Version) Then Return False
                If Not ImplementVersion.Equals(.ImplementVersion) Then Return False
                If Not SupportVersion.Equals(.SupportVersion) Then Return False
            End With
            Return True
        End Function
    End Class
End Namespace
