' Keeps the USB print enable state as serialized text ("On" or "Off") together with a Boolean view
' that XmlSerializer ignores. Copy and Equals use the raw text, while IsEnable converts to and
' from it. A new instance starts at "Off".
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter

    '==========================================================================
    '[クラス概要]
    '  USB印刷クラス
    '===========================================================================
    <Serializable()> _
    Public Class CUsbPrint


#Region " Member "
        Private myEnable As String
#End Region

#Region " Constants "
        '-------------------------------------------------------------------------
        ' 定数定義
        '-------------------------------------------------------------------------

        Private Const FUNC_STAUS_ON As String = "On"
        Private Const FUNC_STAUS_OFF As String = "Off"

#End Region

#Region " Constractor "
        '-------------------------------------------------------------------------
        ' コンストラクタ
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' USB印刷クラスをインスタンス化する
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Starting at "Off" makes IsEnable read False on a new instance. An empty string here
            ' would read True under the getter's rule.
            Me.myEnable = CUsbPrint.FUNC_STAUS_OFF

        End Sub

#End Region

#Region " Property "
        '-------------------------------------------------------------------------
        ' 公開プロパティ
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' 有効、無効を設定する
        ''' </summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal value As String)
                Me.myEnable = value
            End Set
        End Property

#End Region

#Region " Function "
        '-------------------------------------------------------------------------
        ' 公開関数
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' インスタンスのコピーを作成する
        ''' </summary>
        Public Function Copy() As CUsbPrint
            Dim instance As New CUsbPrint
            With instance
                .Enable = Me.Enable
            End With

            Return instance
        End Function


        ''' <summary>
        ''' Compares the raw text with ordinal, case-sensitive equality. objInfo and Enable must not
        ''' be Nothing, or a NullReferenceException is raised.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CUsbPrint) As Boolean
            With objInfo
                If Enable.Equals(.Enable) = False Then Return False
            End With

            Return True
        End Function

#End Region

#Region " Parameter "
        '-------------------------------------------------------------------------
        ' パラメータ
        '-------------------------------------------------------------------------

        ''' <summary>
        ''' USB印刷の有効/無効 を取得する
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' The test is against "Off", not "On", so any other text reads as enabled,
                ' including "" and Nothing. This is the reverse of the empty-means-disabled rule
                ' in CUsbList.
                If Me.myEnable = CUsbPrint.FUNC_STAUS_OFF Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Always stores one of the two constants, so a value set here reads back exactly.
                If value = True Then
                    Me.myEnable = CUsbPrint.FUNC_STAUS_ON
                Else
                    Me.myEnable = CUsbPrint.FUNC_STAUS_OFF
                End If
            End Set
        End Property
#End Region

    End Class

End Namespace
