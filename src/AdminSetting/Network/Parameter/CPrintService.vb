' Holds a print service's switch, printer name, place name and printer information as strings
' serialized under the name PrintService. Enable is stored as the text "On" or "Off" rather than a
' Boolean word, and IsEnable, excluded from XML, converts between the two forms. Copy and Equals
' cover all four fields.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PrintService")> Public Class CPrintService
#Region "Member"
        ''' <summary>
        ''' Enable starts empty, which IsEnable reports as enabled because only "Off" reads as
        ''' False.
        ''' </summary>
        Private myEnable As String = ""
        Private myPrinterName As String = ""
        Private myPlaceName As String = ""
        Private myPrinterInfo As String = ""
#End Region

#Region "Const"
        Private Const FUNC_STATUS_ON As String = "On"
        Private Const FUNC_STATUS_OFF As String = "Off"
#End Region

#Region "Property"
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        Public Property PrinterName() As String
            Get
                Return myPrinterName
            End Get
            Set(ByVal value As String)
                myPrinterName = value
            End Set
        End Property

        Public Property PlaceName() As String
            Get
                Return myPlaceName
            End Get
            Set(ByVal value As String)
                myPlaceName = value
            End Set
        End Property

        Public Property PrinterInfo() As String
            Get
                Return myPrinterInfo
            End Get
            Set(ByVal value As String)
                myPrinterInfo = value
            End Set
        End Property
#End Region

#Region "Methods"
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        'コピー
        Public Function Copy() As CPrintService
            'クラスのインスタンスを作成
            Dim objInfo As New CPrintService
            ' All four fields are strings, so the copy shares nothing that can change.
            With objInfo
                .Enable = Me.Enable
                .PrinterName = Me.PrinterName
                .PlaceName = Me.PlaceName
                .PrinterInfo = Me.PrinterInfo
            End With
            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPrintService) As Boolean
            ' The argument must not be Nothing. The raw text is compared ordinally, so an empty
            ' Enable and "On" are unequal even though IsEnable gives True for both.
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                If Not Me.PrinterName.Equals(.PrinterName) Then
                    Return False
                End If
                If Not Me.PlaceName.Equals(.PlaceName) Then
                    Return False
                End If
                If Not Me.PrinterInfo.Equals(.PrinterInfo) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

#Region "Property (Deserialization from XML)"
        ''' <summary>
        ''' Get and Set IsEnable (Enable)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> Public Property IsEnable() As Boolean
            Get
                ' Any value other than exactly "Off" counts as enabled. "On" gives True, and so do
                ' the empty default and the text "True".
                If myEnable = FUNC_STATUS_OFF Then
                    Return False
                End If

                Return True
            End Get
            Set(ByVal value As Boolean)
                ' The setter writes only "On" or "Off", so after any assignment here the text
                ' reads back as the same Boolean.
                If value Then
                    myEnable = FUNC_STATUS_ON
                Else
                    myEnable = FUNC_STATUS_OFF
                End If
            End Set
        End Property
#End Region

    End Class
End Namespace
