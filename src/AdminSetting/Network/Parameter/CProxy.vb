' Holds proxy settings (server address, port number, user name, password and the AddressNotUsed
' text) as strings. Copy produces a separate instance, and Equals compares all five fields. Unlike
' the other classes in this namespace it has no XmlType attribute, so XmlSerializer would use the
' class name CProxy for it.
Namespace AdminSetting.Network.Parameter
    Public Class CProxy

#Region "Member"
        Private myServerAddress As String = ""
        ''' <summary>
        ''' The port is kept as text with no range check, so "8080" and " 8080" are different values
        ''' to Equals.
        ''' </summary>
        Private myPortNo As String = ""
        Private myUserName As String = ""
        Private myPassword As String = ""
        ''' <summary>
        ''' The value is kept as one string; nothing here splits or checks its content.
        ''' </summary>
        Private myAddressNotUsed As String = ""
#End Region

#Region "Property"
        Public Property ServerAddress() As String
            Get
                Return myServerAddress
            End Get
            Set(ByVal value As String)
                myServerAddress = value
            End Set
        End Property

        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal value As String)
                myPortNo = value
            End Set
        End Property

        Public Property UserName() As String
            Get
                Return myUserName
            End Get
            Set(ByVal value As String)
                myUserName = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal value As String)
                myPassword = value
            End Set
        End Property

        Public Property AddressNotUsed() As String
            Get
                Return myAddressNotUsed
            End Get
            Set(ByVal value As String)
                myAddressNotUsed = value
            End Set
        End Property
#End Region

#Region "Methods"
        ''' <summary>
        ''' Set Item
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
#End Region

#Region "Function"
        'コピー
        Public Function Copy() As CProxy
            'クラスのインスタンスを作成
            Dim objInfo As New CProxy
            ' All fields are strings, so the copy shares nothing that can be changed through it.
            With objInfo
                .ServerAddress = Me.ServerAddress
                .PortNo = Me.PortNo
                .UserName = Me.UserName
                .Password = Me.Password
                .AddressNotUsed = Me.AddressNotUsed
            End With
            'オブジェクト参照を返す
            Return objInfo
        End Function

        'プロパティ値が同等かをチェック
        Public Overloads Function Equals(ByVal objInfo As CProxy) As Boolean
            ' The argument must not be Nothing. Fields are compared ordinally in declaration
            ' order, and the first mismatch returns False.
            With objInfo
                If Not Me.ServerAddress.Equals(.ServerAddress) Then
                    Return False
                End If
                If Not Me.PortNo.Equals(.PortNo) Then
                    Return False
                End If
                If Not Me.UserName.Equals(.UserName) Then
                    Return False
                End If
                If Not Me.Password.Equals(.Password) Then
                    Return False
                End If
                If Not Me.AddressNotUsed.Equals(.AddressNotUsed) Then
                    Return False
                End If
            End With
            ' Reached only when all five fields match.
            Return True
        End Function
#End Region

    End Class
End Namespace
