' Describes one reference group by a number, a name and a level, all kept as strings. The number
' and name start empty, and the level starts as "0". Copy carries all three values into a new
' instance, and Equals compares them in the order number, name, level. CReferLicenceGroupList
' stores these objects and looks them up by ReferGroupNo.
Namespace AdminSetting.Permanent.Parameter
    Public Class CReferLicenceGroup

#Region " Field "

        ''' <summary>
        ''' ReferGroupNo is the value CReferLicenceGroupList.GetItemByIndex matches against,
        ''' returning the first group whose number matches.
        ''' </summary>
        Private myReferGroupNo As String
        Private myReferGroupName As String
        Private myReferPossibleLevel As String

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]Refer Group No.
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ReferGroupNo() As String
            Get
                Return myReferGroupNo
            End Get
            Set(ByVal Value As String)
                myReferGroupNo = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Refer Group Name
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ReferGroupName() As String
            Get
                Return myReferGroupName
            End Get
            Set(ByVal Value As String)
                myReferGroupName = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]グループで参照可能な認証レベル
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ReferPossibleLevel() As String
            Get
                Return myReferPossibleLevel
            End Get
            Set(ByVal Value As String)
                myReferPossibleLevel = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            Me.myReferGroupNo = ""
            Me.myReferGroupName = ""
            ' The level defaults to the text "0" rather than an empty string, so a new group
            ' compares unequal to one whose level was set to "".
            Me.myReferPossibleLevel = "0"
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CReferLicenceGroup

            Dim objNew As New CReferLicenceGroup
            With objNew

                ' Strings are immutable, so sharing the references still leaves the copy
                ' unaffected by later assignments on this instance.
                .ReferGroupNo = Me.ReferGroupNo
                .ReferGroupName = Me.ReferGroupName
                .ReferPossibleLevel = Me.ReferPossibleLevel
            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CReferLicenceGroup) As Boolean

            ' objInfo must not be Nothing: the member accesses below would throw
            ' NullReferenceException.
            With objInfo

                If Not Me.ReferGroupNo.Equals(.ReferGroupNo) Then
                    Return False
                End If

                If Not Me.ReferGroupName.Equals(.ReferGroupName) Then
                    Return False
                End If

                ' This is an ordinal, case-sensitive comparison of text, so "0" and "00" differ
                ' even though both could read as zero.
                If Not Me.ReferPossibleLevel.Equals(.ReferPossibleLevel) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
