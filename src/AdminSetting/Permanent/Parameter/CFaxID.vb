' Stores an ID and a name as strings for XmlSerializer; Copy produces an independent instance and
' Equals compares both strings ordinally.
Imports System.Xml.Serialization
Namespace AdminSetting.Permanent.Parameter
''' -----------------------------------------------------
''' <summary>
''' ファックスID
''' </summary>
''' <remarks>
''' XmlSerializer を使って serialize するためのクラスです．
''' XmlSerializer は public なフィールドとプロパティしか処理しません．
''' </remarks>
''' -----------------------------------------------------
Public Class CFaxID
    ''' <summary>ID</summary>
    Private myID As String = ""
    Public Property ID() As String
        Get
            Return Me.myID
        End Get
        Set(ByVal Value As String)
            Me.myID = Value
        End Set
    End Property
    ''' <summary>名前</summary>
    Private myName As String = ""
    Public Property Name() As String
        Get
            Return Me.myName
        End Get
        Set(ByVal Value As String)
            Me.myName = Value
        End Set
    End Property
    ''' <summary>
    ''' Copy処理
    ''' </summary>
    Public Function Copy() As CFaxID
        Dim objInfo As New CFaxID
        With objInfo
            .ID = ID
            .Name = Name
        End With
        Return objInfo
    End Function
    ''' <summary>
    ''' Kunin処理
    ''' </summary>
    Public Function Equals(ByVal objInfo As CFaxID) As Boolean
        ' The result is True only when both ID and Name match exactly, case included, and the
        ' order only decides which mismatch stops the check. objInfo must not be Nothing.
        If Not ID.Equals(objInfo.ID) Then Return False
        If Not Name.Equals(objInfo.Name) Then Return False
        Return True
    End Function
End Class
End Namespace
