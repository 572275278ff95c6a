' Holds an address-admission switch and the list of permitted address ranges, serialized under the
' XML type name Admission. The switch is stored as "True"/"False" text and exposed as a Boolean
' through IsEnable. Copy deep-copies the range list, and Equals compares the switch and then the
' list. GetItemByIndex scans the list for the range whose Index string matches.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' AdmisionIP
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="Admission")> _
    Public Class CAdmission

#Region "定数"

        ''' <summary>
        ''' 上限数
        ''' </summary>
        ''' <remarks></remarks>
        Public Const AddressRangeList_MAX As Integer = 5

#End Region

#Region "変数"

        ''' <summary>
        ''' Defaults to "False". IsEnable reads it with CBool, so it must stay text CBool can parse,
        ''' such as "True", "False" or a number.
        ''' </summary>
        Private myEnable As String
        ''' <summary>
        ''' Holds the permitted ranges. Nothing in this class compares the list's count with
        ''' AddressRangeList_MAX.
        ''' </summary>
        Private myAddressRangeList As CFilteringAddressRangeList

#End Region

#Region "インデクサ"

        ''' <summary>
        ''' Enable
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' 許可アドレスリスト
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AddressRangeList() As CFilteringAddressRangeList
            Get
                Return myAddressRangeList
            End Get
            Set(ByVal Value As CFilteringAddressRangeList)
                myAddressRangeList = Value
            End Set
        End Property

#End Region

#Region "コンストラクタ"

        ''' <summary>
        ''' デフォルトコンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            myEnable = "False"
            myAddressRangeList = New CFilteringAddressRangeList
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CAdmission
            Dim buf As New CAdmission
            With buf
                .Enable = Enable
                ' The list is copied through its own Copy, so the new CAdmission does not share
                ' the list object with this one.
                .AddressRangeList = AddressRangeList.Copy
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CAdmission) As Boolean
            With objInfo
                ' Enable is compared as text, so "True" and "true" differ here even though
                ' IsEnable reads both as True.
                If Enable.Equals(.Enable) = False Then Return False
                If AddressRangeList.Equals(.AddressRangeList) = False Then Return False
            End With
            Return True
        End Function

#End Region

#Region "非表示"

        ''' <summary>
        ''' 有効/無効設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool of the stored text. Values such as "On" or an empty string throw
                ' InvalidCastException.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                myEnable = CStr(Value)
            End Set
        End Property

#End Region

#Region "メソッド"

        ''' <summary>
        ''' Indexをキーにしてフィルタリングアドレスを返す
        ''' </summary>
        ''' <param name="_Index"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetItemByIndex(ByVal _Index As String) As Parameter.CFilteringAddressRange
            ' Scans in list order and returns the first range whose Index matches. With duplicate
            ' indexes, the later entries are never returned.
            Dim i As Integer
            With myAddressRangeList
                For i = 0 To .Count - 1
                    ' Indexes are compared as strings, so "01" does not match "1".
                    If .Item(i).Index = _Index Then
                        Return .Item(i)
                    End If
                Next
            End With
            ' Returned when no range matches or the list is empty. Callers must check for Nothing
            ' before using the result.
            Return Nothing
        End Function

#End Region

    End Class

End Namespace
