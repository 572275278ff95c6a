' Holds one parallel interface's settings as four strings in an XML-serializable object. Copy
' assigns each string to a new instance, which gives a complete, independent copy. Equals compares
' Enable, Mode, ProductID and TimeOut in that order and returns False at the first difference.
Namespace AdminSetting.InterfaceSetting

#Region "CParallel"

    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.InterfaceSetting")> _
    Public Class CParallel

        ''' <summary>
        ''' Nothing parses or limits these values; the setters store whatever string they receive.
        ''' </summary>
        Private myEnable As String = ""
        Private myMode As String = ""
        Private myProductID As String = ""
        Private myTimeOut As String = ""

        ''' <summary>
        ''' 使用可否
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        ''' <summary>
        ''' ﾊﾟﾗﾚﾙﾓｰﾄﾞ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Mode() As String
            Get
                Return myMode
            End Get
            Set(ByVal value As String)
                myMode = value
            End Set
        End Property

        ''' <summary>
        ''' ﾌﾟﾛﾀﾞｸﾄID
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ProductID() As String
            Get
                Return myProductID
            End Get
            Set(ByVal value As String)
                myProductID = value
            End Set
        End Property

        ''' <summary>
        ''' ﾒｲﾝﾌﾚｰﾑﾀｲﾑｱｳﾄ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal value As String)
                myTimeOut = value
            End Set
        End Property

#Region " Function & Method "

        ''' <summary>
        ''' Every field is a string, so plain assignment is enough for the clone to be independent
        ''' of the source.
        ''' </summary>
        Public Function Copy() As CParallel
            Dim tmpObjInfo As New CParallel
            With tmpObjInfo
                .Enable = Me.Enable
                .Mode = Me.Mode
                .ProductID = Me.ProductID
                .TimeOut = Me.TimeOut
            End With
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' The comparison is ordinal and case-sensitive, so a TimeOut of "30" against "30 " is
        ''' unequal. The argument must not be Nothing, because its members are read without a check.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CParallel) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If Me.Mode.Equals(.Mode) = False Then
                    Return False
                End If
                If Me.ProductID.Equals(.ProductID) = False Then
                    Return False
                End If
                If Me.TimeOut.Equals(.TimeOut) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class

#End Region

End Namespace
