' Stores a size value and a driver data payload, both as strings, for XmlSerializer. Copy makes an
' independent instance and Equals compares both strings ordinally.
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter
''' -----------------------------------------------------
''' <summary>
''' 田御９『Ｆ未リ分
''' </summary>
''' <remarks>
''' XmlSerializer を使って serialize するためのクラスです．
''' XmlSerializer は public なフィールドとプロパティしか処理しません．
''' </remarks>
''' -----------------------------------------------------
Public Class CFelicaPrivate
    ''' <summary>2進数のデータサイズ</summary>
    Private myBinarySize As String = "0"
    Public Property BinarySize() As String
        Get
            Return Me.myBinarySize
        End Get
        Set(ByVal [Value] As String)
            Me.myBinarySize = [Value]
        End Set
    End Property
    ''' <summary>ロードするドライババイナリデータ</summary>
    Private myLoadableDriverData As String = ""
    Public Property LoadableDriverData() As String
        Get
            Return Me.myLoadableDriverData
        End Get
        Set(ByVal [Value] As String)
            Me.myLoadableDriverData = [Value]
        End Set
    End Property
    ''' <summary>
    ''' Copy処理
    ''' </summary>
    Public Function Copy() As CFelicaPrivate
        Dim objInfo As New CFelicaPrivate
        With objInfo
            .BinarySize = Me.BinarySize
            .LoadableDriverData = Me.LoadableDriverData
        End With
        Return objInfo
    End Function
    ''' <summary>
    ''' Equals処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CFelicaPrivate) As Boolean
        ' The payload is compared as one whole string, so the cost of the check grows with its
        ' length. objInfo must not be Nothing.
        If Not Me.BinarySize.Equals(objInfo.BinarySize) Then Return False
        If Not Me.LoadableDriverData.Equals(objInfo.LoadableDriverData) Then Return False
        Return True
    End Function
End Class
End Namespace
