' Holds per-function access flags and administrator credentials kept with a device's management
' data. CAccessPermission pairs a CEnumDefine.EFunction with a granted flag,
' CAccessPermissionCollection is a typed list of them with lookup by function, and CAdminInfo
' stores a password with a save flag. Each type offers Copy, which builds a new object field by
' field, and a typed Equals that compares field values.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device
Namespace Global.DRADEVIO.bt.psa.v4.BackupV42.MfpData.DeviceManagement

    Public Class CAccessPermission
        ''' <summary>
        ''' An entry built with the empty constructor means BasicInfo with no permission.
        ''' </summary>
        Private myFunctionKind As CEnumDefine.EFunction = CEnumDefine.EFunction.BasicInfo
        Private myHavePermission As Boolean = False

        Public Property FunctionKind() As CEnumDefine.EFunction
            Get
                Return myFunctionKind
            End Get
            Set(ByVal Value As CEnumDefine.EFunction)
                myFunctionKind = Value
            End Set
        End Property

        Public Property HavePermission() As Boolean
            Get
                Return myHavePermission
            End Get
            Set(ByVal Value As Boolean)
                myHavePermission = Value
            End Set
        End Property

        ''' <summary>
        ''' Both fields are value types, so the copy shares nothing with the original.
        ''' </summary>
        Public Function Copy() As CAccessPermission
            Dim TmpDevInfo As New CAccessPermission

            With TmpDevInfo
                .FunctionKind = Me.FunctionKind
                .HavePermission = Me.HavePermission
            End With
            Return TmpDevInfo

        End Function

        ''' <summary>
        ''' This overload compares values but does not override Object.Equals, so IndexOf, Contains
        ''' and Remove on the collection still match by reference; objInfo must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CAccessPermission) As Boolean
            With objInfo
                If Not Me.FunctionKind.Equals(.FunctionKind) Then
                    Return False
                End If
                If Not Me.HavePermission.Equals(.HavePermission) Then
                    Return False
                End If
            End With

            Return True

        End Function

        '-------------------------------------------------
        'メソッド名：コンストラクタ
        '-------------------------------------------------
        Sub New()

        End Sub

        Sub New(ByVal _Function As CEnumDefine.EFunction, ByVal _permission As Boolean)
            myFunctionKind = _Function
            myHavePermission = _permission
        End Sub

    End Class

    Public Class CAccessPermissionCollection
        Inherits CollectionBase

        Public Default Property Item(ByVal index As Integer) As CAccessPermission
            Get
                ' An index outside 0 to Count-1 throws from the underlying list.
                Return CType(List(index), CAccessPermission)
            End Get
            Set(ByVal Value As CAccessPermission)
                List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CAccessPermission) As Integer
            Return (List.Add(value))
        End Function

        Public Function IndexOf(ByVal value As CAccessPermission) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CAccessPermission)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CAccessPermission)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CAccessPermission) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Each entry is copied with CAccessPermission.Copy in the same order, so changes to the
        ''' result never reach this collection's entries.
        ''' </summary>
        Public Function Copy() As CAccessPermissionCollection
            Dim RetAdminColl As New CAccessPermissionCollection
            Dim i As Int32

            For i = 0 To Me.Count - 1
                Call RetAdminColl.Add(Me.Item(i).Copy)
            Next

            Return RetAdminColl

        End Function

        ''' <summary>
        ''' Entries are compared pairwise by position, so the same permissions in another order
        ''' compare unequal; Nothing or a different Count returns False at once.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CAccessPermissionCollection) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If
            If (objInfo.Count <> Me.Count) Then
                Return False
            End If

            Dim i As Int32

            For i = 0 To Me.Count - 1
                If (Not objInfo.Item(i).Equals(Me.Item(i))) Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' Returns the first entry whose FunctionKind matches, the stored object itself rather than
        ''' a copy, or Nothing when none matches.
        ''' </summary>
        Public Property ItemByFunction(ByVal _Function As CEnumDefine.EFunction) As CAccessPermission
            Get
                Dim i As Int32
                For i = 0 To Me.Count - 1
                    If Me.Item(i).FunctionKind = _Function Then
                        Return Me.Item(i)
                    End If
                Next
                Return Nothing
            End Get
            Set(ByVal Value As CAccessPermission)
                ' Every entry with Value's FunctionKind is replaced by its own copy of Value; when
                ' none matches nothing is added, so the Count never changes here, and Value must
                ' not be Nothing.
                Dim i As Int32
                For i = 0 To Me.Count - 1
                    If Me.Item(i).FunctionKind = Value.FunctionKind Then
                        Me.Item(i) = Value.Copy
                    End If
                Next
            End Set
        End Property

    End Class

    ''' <summary>
    ''' 管理者認証
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CAdminInfo
        Private mySavePassword As Boolean = False
        Private myPassword As String = ""


        ''' <summary>
        ''' パスワードを保存するかどうか
        ''' </summary>
        ''' <remarks></remarks>
        Public Property SavePassword() As Boolean
            Get
                Return mySavePassword
            End Get
            Set(ByVal Value As Boolean)
                mySavePassword = Value
            End Set
        End Property

        ''' <summary>
        ''' パスワード
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property

        ''' <summary>
        ''' Password is a string, so the copy refers to the same immutable value.
        ''' </summary>
        Public Function Copy() As CAdminInfo
            Dim TmpDevInfo As New CAdminInfo

            With TmpDevInfo
                .SavePassword = Me.SavePassword
                .Password = Me.Password
            End With
            Return TmpDevInfo

        End Function

        ''' <summary>
        ''' objInfo must not be Nothing; Password uses ordinal, case-sensitive String.Equals, so a
        ''' Nothing Password on this side throws.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CAdminInfo) As Boolean
            With objInfo
                If Not Me.SavePassword.Equals(.SavePassword) Then
                    Return False
                End If
                If Not Me.Password.Equals(.Password) Then
                    Return False
                End If
            End With

            Return True

        End Function

        '-------------------------------------------------
        'メソッド名：コンストラクタ
        '-------------------------------------------------
        Sub New()

        End Sub

    End Class


End Namespace
