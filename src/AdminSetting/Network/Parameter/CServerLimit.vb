' Holds a limit setting as two text fields, Enable and LimitSize, serialized under the XML type
' name ServerLimit. Enable starts as "False" and LimitSize as an empty string. Copy duplicates
' both strings, and Equals compares them ordinally. IsEnable, excluded from XML, converts Enable
' between its "True"/"False" text and Boolean.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CServerLimit Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="ServerLimit")> _
  Public Class CServerLimit
#Region "Property"
#Region "Member Variable"
        Private myEnable As String
        ''' <summary>
        ''' This class never parses the value, so Equals treats "100" and "0100" as different.
        ''' </summary>
        Private myLimitSize As String
#End Region

#Region "Enable Property"
    ''' <summary> Enable Property </summary> 
    Public Property Enable() As String
        Get
            Return myEnable
        End Get
        Set(ByVal value As String)

            myEnable = value
        End Set
    End Property
#End Region
#Region "LimitSize Property"
    ''' <summary> LimitSize Property </summary> 
    Public Property LimitSize() As String
        Get
            Return myLimitSize
        End Get
        Set(ByVal value As String)

            myLimitSize = value
        End Set
    End Property
#End Region
#End Region

    Public Sub New()
        Me.myEnable = CStr(False)
        Me.myLimitSize = String.Empty
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CServerLimit
        Dim returnObj As New CServerLimit
        With returnObj
            .Enable = Me.Enable
            .LimitSize = Me.LimitSize
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CServerLimit) As Boolean

        With objInfo
            If Not (Me.Enable.Equals(.Enable)) Then
                Return False
            End If

            If Not (Me.LimitSize.Equals(.LimitSize)) Then
                Return False
            End If

            Return True
        End With
    End Function
    ''' <summary> IsEnable Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsEnable() As Boolean
        Get
            ' CBool accepts "True"/"False" or numeric text. Other text in Enable, such as "On",
            ' raises InvalidCastException.
            Return CBool(Me.myEnable)
        End Get
        Set(ByVal value As Boolean)
            Me.myEnable = CStr(value)
        End Set
    End Property

End Class
End Namespace
