' Wraps a single string setting, stored under the XML type name RealTwainDefault, with Copy and
' Equals that work on that one value. A fresh instance holds an empty string.
Option Strict On
Imports System
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    <XmlType("RealTwainDefault")> _
    Public Class CRealTwainDefault

#Region " Field "

        ''' <summary>
        ''' The value is kept as text and never parsed here, so a non-numeric timeout passes through
        ''' Copy and Equals unchanged.
        ''' </summary>
        Private myPanelLockTimeOut As String

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]Panel Lock Time Out
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PanelLockTimeOut() As String
            Get
                Return myPanelLockTimeOut
            End Get
            Set (ByVal Value As String)
                myPanelLockTimeOut = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            Me.myPanelLockTimeOut = ""
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CRealTwainDefault

            Dim objNew As New CRealTwainDefault
            With objNew

                ' Sharing the immutable string is enough to make the copy independent of later
                ' assignments to this instance.
                .PanelLockTimeOut = Me.PanelLockTimeOut

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CRealTwainDefault) As Boolean

            With objInfo

                ' The comparison is ordinal and case-sensitive. objInfo must not be Nothing, or
                ' the member access throws NullReferenceException.
                If Not Me.PanelLockTimeOut.Equals(.PanelLockTimeOut) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
