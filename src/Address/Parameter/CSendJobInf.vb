' Groups the configuration for a send job into five parts: common job settings, scan, print, send
' and fax. Each part is created along with the holder. Copy builds a new holder from each part's
' own Copy. Equals compares the parts in a fixed order and stops at the first difference, so none
' of the five may be Nothing when either method runs.
Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' XmlSerializer uses "SendJobInf" as the XML type name for this class.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="SendJobInf")> _
    Public Class CSendJobInf

        '----- Definition of Field

        Private myJobCommonConfiguration As New CJobCommonConfiguration
        ''' <summary>
        ''' These fields and the one above start as new instances, so a freshly built holder can be
        ''' copied or compared before any part is assigned.
        ''' </summary>
        Private myScanConfiguration As New CScanConfiguration
        Private myPrintConfiguration As New CPrintConfiguration
        Private mySendConfiguration As New CSendConfiguration
        Private myFaxConfiguration As New CFaxConfiguration

        '----- Definition of property

        ''' <summary>
        ''' JobCommonConfiguration property
        ''' </summary>
        Public Property JobCommonConfiguration() As CJobCommonConfiguration
            Get
                Return myJobCommonConfiguration
            End Get
            Set(ByVal Value As CJobCommonConfiguration)
                ' The setter stores the reference as given, so the caller and this holder share
                ' the object; a Nothing stored here makes the next Copy or Equals throw
                ' NullReferenceException.
                myJobCommonConfiguration = Value
            End Set
        End Property

        ''' <summary>
        ''' ScanConfiguration property
        ''' </summary>
        Public Property ScanConfiguration() As CScanConfiguration
            Get
                Return myScanConfiguration
            End Get
            Set(ByVal Value As CScanConfiguration)
                myScanConfiguration = Value
            End Set
        End Property

        ''' <summary>
        ''' PrintConfiguration property
        ''' </summary>
        Public Property PrintConfiguration() As CPrintConfiguration
            Get
                Return myPrintConfiguration
            End Get
            Set(ByVal Value As CPrintConfiguration)
                myPrintConfiguration = Value
            End Set
        End Property

        ''' <summary>
        ''' SendConfiguration property
        ''' </summary>
        Public Property SendConfiguration() As CSendConfiguration
            Get
                Return mySendConfiguration
            End Get
            Set(ByVal Value As CSendConfiguration)
                mySendConfiguration = Value
            End Set
        End Property


        ''' <summary>
        ''' FaxConfiguration property
        ''' </summary>
        Public Property FaxConfiguration() As CFaxConfiguration
            Get
                Return myFaxConfiguration
            End Get
            Set(ByVal Value As CFaxConfiguration)
                myFaxConfiguration = Value
            End Set
        End Property


        ''' <summary>
        ''' Copy a CSendJobInf instance
        ''' </summary>
        ''' <returns>CSendJobInf instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSendJobInf
            ' The new holder's constructor builds five parts that the assignments below replace at
            ' once.
            Dim buf As New CSendJobInf

            With buf
                ' Each part comes from that part's Copy instead of the source's reference, so
                ' replacing a part on the source later does not affect the copy.
                .JobCommonConfiguration = JobCommonConfiguration.Copy
                .ScanConfiguration = ScanConfiguration.Copy
                .PrintConfiguration = PrintConfiguration.Copy
                .SendConfiguration = SendConfiguration.Copy
                .FaxConfiguration = FaxConfiguration.Copy

            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CSendJobInf instance</param>
        ''' <returns>True:Equal    False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSendJobInf) As Boolean
            With objInfo
                ' Comparison order is common, scan, print, send, fax; the first part that differs
                ' returns False without checking the rest, and objInfo must not be Nothing.
                If Not (JobCommonConfiguration.Equals(.JobCommonConfiguration)) Then
                    Return False
                End If
                If Not (ScanConfiguration.Equals(.ScanConfiguration)) Then
                    Return False
                End If
                If Not (PrintConfiguration.Equals(.PrintConfiguration)) Then
                    Return False
                End If
                If Not (SendConfiguration.Equals(.SendConfiguration)) Then
                    Return False
                End If
                If Not (FaxConfiguration.Equals(.FaxConfiguration)) Then
                    Return False
                End If

            End With
            Return True
        End Function

    End Class
End Namespace
