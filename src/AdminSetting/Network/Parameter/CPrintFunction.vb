' Holds the print function switch and its SMB printer list, serialized under the name
' PrintFunction. IsEnable exposes the Enable text as a Boolean and is left out of the XML. Copy
' takes the printer list from CSmbPrinterList.Copy, and Equals compares the Enable text first,
' then the lists through CSmbPrinterList.Equals.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    <XmlType(TypeName:="PrintFunction")> Public Class CPrintFunction
#Region "Member"
        Private myEnable As String = "False"
        ''' <summary>
        ''' The list is created with the instance, so Copy and Equals can call its methods without a
        ''' check.
        ''' </summary>
        Private mySmbPrinterList As New CSmbPrinterList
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

#Region "Property"
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal value As String)
                Me.myEnable = value
            End Set
        End Property

        Public Property SmbPrinterList() As CSmbPrinterList
            Get
                Return Me.mySmbPrinterList
            End Get
            Set(ByVal value As CSmbPrinterList)
                Me.mySmbPrinterList = value
            End Set
        End Property
#End Region

#Region "Methods"
        ''' <summary>
        ''' Set Item
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub
#End Region

#Region "Function"
        'コピー
        Public Function Copy() As CPrintFunction
            'クラスのインスタンスを作成
            Dim objInfo As New CPrintFunction
            With objInfo
                .Enable = Me.Enable
                .SmbPrinterList = Me.SmbPrinterList.Copy()
            End With
            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CPrintFunction) As Boolean
            ' The argument must not be Nothing. Enable is compared ordinally before the printer
            ' lists.
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then
                    Return False
                End If
                If Not Me.SmbPrinterList.Equals(.SmbPrinterList) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region
    End Class
End Namespace
