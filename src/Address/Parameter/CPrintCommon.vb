' Gathers shared print settings: copies, paper source and duplex mode as text, plus a nested
' COutputTrayInfo and CSort. Copy duplicates the nested objects through their own Copy and takes
' the strings directly. Equals checks the same five members in the same order and returns at the
' first difference. The class has no SetDefault, so the only defaults are the empty strings and
' fresh nested objects from the field initialisers.
Option Explicit On 
Imports System.Xml.Serialization


Namespace Address.Parameter

    ''' <summary>
    ''' 共通する機能情報を管理するクラス
    ''' </summary>
    <XmlType("PrintCommon")> _
    Public Class CPrintCommon

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' The copy count is kept as text with an empty default; nothing in this class parses or
        ''' range-checks it.
        ''' </summary>
        Private myCopies As String = ""
        ''' <summary>枚数を取得または設定します</summary>
        Public Property Copies() As String
            Get
                Return myCopies
            End Get
            Set(ByVal Value As String)
                myCopies = Value
            End Set
        End Property

        Private myPaperSource As String = ""
        ''' <summary>排紙先を取得または設定します</summary>
        Public Property PaperSource() As String
            Get
                Return myPaperSource
            End Get
            Set(ByVal Value As String)
                myPaperSource = Value
            End Set
        End Property

        ''' <summary>
        ''' Created with the object so Copy and Equals can call into it; replacing it with Nothing
        ''' makes both throw.
        ''' </summary>
        Private myOutputTrayInfo As New COutputTrayInfo
        ''' <summary>印刷先情報を取得または設定します</summary>
        Public Property OutputTrayInfo() As COutputTrayInfo
            Get
                Return myOutputTrayInfo
            End Get
            Set(ByVal value As COutputTrayInfo)
                myOutputTrayInfo = value
            End Set
        End Property

        Private myDuplexMode As String = ""
        ''' <summary>両面印刷を取得または設定します</summary>
        Public Property DuplexMode() As String
            Get
                Return myDuplexMode
            End Get
            Set(ByVal Value As String)
                myDuplexMode = Value
            End Set
        End Property

        Private mySort As New CSort
        ''' <summary>ソートを取得または設定します</summary>
        Public Property Sort() As CSort
            Get
                Return mySort
            End Get
            Set(ByVal Value As CSort)
                mySort = Value
            End Set
        End Property
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しい共通印刷情報を管理するクラスのインスタンス</returns>
        Public Function Copy() As CPrintCommon
            Dim wkObj As New CPrintCommon
            With wkObj
                .Copies = Copies
                .PaperSource = PaperSource
                ' Nested objects are copied rather than shared, so changing the copy's tray or
                ' sort settings leaves this instance unchanged.
                .OutputTrayInfo = OutputTrayInfo.Copy()
                .DuplexMode = DuplexMode
                .Sort = Sort.Copy()
            End With
            Return wkObj
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        '''  オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">共通印刷情報を管理するクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CPrintCommon) As Boolean
            With objInfo
                ' Ordinal comparison; objInfo and the string properties must be non-Nothing.
                If Not Copies.Equals(.Copies) Then Return False
                If Not PaperSource.Equals(.PaperSource) Then Return False
                ' Delegates to COutputTrayInfo.Equals, which compares the auto value and the tray
                ' identifier.
                If Not OutputTrayInfo.Equals(.OutputTrayInfo) Then Return False
                If Not DuplexMode.Equals(.DuplexMode) Then Return False
                If Not Sort.Equals(.Sort) Then Return False
            End With
            Return True
        End Function
#End Region

    End Class

End Namespace
