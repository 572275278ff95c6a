' Holds an installed marker and a capacity as two strings, serialized under the type name Hdd.
' Installed and Capacity carry the serialized text. IsInstalled is an XmlIgnore Boolean view over
' Installed: it parses the text on read and writes "True" or "False" on assignment. Copy and
' Equals use only the raw strings, so the Boolean view plays no part in equality.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' HDD情報
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------
    <XmlType(TypeName:="Hdd")> _
    Public Class CHdd
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 搭載有無識別子
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myInstalled As String = ""
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 容量
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myCapacity As String = ""

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 搭載有無識別子プロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Property Installed() As String
            Get
                Return myInstalled
            End Get
            Set(ByVal Value As String)
                ' Accepts any text without checks. Whatever is stored here is what IsInstalled
                ' parses and what Equals compares.
                myInstalled = Value
            End Set
        End Property
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 容量プロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Property Capacity() As String
            Get
                ' Capacity is opaque text. Nothing in this class parses it or interprets units,
                ' and Equals compares it character for character.
                Return myCapacity
            End Get
            Set(ByVal Value As String)
                myCapacity = Value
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
        Public Function Copy() As CHdd
            ' Both values are immutable strings, so copying the references gives a clone that
            ' shares no mutable state with this instance.
            Dim myData As New CHdd

            With myData
                .Installed = Installed
                .Capacity = Capacity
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
        Public Function Equals(ByVal objInfo As CHdd) As Boolean
            ' Compares the raw text ordinally, so "True" and "true" differ here even though
            ' IsInstalled reads True for both. objInfo must not be Nothing, and a Nothing
            ' Installed on this side throws NullReferenceException.
            If Not Installed.Equals(objInfo.Installed) Then
                Return False
            End If
            ' "500" and "0500" are unequal here, because no numeric comparison takes place.
            If Not Capacity.Equals(objInfo.Capacity) Then
                Return False
            End If

            Return True
        End Function
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 搭載状況プロパティ (XML出力用プロパティ以外から設定)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property IsInstalled() As Boolean
            Get
                ' CBool on a string accepts "True" or "False" in any case, and numeric text, where
                ' "0" gives False and "1" gives True. The initial "" or Nothing reads False, and
                ' any other text raises InvalidCastException.
                Return Not String.IsNullOrEmpty(myInstalled) AndAlso CBool(myInstalled)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr of a Boolean yields "True" or "False". After IsInstalled = True, Installed
                ' serializes as "True", which the getter's CBool reads back as True.
                myInstalled = CStr(Value)
            End Set
        End Property
    End Class
End Namespace
