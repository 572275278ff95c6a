' Holds six compression switches as strings and exposes each one as a Boolean through a matching
' Is* property. Mh, Mr, Mmr and Jbig store the texts "True"/"False", which CBool and CStr convert.
' The two JPEG switches store the COMMON_ON/COMMON_OFF texts instead. Every Boolean view carries
' XmlIgnore, so XmlSerializer writes only the string properties, while callers read and flip
' switches through the Boolean views. Equals compares two objects and Copy takes a snapshot, both
' working on the raw strings.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' 圧縮情報  
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CCompression

        ''' <summary>
        ''' Stored as the text "True" or "False", the form CStr gives a Boolean and CBool reads
        ''' back; myMr, myMmr and myJbig use the same form.
        ''' </summary>
        Private myMh As String
        Private myMr As String
        Private myMmr As String
        Private myJbig As String
        ''' <summary>
        ''' Stored as COMMON_ON or COMMON_OFF rather than "True"/"False", so it is read through
        ''' IsJpegColor and not CBool; myJpegGray uses the same form.
        ''' </summary>
        Private myJpegColor As String
        Private myJpegGray As String

        ''' <summary>
        ''' IsJpegColor and IsJpegGray test against this text case-sensitively, so "on" reads as
        ''' off.
        ''' </summary>
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"

        Public Property Mh() As String
            Set(ByVal value As String)
                Me.myMh = value
            End Set
            Get
                Return Me.myMh
            End Get
        End Property

        Public Property Mr() As String
            Set(ByVal value As String)
                Me.myMr = value
            End Set
            Get
                Return Me.myMr
            End Get
        End Property

        Public Property Mmr() As String
            Set(ByVal value As String)
                Me.myMmr = value
            End Set
            Get
                Return Me.myMmr
            End Get
        End Property

        Public Property Jbig() As String
            Set(ByVal value As String)
                Me.myJbig = value
            End Set
            Get
                Return Me.myJbig
            End Get
        End Property

        Public Property JpegColor() As String
            Set(ByVal value As String)
                Me.myJpegColor = value
            End Set
            Get
                Return Me.myJpegColor
            End Get
        End Property

        Public Property JpegGray() As String
            Set(ByVal value As String)
                Me.myJpegGray = value
            End Set
            Get
                Return Me.myJpegGray
            End Get
        End Property

        ''' <summary>
        ''' Only Mh starts switched on; both JPEG switches start at COMMON_OFF.
        ''' </summary>
        Public Sub New()
            Me.myMh = "True"
            Me.myMr = "False"
            Me.myMmr = "False"
            Me.myJbig = "False"
            Me.myJpegColor = CCompression.COMMON_OFF
            Me.myJpegGray = CCompression.COMMON_OFF
        End Sub

        ''' <summary>
        ''' Assigns each property to a fresh instance; strings are immutable, so later changes to
        ''' either object do not reach the other.
        ''' </summary>
        Public Function Copy() As CCompression
            Dim mySelf As CCompression
            mySelf = New CCompression

            With mySelf
                .Mh = Me.Mh
                .Mr = Me.Mr
                .Mmr = Me.Mmr
                .Jbig = Me.Jbig
                .JpegColor = Me.JpegColor
                .JpegGray = Me.JpegGray
            End With

            Copy = mySelf
        End Function

        ''' <summary>
        ''' Compares the six raw strings with String.Equals, which is ordinal and case-sensitive,
        ''' and returns False at the first mismatch. So "True" and "true" count as different here
        ''' even though IsMh reads both as True. objInfo and every field of this instance must be
        ''' non-Nothing, or the call raises NullReferenceException.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CCompression) As Boolean

            With objInfo
                If (Me.Mh.Equals(.Mh) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Mr.Equals(.Mr) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Mmr.Equals(.Mmr) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Jbig.Equals(.Jbig) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.JpegColor.Equals(.JpegColor) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.JpegGray.Equals(.JpegGray) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With

            Equals = True
        End Function


        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property IsMh() As Boolean
            Get
                ' CBool accepts "True"/"False" in any case and numeric text, e.g. "1" gives True;
                ' text it cannot parse raises InvalidCastException.
                Return CBool(Me.myMh)
            End Get
            Set(ByVal value As Boolean)
                ' CStr(True) writes "True", the same text the constructor uses, so values set here
                ' compare equal under Equals.
                Me.myMh = CStr(value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property IsMr() As Boolean
            Get
                Return CBool(Me.myMr)
            End Get
            Set(ByVal value As Boolean)
                Me.myMr = CStr(value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property IsMmr() As Boolean
            Get
                Return CBool(Me.myMmr)
            End Get
            Set(ByVal value As Boolean)
                Me.myMmr = CStr(value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property IsJbig() As Boolean
            Get
                Return CBool(Me.myJbig)
            End Get
            Set(ByVal value As Boolean)
                Me.myJbig = CStr(value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property IsJpegColor() As Boolean
            Get
                ' In VB, comparing a string to Nothing with = also matches "", so a missing or
                ' empty value is rewritten to COMMON_OFF; reading this property can therefore
                ' change the stored field.
                If (Me.myJpegColor = Nothing OrElse Me.myJpegColor.Length = 0) Then
                    Me.myJpegColor = CCompression.COMMON_OFF
                End If
                If (Me.myJpegColor.Equals(CCompression.COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Only the two constant texts are ever written, keeping the field in the form the
                ' getter tests for.
                If (value) Then
                    Me.myJpegColor = CCompression.COMMON_ON
                Else
                    Me.myJpegColor = CCompression.COMMON_OFF
                End If
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
         Public Property IsJpegGray() As Boolean
            Get
                ' Same normalization as IsJpegColor: Nothing or "" becomes COMMON_OFF before the
                ' case-sensitive test against COMMON_ON.
                If (Me.myJpegGray = Nothing OrElse Me.myJpegGray.Length = 0) Then
                    Me.myJpegGray = CCompression.COMMON_OFF
                End If
                If (Me.myJpegGray.Equals(CCompression.COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If (value) Then
                    Me.myJpegGray = CCompression.COMMON_ON
                Else
                    Me.myJpegGray = CCompression.COMMON_OFF
                End If
            End Set
        End Property

    End Class

End Namespace
