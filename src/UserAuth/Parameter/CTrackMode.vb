' Holds a track mode as one string that XML-serializes under the type name TrackMode, and the
' public constants name the values the code compares against. Copy and Equals cover only that
' string. IsWithUserAuthentication is an XmlIgnore boolean view over the same field, so it never
' appears in the XML and changes whenever TrackType does.
Imports System.Xml.Serialization
Namespace UserAuth.Parameter
    ''' <summary>
    ''' Track ID and Track type.
    ''' </summary>
    <XmlType(TypeName:="TrackMode")> _
    Public Class CTrackMode
        ''' <summary>Track Type</summary>
        Private myTrackType As String = ""
        ''' <summary>Track type values</summary>
        Public Const TrackType_None As String = "None"
        Public Const TrackType_AccountPassword As String = "AccountPassword"
        Public Const TrackType_Password As String = "Password"
        Public Const TrackType_OnWithUserAuthentication As String = "OnWithUserAuthentication"

#Region "Property"
        ''' <summary>
        '''  Track Type
        '''  Public/Private Track
        ''' </summary>
        Public Property TrackType() As String
            Get
                Return myTrackType
            End Get
            Set(ByVal value As String)
                myTrackType = value
            End Set
        End Property


#End Region

#Region "Method"

        ''' <summary>
        '''  Create instance
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        '''  Copy this instance
        ''' </summary>
        Public Function Copy() As CTrackMode
            Dim tmp As New CTrackMode
            With tmp
                .TrackType = Me.TrackType
            End With
            Return tmp
        End Function

        ''' <summary>
        '''  Compare objects
        ''' </summary>
        ''' <param name="objInfo">Source Object</param>
        ''' <returns>True:Equal False:Different</returns>
        Public Function Equals(ByVal objInfo As CTrackMode) As Boolean
            Dim target As CTrackMode = objInfo

            ' The compare is ordinal and case-sensitive. A Nothing objInfo, or a TrackType set to
            ' Nothing, throws NullReferenceException.
            If (Not (Me.TrackType().Equals(target.TrackType))) Then
                Return False
            End If

            Return True
        End Function
#End Region
#Region "Virtual Property"
        ''' <summary>
        ''' Use User Athentication setting
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsWithUserAuthentication() As Boolean
            Get
                ' Only an exact "OnWithUserAuthentication" reads True; "None", "Password",
                ' "AccountPassword" and the initial empty string all read False.
                If Me.myTrackType = TrackType_OnWithUserAuthentication Then
                    Return True
                Else
                    Return False

                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    Me.myTrackType = TrackType_OnWithUserAuthentication
                Else
                    ' False always writes "AccountPassword", so assigning False to a mode of
                    ' "None" or "Password" changes it even though it already read False.
                    Me.myTrackType = TrackType_AccountPassword
                End If
            End Set
        End Property
#End Region
    End Class
End Namespace
