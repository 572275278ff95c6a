' Holds five scan display settings as strings, all starting as empty strings: a display value, a
' search key, a well-use value, a page value and an address-type display value. Copy moves each
' value into a new instance. Equals compares the five in declaration order and returns False at
' the first difference. Each setting appears in the constructor, in Copy and in Equals, so a new
' setting has to be added to all three to be copied and compared.
Namespace AdminSetting.Permanent.Parameter
    Public Class CScanDisplay
#Region " Field "

        ''' <summary>
        ''' As with the other four fields, no format or range is enforced, so any string, or
        ''' Nothing, can be stored.
        ''' </summary>
        Private myDisplay As String

        Private mySearchKey As String

        Private myWellUse As String

        Private myPage As String

        Private myAddressTypeDisplay As String

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]Display
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Display() As String
            Get
                Return myDisplay
            End Get
            Set(ByVal Value As String)
                myDisplay = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Serch Key
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SearchKey() As String
            Get
                Return mySearchKey
            End Get
            Set(ByVal Value As String)
                mySearchKey = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Well Use
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property WellUse() As String
            Get
                Return myWellUse
            End Get
            Set(ByVal Value As String)
                myWellUse = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Page
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Page() As String
            Get
                Return myPage
            End Get
            Set(ByVal Value As String)
                myPage = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]AddressType Display
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AddressTypeDisplay() As String
            Get
                Return myAddressTypeDisplay
            End Get
            Set(ByVal Value As String)
                myAddressTypeDisplay = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Empty strings rather than Nothing let Equals call String.Equals on each field of a
            ' fresh instance.
            Me.myDisplay = ""
            Me.mySearchKey = ""
            Me.myWellUse = ""
            Me.myPage = ""
            Me.myAddressTypeDisplay = ""
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CScanDisplay

            ' Each assignment below overwrites one of the constructor's empty strings.
            Dim objNew As New CScanDisplay
            With objNew
                ' The string references are shared, which is a full copy because strings are
                ' immutable.
                .Display = Me.Display
                .SearchKey = Me.SearchKey
                .WellUse = Me.WellUse
                .Page = Me.Page
                .AddressTypeDisplay = Me.AddressTypeDisplay

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CScanDisplay) As Boolean

            ' objInfo must not be Nothing: the member accesses below would throw
            ' NullReferenceException.
            With objInfo
                ' String.Equals is ordinal and case-sensitive, so "On" and "on" differ. Nothing on
                ' this side throws, while Nothing on the other side gives False.
                If Not Me.Display.Equals(.Display) Then
                    Return False
                End If

                If Not Me.SearchKey.Equals(.SearchKey) Then
                    Return False
                End If

                If Not Me.WellUse.Equals(.WellUse) Then
                    Return False
                End If

                If Not Me.Page.Equals(.Page) Then
                    Return False
                End If

                ' This is the last check: items that match in the first four settings but hold
                ' AddressTypeDisplay "" against "On" return False here.
                If Not Me.AddressTypeDisplay.Equals(.AddressTypeDisplay) Then
                    Return False
                End If
            End With

            ' Reached only when all five strings match exactly, as for two fresh instances.
            Return True

        End Function

#End Region

    End Class
End Namespace
