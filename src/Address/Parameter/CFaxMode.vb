' Holds the phone number for sending a scan by fax, under the XML type name FaxMode. GetKeyString
' turns the number into a line of text. Copy, Equals and SetDefault handle the single field.
Namespace Address.Parameter
    ''' <summary>
    ''' Faxモードの情報を保持するクラスです。(Scan to Fax)
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="FaxMode")> _
    Public Class CFaxMode

#Region " Declaration "
        ''' <summary>電話番号</summary>
        Private myPhoneNumber As String
#End Region

#Region " Property "

        ''' <summary>電話番号</summary>
        Public Property PhoneNumber() As String
            Get
                Return myPhoneNumber
            End Get
            Set(ByVal Value As String)
                myPhoneNumber = Value
            End Set
        End Property

#End Region

#Region "Constructor"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()
            ' Empty string, not Nothing, so Equals and GetKeyString work on a new instance.
            myPhoneNumber = ""
        End Sub
#End Region

#Region "Public Method"
        ''' <summary>
        ''' コピーする
        ''' </summary>
        ''' <returns>コピー情報</returns>
        Public Function Copy() As CFaxMode

            Dim devResult As New CFaxMode

            With devResult

                .PhoneNumber = Me.PhoneNumber

            End With

            Return (devResult)

        End Function

        ''' <summary>
        ''' 等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">比較対象</param>
        ''' <returns>等しいかどうか</returns>
        Public Overloads Function Equals(ByVal objInfo As CFaxMode) As Boolean

            With objInfo
                ' Compared as exact text, so a number with hyphens does not match the same digits
                ' without them.
                If Me.PhoneNumber.Equals(.PhoneNumber) = False Then Return False
            End With

            Return (True)

        End Function

        ''' <summary>
        ''' setDefault
        ''' 値をデフォルトに設定する
        ''' 最終更新 2013/09/19
        ''' </summary>
        Public Sub SetDefault()
            myPhoneNumber = ""
        End Sub

        ''' <summary>
        ''' キー文字列の取得
        ''' </summary>
        Public Function GetKeyString() As String
            ' Reads the field directly and appends CRLF, so "123" becomes "123" followed by a
            ' carriage return and line feed. An empty number yields just the line break.
            Return myPhoneNumber & vbCrLf
        End Function
#End Region

    End Class
End Namespace
