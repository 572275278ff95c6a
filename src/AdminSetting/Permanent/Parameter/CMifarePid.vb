' Holds two key strings plus a block number and a key number, all as text, and all serialized as
' plain strings. Copy duplicates every field into a new instance, and Equals compares them one by
' one, stopping at the first difference.
Namespace AdminSetting.Permanent.Parameter
  Public Class CMifarePid
#Region "Property"
    Private myMifareKey1 As String = ""

#Region "MifareKey1"
    Public Property MifareKey1() As String
      Get
        Return myMifareKey1
      End Get
      Set(ByVal value As String)
        myMifareKey1 = value
      End Set
    End Property
#End Region
#End Region

#Region "Property"
    Private myMifareKey2 As String = ""

#Region "MifareKey2"
    Public Property MifareKey2() As String
      Get
        Return myMifareKey2
      End Get
      Set(ByVal value As String)
        myMifareKey2 = value
      End Set
    End Property
#End Region
#End Region

#Region "Property"
    ''' <summary>
    ''' Block and key numbers are kept as text with defaults "0" and "1", and this class never
    ''' checks or parses them.
    ''' </summary>
    Private myBlockNo As String = "0"

#Region "BlockNo"
    Public Property BlockNo() As String
      Get
        Return myBlockNo
      End Get
      Set(ByVal value As String)
        myBlockNo = value
      End Set
    End Property
#End Region
#End Region

#Region "Property"
    Private myKeyNo As String = "1"

#Region "KeyNo"
    Public Property KeyNo() As String
      Get
        Return myKeyNo
      End Get
      Set(ByVal value As String)
        myKeyNo = value
      End Set
    End Property
#End Region
#End Region

#Region "Method"
    Public Function Copy() As CMifarePid
      Dim objCopy As New CMifarePid
      With objCopy
        .MifareKey1 = Me.MifareKey1
        .MifareKey2 = Me.MifareKey2
        .BlockNo = Me.BlockNo
        .KeyNo = Me.KeyNo
      End With
      Return objCopy
    End Function

    ''' <summary>
    ''' Comparison is exact text with letter case, so key texts that differ only in case count as
    ''' different. A Nothing argument throws NullReferenceException.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CMifarePid) As Boolean
      With objInfo
        If Not MifareKey1.Equals(.MifareKey1) Then Return False
        If Not MifareKey2.Equals(.MifareKey2) Then Return False
        If Not BlockNo.Equals(.BlockNo) Then Return False
        If Not KeyNo.Equals(.KeyNo) Then Return False
      End With
      Return True
    End Function
#End Region
  End Class

End Namespace
