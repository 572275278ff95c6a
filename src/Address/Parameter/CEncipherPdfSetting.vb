' Describes PDF encryption under the XML type name EncipherPdfSetting. It holds a level chosen
' from the string constants, a password for opening the file, and a nested CAuthorizeSetting for
' editing restrictions. Copy and Equals handle the two strings directly and hand the nested object
' to its own Copy and Equals. SetDefault replaces the nested object with a new one instead of
' resetting it in place. After a reset, a reference taken earlier through AuthorizeSetting no
' longer belongs to this object.
Namespace Address.Parameter
    ''' <summary>
    ''' EncipherPdfSetting.vb
    ''' PDF暗号設定
    ''' VSIP1.5
    ''' 2012.02.13
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="EncipherPdfSetting")> _
   Public Class CEncipherPdfSetting

#Region "Constant"
        ''' <summary>
        ''' Level names written to EncipherLevel. The property does not limit its value to these,
        ''' and None is the default.
        ''' </summary>
        Public Const EncipherLevel_None As String = "None"              'なし
        Public Const EncipherLevel_Level1 As String = "Level1"          'Level.1(40bit)
        Public Const EncipherLevel_Level3 As String = "Level3"          'Level.3(128bit)
        Public Const EncipherLevel_Unidentified As String = "Unidentified"
#End Region

#Region "Declaration"
        Private myEncipherLevel As String                   '暗号化レベル
        Private myOpenPassword As String                    '読み込みパスワード
        Private myAuthorizeSetting As CAuthorizeSetting     '編集制限
#End Region

#Region "Property"

        ''' <summary>
        ''' 暗号化レベル
        ''' </summary>
        Public Property EncipherLevel() As String
            Get
                Return myEncipherLevel
            End Get
            Set(ByVal Value As String)
                myEncipherLevel = Value
            End Set
        End Property

        ''' <summary>
        ''' 読み込みパスワード
        ''' </summary>
        Public Property OpenPassword() As String
            Get
                Return myOpenPassword
            End Get
            Set(ByVal Value As String)
                myOpenPassword = Value
            End Set
        End Property


        ''' <summary>
        ''' 編集制限
        ''' </summary>
        Public Property AuthorizeSetting() As CAuthorizeSetting
            Get
                Return (myAuthorizeSetting)
            End Get
            Set(ByVal Value As CAuthorizeSetting)
                myAuthorizeSetting = Value
            End Set
        End Property

#End Region

#Region "Constructor"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()

            myEncipherLevel = EncipherLevel_None
            myOpenPassword = ""
            ' Created here so the nested setting is never Nothing for a new instance. Copy and
            ' Equals call into it directly and need it set.
            myAuthorizeSetting = New CAuthorizeSetting

        End Sub
#End Region

#Region "Public Method"

        ''' <summary>
        ''' コピーする
        ''' </summary>
        ''' <returns>コピー情報</returns>
        Public Function Copy() As CEncipherPdfSetting
            ' Created through the constructor, whose nested CAuthorizeSetting is then replaced by
            ' the copied one.
            Dim devResult As New CEncipherPdfSetting

            With devResult

                .EncipherLevel = Me.EncipherLevel
                .OpenPassword = Me.OpenPassword
                ' Goes through CAuthorizeSetting.Copy rather than sharing this object's reference
                ' directly.
                .AuthorizeSetting = Me.AuthorizeSetting.Copy

            End With

            Return devResult

        End Function

        ''' <summary>
        ''' 等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">比較対象</param>
        ''' <returns>等しいかどうか</returns>
        Public Overloads Function Equals(ByVal objInfo As CEncipherPdfSetting) As Boolean

            With objInfo

                ' Level, password and nested setting must all match. The two strings are compared
                ' case-sensitively, so a password that differs only in case makes the objects
                ' unequal.
                If Me.EncipherLevel.Equals(.EncipherLevel) = False Then Return (False)
                If Me.OpenPassword.Equals(.OpenPassword) = False Then Return (False)
                If Me.AuthorizeSetting.Equals(.AuthorizeSetting) = False Then Return (False)

            End With

            Return (True)

        End Function

        ''' <summary>
        ''' setDefault
        ''' 値をデフォルトに設定する
        ''' 最終更新 2013/09/19
        ''' </summary>
        Public Sub SetDefault()

            ' Level, open password and AuthorizeSetting are all reset, so a reset object
            ' compares equal to a new one in Equals.
            myEncipherLevel = EncipherLevel_None
            myOpenPassword = ""
            myAuthorizeSetting = New CAuthorizeSetting

        End Sub
#End Region

    End Class
End Namespace
