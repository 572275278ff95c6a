' Describes one sender entry: Index and Name strings plus an Entry flag stored as the text of a
' Boolean. IsEntry converts that flag to and from Boolean, IsDefault tests whether Index equals a
' given number, and SetDefault clears the entry. The constructor sets Entry to "False" so the
' Boolean conversion and Equals work on a new instance.
Imports System.Xml.Serialization
Imports System.Xml.Schema
Namespace AdminSetting.Permanent.Parameter
''' -----------------------------------------------------
''' <summary>
''' 田御９『Ｋ９）あ邦矢中Ｂ匹
''' </summary>
''' <remarks>
''' XmlSerializer を使って serialize するためのクラスです．
''' XmlSerializer は public なフィールドとプロパティしか処理しません．
''' </remarks>
''' -----------------------------------------------------
Public Class CFaxSenderInfo
    ''' <summary>襖毛証やユ允</summary>
    Private myEntry As String
    Public Property Entry() As String
        Get
            Return Me.myEntry
        End Get
        Set(ByVal Value As String)
            Me.myEntry = Value
        End Set
    End Property
    ''' <summary>及ぶピ－</summary>
    Private myIndex As String = ""
    Public Property Index() As String
        Get
            Return Me.myIndex
        End Get
        Set(ByVal Value As String)
            Me.myIndex = Value
        End Set
    End Property
    ''' <summary>瘁匹</summary>
    Private myName As String = ""
    Public Property Name() As String
        Get
            Return Me.myName
        End Get
        Set(ByVal Value As String)
            Me.myName = Value
        End Set
    End Property
    Public Function Copy() As CFaxSenderInfo
        Dim objInfo As New CFaxSenderInfo
        With objInfo
            .Entry = Me.Entry
            .Index = Me.Index
            .Name = Me.Name
        End With
        Return objInfo
    End Function
    Public Function Equals(ByVal objInfo As CFaxSenderInfo) As Boolean
        If Not Me.Entry.Equals(objInfo.Entry) Then Return False
        If Not Me.Index.Equals(objInfo.Index) Then Return False
        If Not Me.Name.Equals(objInfo.Name) Then Return False
        Return True
    End Function
    Public Sub New()
        Me.myIndex = ""
        Me.myName = ""
        ' False.ToString yields "False", the same text that SetDefault writes.
        Me.myEntry = False.ToString
    End Sub

#Region " XMLシリアライズ用 "
    ''' <summary>襖毛証やユ允</summary>
    <XmlIgnore()> Public Property IsEntry() As Boolean
        Get
            ' Converting a String to Boolean accepts "True" or "False" in any letter case, and
            ' numeric text where any non-zero value is True. Any other text, including "", throws
            ' InvalidCastException.
            Return CType(Me.myEntry, Boolean)
        End Get
        Set(ByVal Value As Boolean)
            ' Converting the Boolean back to String yields "True" or "False", which the getter can
            ' always read.
            Me.myEntry = CType(Value, String)
        End Set
    End Property
    ''' <summary>分ピ－毛</summary>
    ''' <param name="strDefaultNo">分ピ－</param>
    ''' <returns>Boolean</returns>
    ''' <remarks>Admin分ピ－と堪</remarks>
    Public Function IsDefault(ByVal strDefaultNo As String) As Boolean
        ' Both sides must pass IsNumeric before conversion, and a failure on either side returns
        ' False instead of throwing. The comparison is numeric, so an Index of "01" matches "1".
        ' Numeric text outside the Integer range still passes IsNumeric but makes CType throw
        ' OverflowException.
        If Not IsNumeric(Me.myIndex) Then
            Return False
        End If
        If Not IsNumeric(strDefaultNo) Then
            Return False
        End If
        If CType(Me.myIndex, Integer) = CType(strDefaultNo, Integer) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>０分ピ－中丹屯</summary>
    Public Sub SetDefault()
        ' Resets Entry and Name but leaves Index as it was.
        Me.myEntry = "False"
        Me.myName = ""
    End Sub

#End Region
End Class
End Namespace
