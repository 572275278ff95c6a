' Describes finishing options for output under the XML type name Finishing. It has four text
' values for offset, cross sort, offset between jobs and duplex, plus nested staple, punch,
' folding and binding objects. The constructor creates every nested object, and Copy hands each
' one to its own Copy. Equals checks the four strings and then asks each nested object for
' equality. Unlike the fax types, it has no SetDefault.
Namespace Address.Parameter
    ''' <summary>
    ''' Finishing.vb
    ''' VSIP1.5
    ''' 2013.01.xx
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Finishing")> _
Public Class CFinishing

#Region "Declaration"

    Private myOffset As String              'オフセット
    Private myCrossSort As String           'クロスセット
    Private myOffsetBetweenJobs As String   'ジョブ間オフセット
    Private myFace As String                '両面
    Private myStaple As CStaple             'ステープル
    Private myPunch As CPunch               'パンチ
    Private myFolding As CFolding           '折りたたみ
    Private myBindCreate As CBindCreate     '製本設定

#End Region

#Region "Property"

    ''' <summary>
    ''' オフセット
    ''' </summary>
    Public Property Offset() As String
        Get
            Return myOffset
        End Get
        Set(ByVal Value As String)
            myOffset = Value
        End Set
    End Property

    ''' <summary>
    ''' クロスセット
    ''' </summary>
    Public Property CrossSort() As String
        Get
            Return myCrossSort
        End Get
        Set(ByVal Value As String)
            myCrossSort = Value
        End Set
    End Property

    ''' <summary>
    ''' ジョブ間オフセット
    ''' </summary>
    Public Property OffsetBetweenJobs() As String
        Get
            Return myOffsetBetweenJobs
        End Get
        Set(ByVal Value As String)
            myOffsetBetweenJobs = Value
        End Set
    End Property

    ''' <summary>
    ''' 両面
    ''' </summary>
    Public Property Face() As String
        Get
            Return myFace
        End Get
        Set(ByVal Value As String)
            myFace = Value
        End Set
    End Property

    ''' <summary>
    ''' ステープル
    ''' </summary>
    Public Property Staple() As CStaple
        Get
            Return myStaple
        End Get
        Set(ByVal Value As CStaple)
            myStaple = Value
        End Set
    End Property

    ''' <summary>
    ''' パンチ
    ''' </summary>
    Public Property Punch() As CPunch
        Get
            Return myPunch
        End Get
        Set(ByVal Value As CPunch)
            myPunch = Value
        End Set
    End Property

    ''' <summary>
    ''' 折りたたみ
    ''' </summary>
    Public Property Folding() As CFolding
        Get
            Return myFolding
        End Get
        Set(ByVal Value As CFolding)
            myFolding = Value
        End Set
    End Property

    ''' <summary>
    ''' 製本設定
    ''' </summary>
    Public Property BindCreate() As CBindCreate
        Get
            Return myBindCreate
        End Get
        Set(ByVal Value As CBindCreate)
            myBindCreate = Value
        End Set
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()

        ' Text values start empty rather than Nothing, so the String.Equals calls in Equals work
        ' on a new instance.
        myOffset = ""
        myCrossSort = ""
        myOffsetBetweenJobs = ""
        myFace = ""
        ' Nested objects are created here and change only through the property setters. Copy and
        ' Equals call into them without null checks.
        myStaple = New CStaple
        myPunch = New CPunch
        myFolding = New CFolding
        myBindCreate = New CBindCreate

    End Sub
#End Region

#Region "Public Method"

    ''' <summary>
    ''' コピーする
    ''' </summary>
    ''' <returns>コピー情報</returns>
    Public Function Copy() As CFinishing

        ' Starts from the constructor's new nested objects, each then replaced by a copy of this
        ' object's counterpart.
        Dim devResult As New CFinishing

        With devResult

            .Offset = Me.Offset
            .CrossSort = Me.CrossSort
            .OffsetBetweenJobs = Me.OffsetBetweenJobs
            .Face = Me.Face
            ' Nested settings go through their own Copy rather than sharing this object's
            ' references. For Folding, that builds a new CFolding.
            .Staple = Me.Staple.Copy
            .Punch = Me.Punch.Copy
            .Folding = Me.Folding.Copy
            .BindCreate = Me.BindCreate.Copy

        End With

        Return devResult

    End Function

    ''' <summary>
    ''' 等しいかどうか
    ''' </summary>
    ''' <param name="objInfo">比較対象</param>
    ''' <returns>等しいかどうか</returns>
    Public Overloads Function Equals(ByVal objInfo As CFinishing) As Boolean

        ' objInfo must not be Nothing, and neither object may have a nested setting set to
        ' Nothing.
        With objInfo
            ' The four text fields are compared case-sensitively before any nested object, and the
            ' first mismatch ends the check.
            If Me.Offset.Equals(.Offset) = False Then Return (False)
            If Me.CrossSort.Equals(.CrossSort) = False Then Return (False)
            If Me.OffsetBetweenJobs.Equals(.OffsetBetweenJobs) = False Then Return (False)
            If Me.Face.Equals(.Face) = False Then Return (False)
            ' Nested comparisons run in staple, punch, folding, binding order. Folding uses the
            ' field-by-field Equals of CFolding.
            If Me.Staple.Equals(.Staple) = False Then Return (False)
            If Me.Punch.Equals(.Punch) = False Then Return (False)
            If Me.Folding.Equals(.Folding) = False Then Return (False)
            If Me.BindCreate.Equals(.BindCreate) = False Then Return (False)
        End With

        Return (True)

    End Function

#End Region

End Class
End Namespace
