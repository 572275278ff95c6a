' Holds the reference permission for a function as three text values: a mode saying whether access
' is set by level or by group, a group number and a permitted level. Public constants name the
' mode values and the defaults. Both the field initialisers and SetDefault use these constants, so
' new and reset objects hold the same values. Copy and Equals cover all three fields.
Option Explicit On 
Imports System.Xml.Serialization

Namespace Address.Parameter

    ''' <summary>
    ''' 機能に対する使用権限を管理するクラス
    ''' </summary>
    <XmlType("ReferLicence")> _
    Public Class CReferLicence

#Region "定数"
        ''' <summary>Levelで参照権限設定(レベル指定)を行う場合</summary>
        Public Const ComUseReferLicenceLevel As String = "Level"
        ''' <summary>Levelで参照権限設定(グループ指定)を行う場合</summary>
        Public Const ComUseReferLicenceGroup As String = "Group"

        ''' <summary>グループ番号(デフォルト)</summary>
        Public Const ComReferGroupNoDef As String = "1"
        ''' <summary>許可レベル(デフォルト)</summary>
        Public Const ComReferPossibleLevelDef As String = "0"
#End Region

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' Meant to hold ComUseReferLicenceLevel or ComUseReferLicenceGroup, with level as the
        ''' default, though the setter accepts any text. The group number and the level are both
        ''' stored whichever mode is chosen.
        ''' </summary>
        Private myUseReferLicence As String = ComUseReferLicenceLevel
        ''' <summary>Levelで参照権限設定(グループ指定)を行うかを取得または設定します</summary>
        Public Property UseReferLicence() As String
            Get
                Return myUseReferLicence
            End Get
            Set(ByVal Value As String)
                myUseReferLicence = Value
            End Set
        End Property

        ''' <summary>
        ''' Group number and level are numbers kept as text; nothing in this class parses or
        ''' range-checks them.
        ''' </summary>
        Private myReferGroupNo As String = ComReferGroupNoDef
        ''' <summary>参照権限としてのグループ番号を取得または設定します</summary>
        Public Property ReferGroupNo() As String
            Get
                Return myReferGroupNo
            End Get
            Set(ByVal Value As String)
                myReferGroupNo = Value
            End Set
        End Property

        Private myReferPossibleLevel As String = ComReferPossibleLevelDef
        ''' <summary>参照権限としての許可レベルを取得または設定します</summary>
        Public Property ReferPossibleLevel() As String
            Get
                Return myReferPossibleLevel
            End Get
            Set(ByVal Value As String)
                myReferPossibleLevel = Value
            End Set
        End Property
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しい機能に対する使用権限を管理するクラスのインスタンス</returns>
        Public Function Copy() As CReferLicence
            ' All three fields are strings, so a field-by-field copy is independent of this
            ' object.
            Dim wkObj As New CReferLicence
            With wkObj
                .UseReferLicence = UseReferLicence
                .ReferGroupNo = ReferGroupNo
                .ReferPossibleLevel = ReferPossibleLevel
            End With
            Return wkObj
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">機能に対する使用権限を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CReferLicence) As Boolean
            With objInfo
                ' Ordinal comparison, so a level written "00" differs from "0"; objInfo must not
                ' be Nothing.
                If Not UseReferLicence.Equals(.UseReferLicence) Then Return False
                If Not ReferGroupNo.Equals(.ReferGroupNo) Then Return False
                If Not ReferPossibleLevel.Equals(.ReferPossibleLevel) Then Return False
            End With
            Return True
        End Function
#End Region

#Region "SetDefault"
        ''' <summary>
        '''デフォルト設定をします
        ''' </summary>
        Public Sub SetDefault()
            ' Restores the constant defaults by writing the fields directly.
            myUseReferLicence = ComUseReferLicenceLevel
            myReferGroupNo = ComReferGroupNoDef
            myReferPossibleLevel = ComReferPossibleLevelDef
        End Sub
#End Region

    End Class

End Namespace
