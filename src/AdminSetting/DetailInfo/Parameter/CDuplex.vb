' Stores two text values for the duplex unit, Installed and Type, serialized under the XML type
' name Duplex. Copy duplicates both values and Equals compares both. Neither value is parsed or
' validated, so any text set is kept and compared exactly.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' データオブジェクト用クラス（両面の装置搭載状態）
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <XmlType(TypeName:="Duplex")> _
    Public Class CDuplex

#Region "フィールド定義"
        ''' <summary>
        ''' Both fields start empty, never Nothing, so a fresh instance can be copied and compared.
        ''' </summary>
        Dim myInstalled As String = ""     '          両面装置搭載・対応状況
        Dim myType As String = ""          '            チェック種別
#End Region

#Region "パブリックプロパティ"
        ''' <summary>両面の装置搭載・対応状況設定</summary>
        Public Property Installed() As String
            Get
                Return myInstalled
            End Get
            Set(ByVal _value As String)
                myInstalled = _value
            End Set
        End Property

        ''' <summary>チェック種別設定</summary>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal _value As String)
                myType = _value
            End Set
        End Property

#End Region

#Region "パブリックメソッド"
        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns>コピーオブジェクト</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Copy() As CDuplex
            Dim objInfo As New CDuplex
            With objInfo
                ' String references are copied; as strings cannot change, edits to one object
                ' never reach the other.
                .Installed = Installed
                .Type = Type
            End With
            Return objInfo
        End Function

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' イコールチェック
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True:同じ   False:異なる</returns>
        ''' -----------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CDuplex) As Boolean
            ' objInfo must not be Nothing. Installed is compared first, then Type, each ordinally
            ' and case-sensitively.
            With objInfo
                If (Not Installed.Equals(.Installed)) Then Return False
                If (Not Type.Equals(.Type)) Then Return False
            End With
            ' Reached only when both values match exactly.
            Return True
        End Function
#End Region

    End Class
End Namespace
