' Holds a box's category, box type and access attribute as plain strings, with named constants for
' the expected type and attribute texts. A new instance describes a "Functional" user box with the
' "Public" attribute. Copy duplicates all three strings and Equals compares them.
Imports System.Xml.Serialization

Namespace Box
    ''' <summary>
    ''' ボックス属性クラス
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    <XmlType(Namespace:="DataObjectV42.Device.Box")> _
    Public Class CBoxAttribute

#Region " Member "

#Region " Box Type "
        Private myCategory As String
        Private myBoxType As String
#End Region

#Region " Box Attribute "
        Private myAttribute As String
#End Region

#End Region

#Region " Constants "

#Region " Box Attribute "
        ''' <summary>
        ''' Attribute texts meant for Attribute. The setter does not check values against this list,
        ''' so any string is stored.
        ''' </summary>
        Public Const Attribute_Private As String = "Private"
        Public Const Attribute_Public As String = "Public"
        Public Const Attribute_PrivateAndPublic As String = "PrivateAndPublic"
        Public Const Attribute_AllAttribute As String = "AllAttribute"
        Public Const Attribute_Group As String = "Group"
        Public Const Attribute_GroupAndPublic As String = "GroupAndPublic"
        Public Const Attribute_GroupAndPrivate As String = "GroupAndPrivate"
#End Region

#Region " Box Type "
        ''' <summary>
        ''' Box type texts meant for BoxType. Like the attributes, the property does not enforce
        ''' them.
        ''' </summary>
        Public Const BoxType_User As String = "User"
        Public Const BoxType_Relay As String = "Relay"
        Public Const BoxType_BulletinBoard As String = "BulletinBoard"
#End Region

#End Region

#Region " Constractor "
        Public Sub New()
            ' Category has no named constant, and "Functional" is the only category value this
            ' class sets.
            myCategory = "Functional"
            myBoxType = CBoxAttribute.BoxType_User
            myAttribute = CBoxAttribute.Attribute_Public
        End Sub
#End Region


#Region " Property "

#Region " Box Type "
        Public Property Category() As String
            Get
                Return Me.myCategory
            End Get
            Set(ByVal value As String)
                Me.myCategory = value
            End Set

        End Property


        Public Property BoxType() As String
            Get
                Return Me.myBoxType
            End Get
            Set(ByVal value As String)
                Me.myBoxType = value
            End Set

        End Property
#End Region

#Region " Box Attribute "
        Public Property Attribute() As String
            Get
                Return myAttribute
            End Get
            Set(ByVal value As String)
                myAttribute = value
            End Set
        End Property
#End Region

#End Region

#Region " Function "
        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CBoxAttribute
            ' Only strings are carried over, so the copy is fully independent of this instance.
            Dim instance As New CBoxAttribute
            With instance
                .Category = Me.Category
                .BoxType = Me.BoxType
                .Attribute = Me.Attribute
            End With

            Return instance
        End Function

        ''' <summary>
        ''' Compares Category, BoxType and Attribute in that order with ordinal equality, so
        ''' "public" does not equal Attribute_Public. objInfo and all three fields must not be
        ''' Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBoxAttribute) As Boolean
            With objInfo
                If Category.Equals(.Category) = False Then Return False
                If BoxType.Equals(.BoxType) = False Then Return False
                If Attribute.Equals(.Attribute) = False Then Return False
            End With

            Return True
        End Function

#End Region

    End Class
End Namespace
