' Holds the destination of an email send as text. The XmlElement attribute writes it to XML as an
' element named To. GetKeyString turns the destination into a line of text, Copy and Equals work
' on that one field, and SetDefault clears it.
Namespace Address.Parameter
    ''' <summary>
    ''' メールモードの情報を保持するクラスです。(Scan to EMail)
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="EmailMode")> _
    Public Class CEmailMode

#Region " Declaration "
        ''' <summary>相手先</summary>
        Private myToInfo As String
#End Region

#Region " Property "
        ''' <summary>相手先</summary>
        <System.Xml.Serialization.XmlElement(ElementName:="To")> _
        Public Property ToInfo() As String
            Get
                Return myToInfo
            End Get
            Set(ByVal Value As String)
                myToInfo = Value
            End Set
        End Property
#End Region

#Region "Constructor"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()
            myToInfo = ""
        End Sub
#End Region

#Region "Public Method"

        ''' <summary>
        ''' キー文字列の取得
        ''' </summary>
        Public Function GetKeyString() As String
            ' Appends a carriage return and line feed, so "abc" becomes "abc" followed by CRLF,
            ' and a caller that joins several keys gets one per line. An empty destination yields
            ' just the line break.
            Return ToInfo & vbCrLf
        End Function

        ''' <summary>
        ''' コピーする
        ''' </summary>
        ''' <returns>コピー情報</returns>
        Public Function Copy() As CEmailMode

            Dim devResult As New CEmailMode

            With devResult

                .ToInfo = Me.ToInfo

            End With

            Return devResult

        End Function

        ''' <summary>
        ''' 等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">比較対象</param>
        ''' <returns>等しいかどうか</returns>
        Public Overloads Function Equals(ByVal objInfo As CEmailMode) As Boolean

            With objInfo

                ' Exact text match, so a difference in letter case counts as a different
                ' destination.
                If Me.ToInfo.Equals(.ToInfo) = False Then Return (False)

            End With

            Return (True)

        End Function

        ''' <summary>
        ''' setDefault
        ''' 値をデフォルトに設定する
        ''' 最終更新 2013/09/19
        ''' </summary>
        Public Sub SetDefault()

            myToInfo = ""

        End Sub

#End Region

    End Class
End Namespace
