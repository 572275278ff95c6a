' Pairs a name with a COutputFunction and serializes them under the type name Output, writing the
' function part as an element named Function. Copy shares the name string, which is immutable, and
' clones the function part through COutputFunction.Copy, so the clone can be edited without
' touching this instance. Equals checks the name first and then delegates to
' COutputFunction.Equals field by field.
Imports System.Xml
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Outputtrayの情報
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------
    <XmlType(TypeName:="Output")> _
    Public Class COutputUnit
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 名称
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myName As String = ""
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 機能
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myOutputFunction As New COutputFunction

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 自分の画面名称プロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                ' Stored without checks. Keep it non-Nothing, because Equals calls Name.Equals on
                ' this side.
                myName = Value
            End Set
        End Property
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 自分の画面機能プロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlElement(ElementName:="Function")> _
        Public Property OutputFunction() As COutputFunction
            Get
                Return myOutputFunction
            End Get
            Set(ByVal Value As COutputFunction)
                ' Accepts Nothing, after which Copy and Equals throw NullReferenceException
                ' because both call methods on OutputFunction.
                myOutputFunction = Value
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Sub New()
        End Sub

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 複製処理
        ''' </summary>
        ''' <returns>複製したクラス</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Copy() As COutputUnit
            Dim myData As New COutputUnit

            With myData
                .Name = Name
                ' COutputFunction.Copy builds a new object holding the same 21 strings. Changing a
                ' feature on the clone leaves this instance unchanged.
                .OutputFunction = OutputFunction.Copy
            End With

            Return myData
        End Function

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' オブジェクト情報比較処理
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=一致 ／ False=不一致</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As COutputUnit) As Boolean
            ' Ordinal, case-sensitive name comparison, so "Tray1" and "tray1" differ. objInfo must
            ' not be Nothing.
            If Not Name.Equals(objInfo.Name) Then
                Return False
            End If
            ' Calls COutputFunction.Equals(COutputFunction), which compares the feature strings
            ' rather than references. Two units holding separate but identical function objects
            ' are therefore equal.
            If Not OutputFunction.Equals(objInfo.OutputFunction) Then
                Return False
            End If

            Return True
        End Function
    End Class
End Namespace
