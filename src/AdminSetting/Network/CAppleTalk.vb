' Holds AppleTalk settings: an enable flag kept as text, a printer name, and a CZone. Copy clones
' Zone through its own Copy, and Equals compares the two strings before handing Zone to its
' Equals. IsEnable is a Boolean view over the same enable field and is left out of XML, so only
' Enable is serialized.
Namespace AdminSetting.Network

#Region "CAppleTalk"

    <System.Xml.Serialization.XmlType(TypeName:="AppleTalk")> _
    Public Class CAppleTalk

        ''' <summary>
        ''' Starts as "False" rather than "", so IsEnable can read a new instance without raising an
        ''' error.
        ''' </summary>
        Private myEnable As String = "False"
        Private myPrinterName As String = ""
        Private myZone As New Parameter.CZone


#Region "public Property"

        ''' <summary>
        ''' ｱｸﾃｨﾌﾞ有無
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
        ''' ﾌﾟﾘﾝﾀ名
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PrinterName() As String
            Get
                Return myPrinterName
            End Get
            Set(ByVal value As String)
                myPrinterName = value
            End Set
        End Property

        ''' <summary>
        ''' ｿﾞｰﾝ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Zone() As Parameter.CZone
            Get
                Return myZone
            End Get
            Set(ByVal value As Parameter.CZone)
                myZone = value
            End Set
        End Property

#End Region


        Public Function Copy() As CAppleTalk
            Dim tmpObjInfo As New CAppleTalk
            With tmpObjInfo
                .Enable = Me.Enable
                .PrinterName = Me.PrinterName
                .Zone = Me.Zone.Copy()
            End With
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' The ElseIf chain returns False at the first mismatch, in the order Enable, PrinterName,
        ''' Zone. The argument must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAppleTalk) As Boolean
            With objInfo
                ' Compared as text, so "true" against "True" returns False even though IsEnable
                ' reads True for both.
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                ElseIf Me.PrinterName.Equals(.PrinterName) = False Then
                    Return False
                ElseIf Me.Zone.Equals(.Zone) = False Then
                    Return False
                End If
            End With
            Return True
        End Function


        ''' <summary>
        ''' ｱｸﾃｨﾌﾞ有無
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool accepts "True" or "False" in any case, and numeric text such as "0" or
                ' "1". Any other text, including "", raises InvalidCastException.
                Return CBool(myEnable)
            End Get
            Set(ByVal value As Boolean)
                ' CStr writes exactly "True" or "False", so setting IsEnable also fixes the casing
                ' that Equals later compares.
                myEnable = CStr(value)
            End Set
        End Property

    End Class

#End Region

End Namespace
