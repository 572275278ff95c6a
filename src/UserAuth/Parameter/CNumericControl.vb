' Holds one numeric control's value, display type, minimum and maximum, all as strings in the
' given XML namespace. Nothing here parses them or checks that Value lies between Min and Max. The
' four fields start empty, Copy transfers them, and Equals compares them as text.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter

    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
   Public Class CNumericControl

#Region "Member"
        ''' <summary>
        ''' Kept as text, so an empty string is the starting value rather than zero.
        ''' </summary>
        Private myValue As String
        Private myDisplayType As String
        Private myMin As String
        Private myMax As String

#End Region

#Region "Property"
        ''' <summary>
        ''' 値
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Value() As String
            Get
                ' Inside Get, Value names the property itself, so this line sets the value
                ' returned.
                Value = myValue
            End Get
            Set(ByVal Value As String)
                ' Inside Set, the parameter also called Value hides the property, so this stores
                ' the incoming argument.
                myValue = Value
            End Set
        End Property

        ''' <summary>
        ''' 連携サーバの表示方法
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DisplayType() As String
            Get
                DisplayType = myDisplayType
            End Get
            Set(ByVal Value As String)
                myDisplayType = Value
            End Set
        End Property

        ''' <summary>
        ''' 最小値
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Min() As String
            Get
                Min = myMin
            End Get
            Set(ByVal Value As String)
                myMin = Value
            End Set
        End Property

        ''' <summary>
        ''' 最大値
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Max() As String
            Get
                Max = myMax
            End Get
            Set(ByVal Value As String)
                myMax = Value
            End Set
        End Property


#End Region

#Region "Constructor / Destructor"
        Public Sub New()
            myValue = ""
            myDisplayType = ""
            myMin = ""
            myMax = ""
        End Sub
#End Region

#Region "Methods"

        Public Function Copy() As CNumericControl
            Dim info As New CNumericControl
            With info
                .Value = MyClass.Value
                .DisplayType = MyClass.DisplayType
                .Min = MyClass.Min
                .Max = MyClass.Max
            End With
            Return info
        End Function

        ''' <summary>
        ''' Text comparison means "5" and "05" are unequal even though they are the same number.
        ''' This object's four strings must be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CNumericControl) As Boolean

            If Value.Equals(objInfo.Value) = False Then
                Return False
            End If
            If DisplayType.Equals(objInfo.DisplayType) = False Then
                Return False
            End If
            If Min.Equals(objInfo.Min) = False Then
                Return False
            End If
            If Max.Equals(objInfo.Max) = False Then
                Return False
            End If

            Return True

        End Function

#End Region

    End Class
End Namespace
