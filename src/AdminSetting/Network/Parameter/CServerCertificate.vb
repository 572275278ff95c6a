' Holds three certificate-related fields, ExpirationDate, CN and Chain, each kept as text that the
' Is* properties read as an "On"/"Off" flag. Unlike its neighbours, the class has no XmlType
' attribute, so XML serialization uses the class name as the type name. The constructor starts all
' three fields as empty strings. Each Is* getter replaces an empty or Nothing value with "Off"
' before comparing, so a first read changes the stored field. Copy duplicates the three strings
' and Equals compares them ordinally, so its result can change after a getter has normalized a
' field.
Option Strict On
Option Explicit On

Namespace AdminSetting.Network.Parameter
  ''' <summary> CServerCertificate Class </summary> 
  ''' <remarks></remarks>
  Public Class CServerCertificate

    ''' <summary> COMMON_ON Const. </summary>
    ''' <remarks></remarks>
    Public Const COMMON_ON As String = "On"
    ''' <summary> COMMON_OFF Const. </summary>
    ''' <remarks></remarks>
    Public Const COMMON_OFF As String = "Off"

#Region "Property"
#Region "Member Variable"
    Private myExpirationDate As String
    Private myCN As String
    Private myChain As String
#End Region

#Region "ExpirationDate Property"
    ''' <summary> ExpirationDate Property </summary> 
    Public Property ExpirationDate() As String
        Get
            Return myExpirationDate
        End Get
        Set(ByVal value As String)

            myExpirationDate = value
        End Set
    End Property
#End Region
#Region "CN Property"
    ''' <summary> CN Property </summary> 
    Public Property CN() As String
        Get
            Return myCN
        End Get
        Set(ByVal value As String)

            myCN = value
        End Set
    End Property
#End Region
#Region "Chain Property"
    ''' <summary> Chain Property </summary> 
    Public Property Chain() As String
        Get
            Return myChain
        End Get
        Set(ByVal value As String)

            myChain = value
        End Set
    End Property
#End Region
#End Region

    ''' <summary>
    ''' These empty strings are the state that each Is* getter turns into "Off" on its first read.
    ''' </summary>
    Public Sub New()
        Me.myExpirationDate = String.Empty
        Me.myCN = String.Empty
        Me.myChain = String.Empty
    End Sub

    ''' <summary> Copy Method </summary> 
    Public Function Copy() As CServerCertificate
        Dim returnObj As New CServerCertificate
        With returnObj
            .ExpirationDate = Me.ExpirationDate
            .CN = Me.CN
            .Chain = Me.Chain
        End With
        Copy = returnObj
    End Function

    ''' <summary> Equals Method </summary> 
    Public Function Equals(ByVal objInfo As CServerCertificate) As Boolean

        ' This is an ordinal, case-sensitive comparison, so "" and "Off" differ here even though
        ' the Is* properties read both as False.
        With objInfo
            If Not (Me.ExpirationDate.Equals(.ExpirationDate)) Then
                Return False
            End If

            If Not (Me.CN.Equals(.CN)) Then
                Return False
            End If

            If Not (Me.Chain.Equals(.Chain)) Then
                Return False
            End If

            Return True
        End With
    End Function

    ''' <summary> IsExpirationDate Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsExpirationDate() As Boolean
        Get
            ' For example, a fresh object has ExpirationDate ""; reading IsExpirationDate sets it
            ' to "Off" and returns False, and from then on Equals sees "Off".
            If myExpirationDate Is Nothing OrElse myExpirationDate.Length = 0 Then
                myExpirationDate = COMMON_OFF
            End If

            ' Only the exact text "On" gives True. Any other non-empty text reads as False and is
            ' kept as it is.
            If myExpirationDate.Equals(COMMON_ON) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Always writes one of the two constants, discarding any other text the field held.
            If value Then
                myExpirationDate = COMMON_ON
            Else
                myExpirationDate = COMMON_OFF
            End If
        End Set
    End Property
    ''' <summary> IsCN Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsCN() As Boolean
        Get
            ' Applies the same normalization as IsExpirationDate to CN, so reading this property
            ' can also change CN.
            If myCN Is Nothing OrElse myCN.Length = 0 Then
                myCN = COMMON_OFF
            End If

            If myCN.Equals(COMMON_ON) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value Then
                myCN = COMMON_ON
            Else
                myCN = COMMON_OFF
            End If
        End Set
    End Property
    ''' <summary> IsChain Property. </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsChain() As Boolean
        Get
            ' Applies the same normalization to Chain: an empty or Nothing value becomes "Off" in
            ' the field on first read.
            If myChain Is Nothing OrElse myChain.Length = 0 Then
                myChain = COMMON_OFF
            End If

            If myChain.Equals(COMMON_ON) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            If value Then
                myChain = COMMON_ON
            Else
                myChain = COMMON_OFF
            End If
        End Set
    End Property
End Class
End Namespace
