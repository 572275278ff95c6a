' Describes a special paper size as the strings AutoInfo, SizeCode and FeedDirection plus a
' CCommonDimension object from the imported device namespace. Copy duplicates the strings and
' takes the dimension through its own Copy instead of assigning this instance's reference. Equals
' checks the fields in declaration order, stops at the first mismatch and leaves the dimension
' comparison to CCommonDimension's Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace AdminSetting.Permanent.Parameter
    Public Class CSpecialSize

        ''' <summary>
        ''' The field name differs from its property AutoInfo; XML serialization works on the public
        ''' property, so the element is named AutoInfo.
        ''' </summary>
        Private myAuto As String = ""
        Public Property AutoInfo() As String
            Get
                Return Me.myAuto
            End Get
            Set(ByVal Value As String)
                Me.myAuto = Value
            End Set
        End Property

        Private mySizeCode As String = ""
        Public Property SizeCode() As String
            Get
                Return Me.mySizeCode
            End Get
            Set(ByVal Value As String)
                Me.mySizeCode = Value
            End Set
        End Property

        ''' <summary>
        ''' Created eagerly so Copy and Equals can call Dimension on a new instance without a
        ''' Nothing check.
        ''' </summary>
        Private myDimension As New CCommonDimension
        Public Property Dimension() As CCommonDimension
            Get
                Return Me.myDimension
            End Get
            Set(ByVal Value As CCommonDimension)
                Me.myDimension = Value
            End Set
        End Property

        Private myFeedDirection As String = ""
        Public Property FeedDirection() As String
            Get
                Return Me.myFeedDirection
            End Get
            Set(ByVal Value As String)
                Me.myFeedDirection = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CSpecialSize
            Dim tmp As New CSpecialSize

            With tmp
                .AutoInfo = Me.AutoInfo
                .SizeCode = Me.SizeCode
                .Dimension = Me.Dimension.Copy
                .FeedDirection = Me.FeedDirection
            End With

            Copy = tmp
        End Function

        Public Overloads Function Equals(ByVal objInfo As CSpecialSize) As Boolean
            With objInfo
                If Not Me.AutoInfo.Equals(.AutoInfo) Then Return False
                If Not Me.SizeCode.Equals(.SizeCode) Then Return False
                If Not Me.Dimension.Equals(.Dimension) Then Return False
                If Not Me.FeedDirection.Equals(.FeedDirection) Then Return False
            End With

            Return True
        End Function

    End Class

End Namespace
