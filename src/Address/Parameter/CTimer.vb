Imports System

Namespace Address.Parameter
    ''' <summary>
    ''' Serialized as "Timer".
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="Timer")> _
    Public Class CTimer

        '----- Definition of field name of XML
        Private myEnable As String = ""                                     ' Attribute: Enable
        Private myTimeAccessValue As New CTimeAccessValue                   ' Element: TimeAccessValue


        '----- Definition of property

        ''' <summary>
        ''' Enable property
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' TimeAccessValue property
        ''' </summary>
        Public Property TimeAccessValue() As CTimeAccessValue
            Get
                Return myTimeAccessValue
            End Get
            Set(ByVal Value As CTimeAccessValue)
                myTimeAccessValue = Value
            End Set
        End Property

        ''' <summary>
        ''' Copy a CTimer instance
        ''' </summary>
        ''' <returns>CTimer instance</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTimer
            Dim buf As New CTimer
            With buf
                .Enable = Enable
                .TimeAccessValue = TimeAccessValue.Copy
            End With
            Return buf
        End Function


        ''' <summary>
        ''' Judge Equal
        ''' </summary>
        ''' <param name="objInfo">CTimer instance</param>
        ''' <returns>True:Equal     False:Not Equal</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CTimer) As Boolean
            With objInfo
                ' Enable compares as a Boolean, so "True" equals "true". The time compares through
                ' CTimeAccessValue.Equals as text.
                If Not (IsEnable.Equals(.IsEnable)) Then
                    Return False
                End If
                If Not (TimeAccessValue.Equals(.TimeAccessValue)) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' Set default value
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub SetDefault()
            myEnable = CStr(False)
            ' Resets the existing CTimeAccessValue in place rather than replacing it.
            myTimeAccessValue.SetDefault()
        End Sub

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsEnable As Boolean
            Get
                ' Empty or Nothing reads False.
                Return Not String.IsNullOrEmpty(myEnable) AndAlso CBool(myEnable)
            End Get
            Set(Value As Boolean)
                ' Writes "True" or "False".
                myEnable = CStr(Value)
            End Set
        End Property

    End Class
End Namespace
