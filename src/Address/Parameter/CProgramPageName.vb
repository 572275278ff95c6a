' Describes one program page name entry: an index, a name, an entry flag kept as "True"/"False"
' text for XML, and an edit flag from CEnumDefine.EEditFlag. The edit flag drives the state
' queries: IsEntryByFlag, IsEdited and IsError each map flag values to a Boolean, and IsExist
' combines the first and the last. Copy carries all four members, but Equals compares only index,
' name and entry, so two objects that differ only in edit flag are equal. SetDefault and ClearData
' clear different subsets of the data.
Option Explicit On 
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common

Namespace Address.Parameter


    ''' <summary>
    ''' プログラム頁名称 を管理するクラス
    ''' </summary>
    <XmlType(Namespace:="DataObjectV42.Device.Address.Parameter")> _
    Public Class CProgramPageName

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()

        End Sub
#End Region


#Region "プロパティ"
        ''' <summary>
        ''' Index is kept as text; Add and Insert in CProgramPageNameList do not set it, so it does
        ''' not follow the object's list position.
        ''' </summary>
        Private myIndex As String = ""
        ''' <summary>
        ''' インデックス
        ''' </summary>
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        Private myName As String = ""
        ''' <summary>
        ''' プログラムページ名称
        ''' </summary>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property

        ''' <summary>
        ''' Starts as "False"; IsEntry reads and writes it through CBool and CStr.
        ''' </summary>
        Private myEntry As String = CStr(False)
        ''' <summary>エントリー状態を取得または設定します</summary>
        Public Property Entry() As String
            Get
                Return myEntry
            End Get
            Set(ByVal Value As String)
                myEntry = Value
            End Set
        End Property

        ''' <summary>
        ''' New objects start as NotRegistered, which IsEntryByFlag, IsEdited and IsError all treat
        ''' as false.
        ''' </summary>
        Private myEditFlag As CEnumDefine.EEditFlag = CEnumDefine.EEditFlag.NotRegistered
        ''' <summary>編集フラグを取得または設定します</summary>
        Public Property EditFlag() As CEnumDefine.EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal Value As CEnumDefine.EEditFlag)
                myEditFlag = Value
            End Set
        End Property

#End Region

#Region "Copy"
        ''' <summary>
        ''' プログラム頁名称　を管理するクラスのインスタンスを生成します.
        ''' </summary>
        ''' <returns>プログラム頁名称　インスタンス</returns>
        Public Function Copy() As CProgramPageName
            Dim wkObj As New CProgramPageName
            With wkObj
                .Index = Index
                .Name = Name
                .Entry = Entry
                ' EditFlag is copied even though Equals ignores it, so a copy keeps the edit state
                ' as well as the data.
                .EditFlag = EditFlag
            End With
            Return wkObj
        End Function
#End Region


#Region "Equals"
        ''' <summary>
        ''' オブジェクトの内容を比較します.
        ''' </summary>
        ''' <param name="objInfo">プログラム頁名称　インスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CProgramPageName) As Boolean
            With objInfo
                If Not Index.Equals(.Index) Then Return False
                If Not Name.Equals(.Name) Then Return False
                ' Entry is compared as a Boolean, so "True" and "true" match, and text that CBool
                ' cannot convert throws InvalidCastException. EditFlag is not compared.
                If Not IsEntry.Equals(.IsEntry) Then Return False
            End With
            Return True
        End Function
#End Region


#Region "SetDefault"
        ''' <summary>
        ''' 指定されたオブジェクトが持つプロパティに対して、工場出荷値を設定します.
        ''' </summary>
        ''' <param name="_DoInit">default=true:初期値設定する </param>
        Public Sub SetDefault(ByVal _DoInit As Boolean)
            ' With _DoInit False, the index and edit flag are kept and only the name and entry are
            ' cleared. With True, all four return to their initial values.
            If _DoInit Then
                myIndex = ""
                myEditFlag = CEnumDefine.EEditFlag.NotRegistered
            End If

            myEntry = CStr(False)
            myName = ""

        End Sub
#End Region

#Region "IsEntryByFlag"
        ''' <summary>
        ''' 指定されたオブジェクトの編集フラグに従って、エントリーの有無を返します.
        ''' </summary>
        ''' <returns>指定されたオブジェクトの編集フラグに従い、エントリーされている場合は true、それ以外の場合は False。</returns>
        Public Function IsEntryByFlag() As Boolean

            ' True only when the flag is Modified, Appended or Registered and IsEntry is also
            ' true. Deleted, NotRegistered and any other flag fall through to False. Example:
            ' Registered with Entry "False" gives False.
            Select Case myEditFlag
                Case CEnumDefine.EEditFlag.Modified, CEnumDefine.EEditFlag.Appended, CEnumDefine.EEditFlag.Registered
                    If IsEntry Then Return True
                Case CEnumDefine.EEditFlag.Deleted
                Case CEnumDefine.EEditFlag.NotRegistered
            End Select

            Return False

        End Function
#End Region

#Region "IsEdited"
        ''' <summary>
        ''' 指定されたオブジェクトが編集されている場合には真を返します.
        ''' </summary>
        ''' <returns>指定されたオブジェクトが編集されている場合は true、それ以外の場合は False。</returns>
        Public Function IsEdited() As Boolean

            ' Modified, Appended and Deleted count as edits; Registered, NotRegistered and the
            ' error flags do not.
            Select Case myEditFlag
                Case CEnumDefine.EEditFlag.Modified, CEnumDefine.EEditFlag.Appended, CEnumDefine.EEditFlag.Deleted
                    Return True
                Case Else

            End Select

            Return False

        End Function
#End Region

#Region "IsError"
        ''' <summary>
        ''' 指定されたオブジェクトが エラー の場合には真を返します.
        ''' </summary>
        ''' <returns>指定されたオブジェクトが エラー の場合は true、それ以外の場合は False。</returns>
        Public Function IsError() As Boolean
            Select Case myEditFlag
                Case CEnumDefine.EEditFlag.OnError, CEnumDefine.EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select
        End Function
#End Region

#Region "IsExist"
        ''' <summary>
        ''' 指定されたオブジェクトが存在する時(エントリの有り無しだけに依りません)はtrueを返します.
        ''' </summary>
        ''' <returns>指定されたオブジェクトが存在する場合はtrue、それ以外の場合はfalse。</returns>
        Public Function IsExist() As Boolean
            ' Or evaluates both calls, and both only read state. Example: flag OnError with Entry
            ' "False" gives True through IsError, while Deleted with Entry "True" gives False.
            Return (IsEntryByFlag() Or IsError())
        End Function
#End Region

#Region "IsEntry"
        ''' <summary>
        ''' 指定されたオブジェクトがエントリーの場合には真を返します.
        ''' 編集操作中(フラグ)は判定されません.
        ''' </summary>
        <XmlIgnore()> Public Property IsEntry() As Boolean
            Get
                ' Throws InvalidCastException for text CBool cannot convert; numeric text
                ' converts, with zero giving False.
                Return CBool(myEntry)
            End Get
            Set(ByVal Value As Boolean)
                myEntry = CStr(Value)
            End Set
        End Property
#End Region

#Region "ClearData"
        ''' <summary>
        ''' 指定されたオブジェクトが持つ、データを消去します(エントリーは含まない)
        ''' </summary>
        Public Sub ClearData()
            ' Leaves Index, Entry and EditFlag unchanged, unlike SetDefault, which also resets the
            ' entry.
            Name = ""
        End Sub
#End Region

    End Class

End Namespace
