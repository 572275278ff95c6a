' Stores a binary-division switch and a division size as strings for XmlSerializer under the type
' name BinaryDivision. IsEnable converts the "True"/"False" switch to a Boolean. DispDivisionSize
' shows the stored size in steps of 100 and converts back to the stored size when set. Copy and
' Equals operate on the two raw strings.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' バイナリ分割
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(TypeName:="BinaryDivision")> _
    Public Class CBinaryDivision

#Region "定数"

        ''' <summary>
        ''' 分割サイズ最小値
        ''' </summary>
        ''' <remarks></remarks>
        Private Const DIVISIONSIZE_MIN As Double = 100

#End Region

#Region "変数"

        ''' <summary>
        ''' Defaults to "False" and is read through CBool by IsEnable.
        ''' </summary>
        Private myEnable As String              ' 分割
        ''' <summary>
        ''' Raw size text, empty by default. DispDivisionSize shows an empty size as step 1.
        ''' </summary>
        Private myDivisionSize As String            ' 分割サイズ〔小さい←(初期値も未設定)→大きい〕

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
        ''' 分割サイズ〔小さい←(初期値も未設定)→大きい〕
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DivisionSize() As String
            Get
                Return myDivisionSize
            End Get
            Set(ByVal Value As String)
                myDivisionSize = Value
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
            ' Empty means no size is set. Empty text is not numeric, so the display value falls
            ' back to "1".
            myDivisionSize = ""
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Copy() As CBinaryDivision
            Dim buf As New CBinaryDivision
            With buf
                .Enable = Enable
                ' Copies the stored text, not the display value, so a non-numeric size survives
                ' the copy unchanged.
                .DivisionSize = DivisionSize
            End With
            Return buf
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CBinaryDivision) As Boolean
            With objInfo
                If Enable.Equals(.Enable) = False Then Return False
                ' Compares the raw text, so "300" and "300.0" differ even though both display as
                ' 3.
                If DivisionSize.Equals(.DivisionSize) = False Then Return False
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
                ' CBool accepts "True"/"False" and numbers. Other text throws
                ' InvalidCastException.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                myEnable = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' プロパティに合わせた形で分割サイズのプロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property DispDivisionSize() As String
            Get
                ' A non-numeric size, or one below 100, shows as "1". Otherwise the size is
                ' divided by 100, and CInt rounds to the nearest whole number with halves going to
                ' even: "1000" gives "10", "250" gives "2", "350" gives "4" and "99" gives "1".
                If IsNumeric(myDivisionSize) = False OrElse CDbl(myDivisionSize) < DIVISIONSIZE_MIN Then
                    Return CStr(1)
                Else
                    ' 100KB刻み
                    Return CStr(CInt(CDbl(myDivisionSize) / DIVISIONSIZE_MIN))
                End If
            End Get
            Set(ByVal Value As String)
                ' Non-numeric input is stored as-is and later reads back as "1". Numeric input
                ' goes through CInt first and is multiplied by 100, the same step as
                ' DIVISIONSIZE_MIN in the getter, so "3" is stored as "300" and reads back as "3",
                ' and "2.6" is stored as "300".
                If IsNumeric(Value) = False Then
                    myDivisionSize = Value
                Else
                    ' 100KB刻み
                    myDivisionSize = CStr(CInt(Value) * 100)
                End If
            End Set
        End Property

#End Region

    End Class
End Namespace
