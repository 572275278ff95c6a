' Pairs the number of program keys per page, kept as text, with the list of program page names,
' and copies or compares both together. Copy deep-copies the list through
' CProgramPageNameList.Copy. Equals delegates the list comparison, which is order-sensitive.
Option Explicit On 
Imports System.Xml.Serialization

Namespace Address.Parameter


    ''' <summary>
    ''' プログラム頁名称情報を管理するクラス
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CProgramPageNameInf

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' The key count is kept as text with an empty default; it is compared ordinally and not
        ''' parsed here.
        ''' </summary>
        Private myProgramKeyPerPage As String = ""
        ''' <summary>頁ごとのプログラムキー数を取得または設定します</summary>
        Public Property ProgramKeyPerPage() As String
            Get
                Return myProgramKeyPerPage
            End Get
            Set(ByVal Value As String)
                myProgramKeyPerPage = Value
            End Set
        End Property

        ''' <summary>
        ''' Created with the object, so Copy and Equals can use it without a null check.
        ''' </summary>
        Private myProgramPageNameList As New CProgramPageNameList
        ''' <summary>プログラム頁名称(リスト)を取得または設定します</summary>
        Public Property ProgramPageNameList() As CProgramPageNameList
            Get
                Return myProgramPageNameList
            End Get
            Set(ByVal Value As CProgramPageNameList)
                myProgramPageNameList = Value
            End Set
        End Property
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しいプログラム頁名称情報を管理するクラスのインスタンス</returns>
        Public Function Copy() As CProgramPageNameInf
            Dim wkObj As New CProgramPageNameInf
            With wkObj
                .ProgramKeyPerPage = ProgramKeyPerPage
                ' The list copy holds copies of each element, so editing page names in the result
                ' leaves this instance unchanged.
                .ProgramPageNameList = ProgramPageNameList.Copy()
            End With
            Return wkObj
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">プログラム頁名称情報を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CProgramPageNameInf) As Boolean
            With objInfo
                If Not ProgramKeyPerPage.Equals(.ProgramKeyPerPage) Then Return False
                ' Two lists holding the same names in a different order are not equal.
                If Not ProgramPageNameList.Equals(.ProgramPageNameList) Then Return False
            End With
            Return True
        End Function
#End Region

    End Class

End Namespace
