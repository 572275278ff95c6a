' Holds one indexed prefix string together with an EEditFlag edit state. Copy carries the edit
' state, but Equals compares only Index and Prefix, so entries with the same text are equal
' whatever their edit state. IsEdited and IsError sort the edit state into two disjoint groups.
' The collection class queries these two methods on each entry in turn.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.Common.CEnumDefine


Namespace AdminSetting.Permanent.Parameter

    ''' <summary>
    ''' XmlSerializer writes this type under the name PrefixInfo instead of the class name.
    ''' </summary>
    <XmlTypeAttribute(TypeName:="PrefixInfo")> _
    Public Class CPrefixSetting
        Private myIndex As String = ""
        Private myPrefix As String = ""

        ''' <summary>
        ''' A new entry starts as NotRegistered, for which both IsEdited and IsError return False.
        ''' </summary>
        Private myEditFlag As EEditFlag = EEditFlag.NotRegistered

        Public Property Index() As String
            Get
                Return Me.myIndex
            End Get
            Set(ByVal Value As String)
                Me.myIndex = Value
            End Set
        End Property

        Public Property Prefix() As String
            Get
                Return Me.myPrefix
            End Get
            Set(ByVal Value As String)
                Me.myPrefix = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored without any transition rules; callers set the flag directly.
        ''' </summary>
        Public Property EditFlag() As EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal value As EEditFlag)
                myEditFlag = value
            End Set
        End Property

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' コピー生成
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPrefixSetting

            Dim objInfo As New CPrefixSetting
            With objInfo
                .Index = Me.Index
                .Prefix = Me.Prefix
                .EditFlag = Me.EditFlag
            End With
            Copy = objInfo
        End Function


        ''' <summary>
        ''' 内容比較
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CPrefixSetting) As Boolean
            With objInfo
                ' EditFlag is not compared, so only the two strings decide equality, ordinally and
                ' case-sensitively.
                If Me.Index.Equals(.Index) = False Then Return False
                If Me.Prefix.Equals(.Prefix) = False Then Return False
            End With
            Equals = True
        End Function


#End Region

        ''' <summary>登録値が編集されていれば真</summary>
        Public Function IsEdited() As Boolean
            Select Case myEditFlag
                ' Modified, Appended and Deleted count as edits. NotRegistered, the error states
                ' and any other flag value fall to Case Else and return False.
                Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Deleted
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>エラーがあれば真</summary>
        ''' <remarks></remarks>
        Public Function IsError() As Boolean
            Select Case myEditFlag
                ' Both error states count. These states are not among the ones IsEdited accepts,
                ' so an entry in error never reports as edited.
                Case EEditFlag.OnError, EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' 値をクリアする
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub ClearData()
            ' Only Prefix is emptied. Index and EditFlag keep their values, so clearing does not
            ' change the entry's edit state.
            Me.Prefix = ""
        End Sub
    End Class
End Namespace
