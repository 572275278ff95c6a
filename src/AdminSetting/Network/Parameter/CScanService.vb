' Holds scan service settings as five text fields, Enable, ScannerName, PlaceName, ScannerInfo and
' TimeOut, serialized under the XML type name ScanService. The constructor empties every field
' except TimeOut, which starts as "30". Copy duplicates the five strings. Equals compares them
' ordinally in declaration order and stops at the first difference. IsEnable maps the Enable text
' to Boolean using the private On/Off constants and is excluded from XML serialization.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CScanService Class </summary> 
  ''' <remarks></remarks>
  <System.Xml.Serialization.XmlType(TypeName:="ScanService")> _
  Public Class CScanService
  
    ''' <summary> FUNC_STATUS_ON Const. </summary>
    ''' <remarks></remarks>
    Private Const FUNC_STATUS_ON As String = "On"
    ''' <summary> FUNC_STATUS_OFF Const. </summary>
    ''' <remarks></remarks>
    Private Const FUNC_STATUS_OFF As String = "Off"
#Region "Property"
#Region "Member Variable"
    Private myEnable As String
    Private myScannerName As String
    Private myPlaceName As String
    Private myScannerInfo As String
    Private myTimeOut As String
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
#Region "ScannerName Property"
    ''' <summary> ScannerName Property </summary> 
    Public Property ScannerName() As String
        Get
            Return myScannerName
        End Get
        Set(ByVal value As String)

            myScannerName = value
        End Set
    End Property
#End Region
#Region "PlaceName Property"
    ''' <summary> PlaceName Property </summary> 
    Public Property PlaceName() As String
        Get
            Return myPlaceName
        End Get
        Set(ByVal value As String)

            myPlaceName = value
        End Set
    End Property
#End Region
#Region "ScannerInfo Property"
    ''' <summary> ScannerInfo Property </summary> 
    Public Property ScannerInfo() As String
        Get
            Return myScannerInfo
        End Get
        Set(ByVal value As String)

            myScannerInfo = value
        End Set
    End Property
#End Region
#Region "TimeOut Property"
    ''' <summary> TimeOut Property </summary> 
    Public Property TimeOut() As String
        Get
            Return myTimeOut
        End Get
        Set(ByVal value As String)

            myTimeOut = value
        End Set
    End Property
#End Region
#End Region

    Public Sub New()
        ' Enable starts empty, not "Off", so a new object reads IsEnable as True.
        Me.myEnable = String.Empty
        Me.myScannerName = String.Empty
        Me.myPlaceName = String.Empty
        Me.myScannerInfo = String.Empty
        ' TimeOut is kept as text, so Equals treats "30" and "030" as different.
        Me.myTimeOut = "30"
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CScanService
        Dim returnObj As New CScanService
        With returnObj
            .Enable = Me.Enable
            .ScannerName = Me.ScannerName
            .PlaceName = Me.PlaceName
            .ScannerInfo = Me.ScannerInfo
            .TimeOut = Me.TimeOut
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CScanService) As Boolean

        ' objInfo must not be Nothing. A field of this object set to Nothing also raises
        ' NullReferenceException, while a Nothing field on objInfo simply compares unequal.
        With objInfo
            If Not (Me.Enable.Equals(.Enable)) Then
                Return False
            End If

            If Not (Me.ScannerName.Equals(.ScannerName)) Then
                Return False
            End If

            If Not (Me.PlaceName.Equals(.PlaceName)) Then
                Return False
            End If

            If Not (Me.ScannerInfo.Equals(.ScannerInfo)) Then
                Return False
            End If

            If Not (Me.TimeOut.Equals(.TimeOut)) Then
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
            ' Any text other than exactly "Off" counts as enabled. For example, "", "On" and "off"
            ' all return True, and only "Off" returns False.
            If Me.myEnable = FUNC_STATUS_OFF Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Writes only "On" or "Off". As a result, two objects whose Enable held different text
            ' that both read True (such as "" and "On") compare equal once each has been set to
            ' True.
            If value Then
                Me.myEnable = FUNC_STATUS_ON
            Else
                Me.myEnable = FUNC_STATUS_OFF
            End If
        End Set
    End Property

End Class
End Namespace
