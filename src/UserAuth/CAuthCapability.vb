' Holds a maximum-entry count as a string in an XML-serializable type, with copy and comparison
' helpers.
Imports System.Xml.Serialization

Namespace UserAuth
    ''' <summary>
    ''' 認証装置HWケイパビリティに関連するクラス
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.UserAuth")> Public Class CAuthCapability

        ''' <summary>
        ''' The count is kept as a string that starts as "0". Nothing here parses or checks it, so
        ''' non-numeric text is stored as given.
        ''' </summary>
        Private myMaxEntry As String = "0"

        ''' <summary>
        ''' 認証対象の最大登録数
        ''' </summary>
        ''' <remarks>PSA_AUD_MAX_ENTRY</remarks>
        Public Property MaxEntry() As String
            Get
                Return myMaxEntry
            End Get
            Set(ByVal value As String)
                myMaxEntry = value
            End Set
        End Property

        ''' <summary>
        ''' オブジェクトのコピーを作成
        ''' </summary>
        ''' <remarks>なるべくこの関数を使ってオブジェクトの複製を行ってください</remarks>
        Public Function Copy() As CAuthCapability

            Dim item As New CAuthCapability

            With item
                .MaxEntry = Me.MaxEntry
            End With

            Return item

        End Function

        ''' <summary>
        ''' オブジェクトの内容を比較
        ''' </summary>
        Public Function Equals(ByVal objInfo As CAuthCapability) As Boolean


            With objInfo

                '最大登録数
                If MaxEntry.Equals(.MaxEntry) Then
                Else
                    ' MaxEntry is compared as text with String.Equals, so "10" and "010" differ
                    ' even though their numbers match. objInfo must not be Nothing.
                    Return False
                End If

            End With

            Return True

        End Function

    End Class

End Namespace
