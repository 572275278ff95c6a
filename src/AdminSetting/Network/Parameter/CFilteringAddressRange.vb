Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="AddressRange")> _
    Public Class CFilteringAddressRange

        ''' <summary>初期Range</summary>
        Private Const INITIAL_RANGE As String = "0.0.0.0"

        Private myIndex As String = ""
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        Private myStartAddress As String = ""
        Public Property StartAddress() As String
            Get
                Return myStartAddress
            End Get
            Set(ByVal Value As String)
                myStartAddress = Value
            End Set
        End Property

        Private myEndAddress As String = ""
        Public Property EndAddress() As String
            Get
                Return myEndAddress
            End Get
            Set(ByVal Value As String)
                myEndAddress = Value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks>初期化</remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Copies all three strings into a new instance; Index is included, so the copy keeps the
        ''' same index text.
        ''' </summary>
        Public Function Copy() As CFilteringAddressRange
            Dim dst As New CFilteringAddressRange

            With dst
                .Index = Me.Index
                .StartAddress = Me.StartAddress
                .EndAddress = Me.EndAddress
            End With

            Return dst
        End Function

        Public Overloads Function Equals(ByVal objInfo As CFilteringAddressRange) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.StartAddress.Equals(.StartAddress) = False Then Return False
                If Me.EndAddress.Equals(.EndAddress) = False Then Return False

            End With

            Return True
        End Function

        ''' <summary>
        ''' Rangeを初期値に戻す
        ''' </summary>
        ''' <remarks>StartAddress,EndAddressを"0.0.0.0"に設定する</remarks>
        Public Sub ClearRange()
            ' Writes the backing fields directly and leaves Index unchanged, so a cleared range
            ' keeps its Index value.
            Me.myStartAddress = INITIAL_RANGE
            Me.myEndAddress = INITIAL_RANGE
        End Sub

    End Class
End Namespace
