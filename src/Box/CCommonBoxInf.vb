' Holds a box's name together with its attribute object, and lets callers duplicate and compare
' that pair. Copy builds a new instance, reusing the name string and taking the attribute from
' CBoxAttribute.Copy rather than from this instance's own attribute reference. Equals compares the
' name first and then hands the attribute comparison to CBoxAttribute.Equals.
Namespace Box
''' <summary>
'''   BOX共通情報を保持するクラス
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Box")> _
Public Class CCommonBoxInf
    ''' <summary>
    ''' Starts as an empty string so Equals can call BoxName.Equals on a fresh instance without a
    ''' null check; a name set to Nothing through the property makes Equals throw.
    ''' </summary>
    Private myBoxName As String = ""
    Private myBoxAttribute As New CBoxAttribute
    ''' <summary>
    '''  ボックス名称
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property BoxName() As String
        Get
            Return myBoxName
        End Get
        Set(ByVal Value As String)
            myBoxName = Value
        End Set
    End Property
    ''' <summary>
    '''  ボックス属性
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property BoxAttribute() As CBoxAttribute
        Get
            Return myBoxAttribute
        End Get
        Set(ByVal Value As CBoxAttribute)
            myBoxAttribute = Value
        End Set
    End Property
    ''' <summary>
    '''  オブジェクト間を複写する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Copy() As CCommonBoxInf
        Dim objCopy As New CCommonBoxInf
        With objCopy
            .BoxName = BoxName
            ' The attribute is taken from its Copy result, not from the field itself, and it is
            ' the only member here that Copy does not reuse directly.
            .BoxAttribute = BoxAttribute.Copy
        End With
        Return objCopy
    End Function
    ''' <summary>
    '''   オブジェクトが等しいか比較する
    ''' </summary>
    ''' <param name="objInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Equals(ByVal objInfo As CCommonBoxInf) As Boolean
        ' There is no null check, so a Nothing argument throws NullReferenceException at the first
        ' member access rather than returning False.
        With objInfo
            ' String.Equals is ordinal and case-sensitive, so "Box" and "box" compare unequal.
            If (Not Me.BoxName.Equals(.BoxName)) Then Return False
            If (Not Me.BoxAttribute.Equals(.BoxAttribute)) Then Return False
        End With
        Return True
    End Function
End Class
End Namespace
