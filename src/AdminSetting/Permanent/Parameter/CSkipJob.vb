' Holds two On/Off switches for skipping jobs, stored as the strings Fax and ExcludingFax, and
' exposes a Boolean view of each. Only the string properties are serialized; the Boolean
' properties are marked XmlIgnore and read or write the strings underneath. Copy and Equals work
' on the strings, so "Off" and an empty value count as different even though both read as False.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    Public Class CSkipJob

        ''' <summary>
        ''' The default empty string reads as False through IsFax until a value is set.
        ''' </summary>
        Private myFax As String = ""
        Public Property Fax() As String
            Get
                Return Me.myFax
            End Get
            Set(ByVal Value As String)
                Me.myFax = Value
            End Set
        End Property

        Private myExcludingFax As String = ""
        Public Property ExcludingFax() As String
            Get
                Return Me.myExcludingFax
            End Get
            Set(ByVal Value As String)
                Me.myExcludingFax = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CSkipJob
            Dim tmp As New CSkipJob

            With tmp
                .Fax = Me.Fax
                .ExcludingFax = Me.ExcludingFax
            End With

            Copy = tmp
        End Function

        Public Overloads Function Equals(ByVal objInfo As CSkipJob) As Boolean
            With objInfo
                If Not Me.Fax.Equals(.Fax) Then Return False
                If Not Me.ExcludingFax.Equals(.ExcludingFax) Then Return False
            End With

            Return True
        End Function

        ''' <summary>
        ''' Reads True only for "On"; Nothing, empty, "Off" or any other text reads False. The
        ''' setter writes "On" or "Off", never an empty value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsFax() As Boolean
            Get
                If Me.Fax Is Nothing OrElse "".Equals(Me.Fax) Then
                    Return False
                End If
                If Me.Fax = "On" Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    Me.Fax = "On"
                Else
                    Me.Fax = "Off"
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes ExcludingFax by the same rule as IsFax: only "On" gives True, and the
        ''' setter stores "On" or "Off".
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEdgeAdjustmentExt() As Boolean
            Get
                If Me.ExcludingFax Is Nothing OrElse "".Equals(Me.ExcludingFax) Then
                    Return False
                End If
                If Me.ExcludingFax = "On" Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    Me.ExcludingFax = "On"
                Else
                    Me.ExcludingFax = "Off"
                End If
            End Set
        End Property

    End Class

End Namespace
