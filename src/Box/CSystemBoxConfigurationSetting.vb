' Holds one box setting as three strings: a state, a count of documents held and a maximum count.
' Copy reuses the three values, and Equals compares them in order with ordinal string equality,
' returning at the first mismatch.
Namespace Box
''' <summary>
'''  システムボックス個別設定を保持するクラス
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Box")> _
Public Class CSystemBoxConfigurationSetting
    ''' <summary>
    ''' All three values are kept as text and are never parsed here, so any comparison made on them
    ''' is a text comparison.
    ''' </summary>
    Private myEnable As String = "" '' 設定状態
    Private myNumberOfDocument As String = "" '' 保持文書数
    Private myMaxNumberOfDocument As String = "" ''最大登録文書数

    ''' <summary>
    '''  オブジェクト間を複写する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Copy() As CSystemBoxConfigurationSetting
        Dim objCopy As New CSystemBoxConfigurationSetting
        With objCopy
            ' The string references are reused as they are; .NET strings cannot be changed in
            ' place, so a later edit on either instance replaces its own value.
            .Enable = Enable
            .NumberOfDocument = NumberOfDocument
            .MaxNumberOfDocument = MaxNumberOfDocument
        End With
        Return objCopy
    End Function

    ''' <summary>
    '''     オブジェクトが等しいか比較する
    ''' </summary>
    ''' <param name="objInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Equals(ByVal objInfo As CSystemBoxConfigurationSetting) As Boolean
        With objInfo
            ' A Nothing argument throws. Because the counts are strings, "10" and "010" are
            ' unequal even though they denote the same number, and a case difference in Enable
            ' also makes the two settings unequal.
            If (Not Me.Enable.Equals(.Enable)) Then Return False
            If (Not Me.NumberOfDocument.Equals(.NumberOfDocument)) Then Return False
            If (Not Me.MaxNumberOfDocument.Equals(.MaxNumberOfDocument)) Then Return False
        End With
        Return True
    End Function
    ''' <summary>
    '''  設定状態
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
    ''' <summary>
    '''  保持文書数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NumberOfDocument() As String
        Get
            Return myNumberOfDocument
        End Get
        Set(ByVal Value As String)
            myNumberOfDocument = Value
        End Set
    End Property
    ''' <summary>
    '''  最大登録文数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MaxNumberOfDocument() As String
        Get
            Return myMaxNumberOfDocument
        End Get
        Set(ByVal Value As String)
            ' Setting any of the three values to Nothing makes Equals throw NullReferenceException
            ' when it reaches that field.
            myMaxNumberOfDocument = Value
        End Set
    End Property
End Class
End Namespace
