' Holds a box's category, type and attribute as three strings, serialized under the XML type
' BoxAttribute. The constructor and SetDefault both set the fixed defaults Functional, User and
' Public. Copy duplicates all three strings, and Equals compares them exactly, in order.
Namespace Address.Parameter
    ''' <summary>[参照] BoxAttributeを表現する</summary>
    <System.Xml.Serialization.XmlType("BoxAttribute")> _
    Public Class CBoxAttribute
        Private myCategory As String
        Private myType As String
        Private myAttribute As String

        ''' <summary>[取得/設定]</summary>
        Public Property Category() As String
            Get
                Return Me.myCategory
            End Get
            Set(ByVal Value As String)
                Me.myCategory = Value
            End Set
        End Property

        ''' <summary>[取得/設定]</summary>
        Public Property Type() As String
            Get
                Return Me.myType
            End Get
            Set(ByVal Value As String)
                Me.myType = Value
            End Set
        End Property


        ''' <summary>[取得/設定]</summary>
        Public Property Attribute() As String
            Get
                Return Me.myAttribute
            End Get
            Set(ByVal Value As String)
                Me.myAttribute = Value
            End Set
        End Property

        Public Sub New()
            ' These defaults are repeated in SetDefault, so a change must be made in both places.
            myCategory = "Functional"
            myType = "User"
            myAttribute = "Public"
        End Sub

        ''' <summary>[複製] </summary>
        Public Function Copy() As CBoxAttribute
            Dim objInfo As New CBoxAttribute
            With objInfo
                .Category = Me.Category
                .Type = Me.Type
                .Attribute = Me.Attribute
            End With
            Return objInfo
        End Function

        ''' <summary>[比較] パラメータインスタンスが一致するか検証する</summary>
        Public Overloads Function Equals(ByVal objInfo As CBoxAttribute) As Boolean
            With objInfo
                ' objInfo must be non-null. The comparison is exact and case-sensitive, so "user"
                ' does not match "User".
                If Not Me.Category.Equals(.Category) Then Return False
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.Attribute.Equals(.Attribute) Then Return False
            End With
            Return True
        End Function

        Public Overloads Sub SetDefault()
            ' SetDefault resets the existing instance in place, with the same values as the
            ' constructor.
            myCategory = "Functional"
            myType = "User"
            myAttribute = "Public"
        End Sub

    End Class
End Namespace
