' Holds the list of raw-port settings, serialized under the element name PortInfoList. Copy clones
' the list, Equals delegates to the list, and GetItemByIndex looks up one entry by its Index
' value.
Namespace AdminSetting.Network
    <System.Xml.Serialization.XmlType("RawPort")> _
    Public Class CRawPort

#Region " コンストラクタ "

        Private myPortSettingList As Parameter.CPortSettingList = New Parameter.CPortSettingList
        ''' <summary>
        ''' The XML element is named PortInfoList, not PortSettingList, so renaming the property
        ''' does not change the serialized form.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="PortInfoList")> _
        Public Property PortSettingList() As Parameter.CPortSettingList
            Get
                Return myPortSettingList
            End Get
            Set(ByVal Value As Parameter.CPortSettingList)
                myPortSettingList = Value
            End Set
        End Property

        ''' <summary>
        ''' Upper bound offered to callers; this class does not check the list size against it.
        ''' </summary>
        Public Const PortSettingList_MAX As Integer = 6

#End Region


#Region " メソッド "

        Public Function Copy() As CRawPort
            Dim buf As CRawPort = New CRawPort
            With buf
                .PortSettingList = Me.PortSettingList.Copy
            End With
            Return buf
        End Function

        Overloads Function Equals(ByVal objInfo As CRawPort) As Boolean
            With objInfo
                If Me.PortSettingList.Equals(.PortSettingList) = False Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Scans the entries in order and returns the first one whose Index equals _Index, or
        ''' Nothing when none match or the list is empty. It returns the stored entry itself, not a
        ''' copy, so changes made through it alter this setting.
        ''' </summary>
        Function GetItemByIndex(ByVal _Index As String) As Parameter.CPortSetting
            Dim i As Integer
            For i = 0 To myPortSettingList.Count - 1
                If myPortSettingList(i).Index = _Index Then
                    Return myPortSettingList(i)
                End If
            Next
            Return Nothing
        End Function

#End Region

    End Class
End Namespace
