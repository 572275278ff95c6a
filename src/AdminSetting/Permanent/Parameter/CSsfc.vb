' Carries six string settings, RoomNo, FloorNo, BuildingrNo, AreaNo, SecurityLevel and
' CompanyCode, together with a CDiscriminationCodeList. Copy builds a new instance field by field
' and takes the code list through its own Copy. Equals compares the same fields in the same order
' and stops at the first difference. No XML attributes are applied, so serialization uses the
' class and property names as written.
Namespace AdminSetting.Permanent.Parameter
    Public Class CSsfc

        ''' <summary>
        ''' The first five fields start at "0" while CompanyCode starts empty. They are plain
        ''' strings, so "0" and "00" are unequal.
        ''' </summary>
        Private myRoomNo As String = "0"
        Public Property RoomNo() As String
            Get
                Return Me.myRoomNo
            End Get
            Set(ByVal Value As String)
                Me.myRoomNo = Value
            End Set
        End Property

        Private myFloorNo As String = "0"
        Public Property FloorNo() As String
            Get
                Return Me.myFloorNo
            End Get
            Set(ByVal Value As String)
                Me.myFloorNo = Value
            End Set
        End Property

        Private myBuildingrNo As String = "0"
        Public Property BuildingrNo() As String
            Get
                Return Me.myBuildingrNo
            End Get
            Set(ByVal Value As String)
                Me.myBuildingrNo = Value
            End Set
        End Property

        Private myAreaNo As String = "0"
        Public Property AreaNo() As String
            Get
                Return Me.myAreaNo
            End Get
            Set(ByVal Value As String)
                Me.myAreaNo = Value
            End Set
        End Property

        Private mySecurityLevel As String = "0"
        Public Property SecurityLevel() As String
            Get
                Return Me.mySecurityLevel
            End Get
            Set(ByVal Value As String)
                Me.mySecurityLevel = Value
            End Set
        End Property

        ''' <summary>
        ''' Created eagerly so Copy and Equals can call into the list on a new instance without a
        ''' Nothing check.
        ''' </summary>
        Private myDiscriminationCodeList As New CDiscriminationCodeList
        Public Property DiscriminationCodeList() As CDiscriminationCodeList
            Get
                Return Me.myDiscriminationCodeList
            End Get
            Set(ByVal Value As CDiscriminationCodeList)
                Me.myDiscriminationCodeList = Value
            End Set
        End Property

        Private myCompanyCode As String = ""
        Public Property CompanyCode() As String
            Get
                Return Me.myCompanyCode
            End Get
            Set(ByVal Value As String)
                Me.myCompanyCode = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Any property added to this class needs a line here and in Equals; otherwise copies keep
        ''' its default and comparisons ignore it.
        ''' </summary>
        Public Function Copy() As CSsfc
            Dim tmp As New CSsfc

            With tmp
                .RoomNo = Me.RoomNo
                .FloorNo = Me.FloorNo
                .BuildingrNo = Me.BuildingrNo
                .AreaNo = Me.AreaNo
                .SecurityLevel = Me.SecurityLevel
                .DiscriminationCodeList = Me.DiscriminationCodeList.Copy
                .CompanyCode = Me.CompanyCode
            End With

            Copy = tmp
        End Function

        Public Overloads Function Equals(ByVal objInfo As CSsfc) As Boolean
            With objInfo
                If Not Me.RoomNo.Equals(.RoomNo) Then Return False
                If Not Me.FloorNo.Equals(.FloorNo) Then Return False
                If Not Me.BuildingrNo.Equals(.BuildingrNo) Then Return False
                If Not Me.AreaNo.Equals(.AreaNo) Then Return False
                If Not Me.SecurityLevel.Equals(.SecurityLevel) Then Return False
                ' CDiscriminationCodeList's own Equals decides list equality, so whether order or
                ' count matters follows that class.
                If Not Me.DiscriminationCodeList.Equals(.DiscriminationCodeList) Then Return False
                If Not Me.CompanyCode.Equals(.CompanyCode) Then Return False
            End With

            Return True
        End Function

    End Class

End Namespace
