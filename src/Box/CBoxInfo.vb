' Describes one box (identifier, name, passwords, search key, lifetime, creator and server data)
' and renders it as a tab-separated package row. Scalar values are kept as strings, while ComInf
' and CreateInf are nested objects copied and compared through their own methods. A shared list of
' ten column names, filled once by the shared constructor, drives GetPackageHeader, and
' GetPackageDataRecord writes one value per column in the same order, so the two must change
' together.
Imports System.Xml.Serialization
Imports System.Text

Namespace Box
    ''' <summary>
    ''' BOX情報クラス
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType("BoxInfo")> _
    <Serializable()> _
    Public Class CBoxInfo

#Region " Member "
        Private myBoxID As String
        Private myName As String
        Private myComInf As CCommonBoxInf
        Private myPassword As String
        Private mySearchKey As String
        Private myWellUse As String
        Private myCommunicationPassword As String
        Private myLifeTime As String
        Private myCreateInf As CCreateInf

        Private myValidPassword As String
        Private myNumberOfFile As String
        Private myServerName As String
        Private myTrackID As String

#End Region

#Region " Constractor "
        Public Sub New()
            ' Every string starts non-Nothing so Equals can call String.Equals on each field of a
            ' new instance. ComInf and CreateInf are created here so Copy, Equals and
            ' GetPackageDataRecord can reach into them.
            myBoxID = ""
            myComInf = New CCommonBoxInf
            myPassword = ""
            ' The default search key and lifetime are text, like every other scalar here, and
            ' WellUse starts as vbFalseString, "False".
            mySearchKey = "Other"
            myWellUse = vbFalseString
            myCommunicationPassword = ""
            myLifeTime = "0"
            myCreateInf = New CCreateInf

            myValidPassword = ""
            myNumberOfFile = ""
            myServerName = ""
            myTrackID = ""

            myName = ""
        End Sub

#End Region

#Region " Property "
        '-------------------------------------------------------------------------
        ' 公開プロパティ
        '-------------------------------------------------------------------------
        Public Property BoxID() As String
            Get
                Return myBoxID
            End Get
            Set(ByVal value As String)
                myBoxID = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal value As String)
                myName = value
            End Set
        End Property

        Public Property ComInf() As CCommonBoxInf
            Get
                Return myComInf
            End Get
            Set(ByVal value As CCommonBoxInf)
                myComInf = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal value As String)
                myPassword = value
            End Set
        End Property

        Public Property SearchKey() As String
            Get
                Return mySearchKey
            End Get
            Set(ByVal value As String)
                mySearchKey = value
            End Set
        End Property

        Public Property WellUse() As String
            Get
                Return myWellUse
            End Get
            Set(ByVal value As String)
                myWellUse = value
            End Set
        End Property

        Public Property CommunicationPassword() As String
            Get
                Return myCommunicationPassword
            End Get
            Set(ByVal value As String)
                myCommunicationPassword = value
            End Set
        End Property

        Public Property LifeTime() As String
            Get
                Return myLifeTime
            End Get
            Set(ByVal value As String)
                myLifeTime = value
            End Set
        End Property

        Public Property CreateInf() As CCreateInf
            Get
                Return myCreateInf
            End Get
            Set(ByVal value As CCreateInf)
                myCreateInf = value
            End Set
        End Property

        Public Property ValidPassword() As String
            Get
                Return myValidPassword
            End Get
            Set(ByVal value As String)
                myValidPassword = value
            End Set
        End Property

        Public Property NumberOfFile() As String
            Get
                Return myNumberOfFile
            End Get
            Set(ByVal value As String)
                myNumberOfFile = value
            End Set
        End Property

        Public Property ServerName() As String
            Get
                Return myServerName
            End Get
            Set(ByVal value As String)
                myServerName = value
            End Set
        End Property

        Public Property TrackID() As String
            Get
                Return myTrackID
            End Get
            Set(ByVal value As String)
                myTrackID = value
            End Set
        End Property
#End Region

#Region " Function "
        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CBoxInfo
            ' The scalar fields are immutable strings, so only ComInf and CreateInf need Copy
            ' calls to keep the copy independent.
            Dim instance As New CBoxInfo
            With instance
                .BoxID = Me.BoxID
                .Name = Me.Name
                .ComInf = Me.ComInf.Copy
                .Password = Me.Password
                .SearchKey = Me.SearchKey
                .WellUse = Me.WellUse
                .CommunicationPassword = Me.CommunicationPassword
                .LifeTime = Me.LifeTime
                .CreateInf = Me.CreateInf.Copy
                .ValidPassword = Me.ValidPassword
                .NumberOfFile = Me.NumberOfFile
                .ServerName = Me.ServerName
                .TrackID = Me.TrackID

            End With

            Return instance
        End Function

        ''' <summary>
        ''' Compares all thirteen members in declaration order, using ordinal string equality for
        ''' the strings and their own Equals for ComInf and CreateInf. Returns False at the first
        ''' mismatch. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBoxInfo) As Boolean
            With objInfo
                If Me.BoxID.Equals(.BoxID) = False Then Return False
                If Me.Name.Equals(.Name) = False Then Return False
                If Me.ComInf.Equals(.ComInf) = False Then Return False
                If Me.Password.Equals(.Password) = False Then Return False
                If Me.SearchKey.Equals(.SearchKey) = False Then Return False
                If Me.WellUse.Equals(.WellUse) = False Then Return False
                If Me.CommunicationPassword.Equals(.CommunicationPassword) = False Then Return False
                If Me.LifeTime.Equals(.LifeTime) = False Then Return False
                If Me.CreateInf.Equals(.CreateInf) = False Then Return False
                If Me.ValidPassword.Equals(.ValidPassword) = False Then Return False
                If Me.NumberOfFile.Equals(.NumberOfFile) = False Then Return False
                If Me.ServerName.Equals(.ServerName) = False Then Return False
                If Me.TrackID.Equals(.TrackID) = False Then Return False
            End With

            Return True
        End Function

#End Region

#Region " Package "

        ''' <summary>
        ''' Shared by all instances. Its order defines both the header columns and the field order
        ''' that GetPackageDataRecord must follow.
        ''' </summary>
        Private Shared m_PackageDataName As New System.Collections.Specialized.StringCollection

        ''' <summary>
        ''' Runs once before the class is first used, so the list holds these ten names whenever the
        ''' package functions are called.
        ''' </summary>
        Shared Sub New()
            m_PackageDataName.Add("BoxInfoBoxID")
            m_PackageDataName.Add("BoxOwnerUserName")
            m_PackageDataName.Add("BoxOwnerServerIndex")
            m_PackageDataName.Add("BoxOwnerDirectServerName")
            m_PackageDataName.Add("CreateConditionAuto")
            m_PackageDataName.Add("BoxInfoBoxName")
            m_PackageDataName.Add("BoxInfoBoxPassword")
            m_PackageDataName.Add("BoxInfoSearchKey")
            m_PackageDataName.Add("BoxInfoLifeTime")
            m_PackageDataName.Add("BoxInfoLifeTimeMinute")
        End Sub

        Public Shared Function GetPackageHeader() As String
            Dim buf As New StringBuilder

            ' Appends a tab after every name except the last, which is added separately so the
            ' header has no trailing tab. With ten names, indexes 0 to 8 get a tab and index 9
            ' does not. The list must hold at least one name, or index -1 raises
            ' ArgumentOutOfRangeException.
            For i = 0 To m_PackageDataName.Count - 2
                buf.Append(m_PackageDataName(i) + vbTab)
            Next
            buf.Append(m_PackageDataName(m_PackageDataName.Count - 1))

            Return buf.ToString
        End Function

        ''' <summary>
        ''' Emits ten tab-separated values, one per header name, and writes the last one without a
        ''' trailing tab.
        ''' </summary>
        Public Function GetPackageDataRecord() As String
            Dim buf As New StringBuilder

            buf.Append(Me.BoxID + vbTab)
            ' Fills BoxOwnerUserName from CreateInf, so CreateInf must not be Nothing.
            buf.Append(Me.CreateInf.UserName + vbTab)
            ' BoxOwnerServerIndex is always "1" and BoxOwnerDirectServerName is always empty.
            ' Neither is taken from ServerName.
            buf.Append("1" + vbTab)
            buf.Append("" + vbTab)
            ' CreateConditionAuto is written as Boolean.TrueString, "True", for every box.
            buf.Append(Boolean.TrueString + vbTab)
            buf.Append(Me.Name + vbTab)
            buf.Append(Me.Password + vbTab)
            buf.Append(Me.SearchKey + vbTab)
            ' BoxInfoLifeTime and BoxInfoLifeTimeMinute are written empty on every row, and the
            ' LifeTime member is not used.
            buf.Append("" + vbTab)
            buf.Append("")

            Return buf.ToString
        End Function

#End Region
    End Class
End Namespace
