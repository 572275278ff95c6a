' Pairs a name with an address as two strings that start empty. Copy duplicates them, and Equals
' compares both texts ordinally, returning False at the first difference.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' 機器名称･Webサーバアドレス取得先設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CDeviceNameAddrSetting
        '名称
        Private myName As String
        ''' <summary>アドレス</summary>
        Private myAddress As String

        Public Property Name() As String
            Set(ByVal value As String)
                Me.myName = value
            End Set
            Get
                Return Me.myName
            End Get
        End Property

        Public Property Address() As String
            Set(ByVal value As String)
                Me.myAddress = value
            End Set
            Get
                Return Me.myAddress
            End Get
        End Property

        Public Sub New()
            Me.myName = ""
            Me.myAddress = ""
        End Sub

        ''' <summary>
        ''' Strings are immutable, so the copy is independent of this object.
        ''' </summary>
        Public Function Copy() As CDeviceNameAddrSetting
            Dim mySelf As CDeviceNameAddrSetting
            mySelf = New CDeviceNameAddrSetting

            With mySelf
                .Name = Me.Name
                .Address = Me.Address
            End With
            Copy = mySelf
        End Function

        ''' <summary>
        ''' Both fields here and both in objInfo must be non-Nothing; the comparison is
        ''' case-sensitive, so "Host" and "host" differ.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CDeviceNameAddrSetting) As Boolean
            With objInfo
                If (Me.Name.Equals(.Name) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Address.Equals(.Address) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With
            Equals = True
        End Function
    End Class
End Namespace
