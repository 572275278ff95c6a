' Holds one port's settings (index, enable flag, port number and a nested CPortInfoPrintSetting)
' serialized under the name PortInfo. Copy duplicates the print settings through their own Copy,
' and Equals hands them to CPortInfoPrintSetting.Equals, so the nested object takes part in both.
' IsEnable is excluded from XML and reads and writes the Enable text as a Boolean.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PortInfo")> Public Class CPortSetting
#Region "Member"
        Private myIndex As String = ""
        ''' <summary>
        ''' Unlike the other enable flags in these classes, a new port starts enabled with "True".
        ''' </summary>
        Private myEnable As String = "True"
        Private myPortNo As String = ""
        ''' <summary>
        ''' The print settings are created with the instance, so Copy and Equals call into
        ''' PrintSetting without a check unless a caller assigns Nothing.
        ''' </summary>
        Private myPrintSetting As New CPortInfoPrintSetting
#End Region

#Region "Property"
        Public Property Index() As String
            Get
                Return Me.myIndex
            End Get
            Set(ByVal value As String)
                Me.myIndex = value
            End Set
        End Property

        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal value As String)
                Me.myEnable = value
            End Set
        End Property


        Public Property PortNo() As String
            Get
                Return Me.myPortNo
            End Get
            Set(ByVal value As String)
                Me.myPortNo = value
            End Set
        End Property

        Public Property PrintSetting() As CPortInfoPrintSetting
            Get
                Return Me.myPrintSetting
            End Get
            Set(ByVal value As CPortInfoPrintSetting)
                Me.myPrintSetting = value
            End Set
        End Property
#End Region


#Region "Methods"
        Public Sub New()
        End Sub
#End Region

#Region "Public Function"
        ''' <summary>
        ''' Copy own class
        ''' </summary>
        ''' <returns>Copy class</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPortSetting
            Dim objBase As New CPortSetting

            With objBase
                .Index = Me.Index
                .Enable = Me.Enable
                .PortNo = Me.PortNo
                ' The copy gets its own print settings object. Assigning the reference instead
                ' would let edits to the copy's print options change the original.
                .PrintSetting = Me.PrintSetting.Copy()
            End With

            Return objBase
        End Function

        ''' <summary>
        ''' Compareing own class
        ''' </summary>
        ''' <param name="objInfo">Compareing class</param>
        ''' <returns>True:Equals</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CPortSetting) As Boolean
            ' The argument must not be Nothing. String fields compare ordinally, and the first
            ' mismatch returns False.
            With objInfo
                If Not Me.Index.Equals(.Index) Then
                    Return False
                End If
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                If Not Me.PortNo.Equals(.PortNo) Then
                    Return False
                End If
                If Not Me.PrintSetting.Equals(.PrintSetting) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

#Region "Property (Deserialization from XML)"
        <XmlIgnore()> Public Property IsEnable() As Boolean
            Get
                ' CBool reads "True" or "False" in any case, or a number. Empty or other text
                ' raises InvalidCastException.
                Return CBool(myEnable)
            End Get
            Set(ByVal value As Boolean)
                Me.myEnable = CStr(value)
            End Set
        End Property
#End Region

    End Class
End Namespace
