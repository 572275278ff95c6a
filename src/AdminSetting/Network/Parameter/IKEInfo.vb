' Describes IKE entries, and a list of them, for XML serialization. CIkeInfo keeps an index, a
' registration flag and two algorithm choices as strings, and IsEntry turns the registration text
' into a Boolean. CIkeInfoList wraps CollectionBase to hold CIkeInfo items in order. Its Copy
' copies each item through CIkeInfo.Copy, and its Equals walks both lists position by position
' with CIkeInfo.Equals. Its IsEnable reports whether any entry is registered.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CIkeInfo
Namespace AdminSetting.Network.Parameter


    ''' <summary>
    ''' IKE情報を格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("IkeInfo")> _
    Public Class CIkeInfo
        '機能： Index
        '　型： String
        '　数： 1
        '　範囲：0
        Private myIndex As String = ""


        '機能： 登録/未登録
        '　型： Boolean
        '　数： 1
        Private myEntry As String = CStr(False)

        ''' <summary>
        '機能：暗号化アルゴリズム
        '型： String
        '数： 1
        '範囲：["無効", "DES-CBC", "3DES-CBC"]
        ''' </summary>
        ''' <remarks></remarks>
        Private myEncryptionAlgorithm As String = EncryptionAlgorithm_Off
        ''' <summary>
        ''' Values for EncryptionAlgorithm; new entries start at Off, and the setter stores whatever
        ''' text it is given.
        ''' </summary>
        Public Const EncryptionAlgorithm_Off As String = "Off"
        Public Const EncryptionAlgorithm_DesCbc As String = "Des_Cbc"
        Public Const EncryptionAlgorithm_3DesCbc As String = "3Des_Cbc"
        ''' <summary>
        '機能：認証アルゴリズム
        '型： String
        '数： 1
        '範囲：["無効", "MD5", "SHA-1"]
        ''' </summary>
        ''' <remarks></remarks>
        Private myAuthenticationAlgorithm As String = AuthenticationAlgorithm_Off
        ''' <summary>
        ''' Values for AuthenticationAlgorithm, which defaults to Off. Equals compares it as exact
        ''' text, so Md5 and MD5 count as different.
        ''' </summary>
        Public Const AuthenticationAlgorithm_Off As String = "Off"
        Public Const AuthenticationAlgorithm_Md5 As String = "Md5"
        Public Const AuthenticationAlgorithm_Sha1 As String = "Sha1"

        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        Public Property Entry() As String
            Get
                Return myEntry
            End Get
            Set(ByVal Value As String)
                myEntry = Value
            End Set
        End Property

        Public Property EncryptionAlgorithm() As String
            Get
                Return myEncryptionAlgorithm
            End Get
            Set(ByVal Value As String)
                myEncryptionAlgorithm = Value
            End Set
        End Property

        Public Property AuthenticationAlgorithm() As String
            Get
                Return myAuthenticationAlgorithm
            End Get
            Set(ByVal Value As String)
                myAuthenticationAlgorithm = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CIkeInfo
            Dim objInfo As New CIkeInfo
            With objInfo
                .Index = Index
                .Entry = Entry
                .EncryptionAlgorithm = EncryptionAlgorithm
                .AuthenticationAlgorithm = AuthenticationAlgorithm
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' Compares all four properties with ordinal String.Equals and stops at the first
        ''' difference, and objInfo must not be Nothing. Because this is an overload, the list's
        ''' IndexOf, Contains and Remove do not use it.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIkeInfo) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then
                    Return False
                End If
                If Me.Entry.Equals(.Entry) = False Then
                    Return False
                End If
                If Me.EncryptionAlgorithm.Equals(.EncryptionAlgorithm) = False Then
                    Return False
                End If
                If Me.AuthenticationAlgorithm.Equals(.AuthenticationAlgorithm) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' Left out of the XML. The getter applies CBool to Entry, so Entry must hold text such as
        ''' "True" or "False", and the setter writes CStr of the value back.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEntry() As Boolean
            Get
                Return CBool(myEntry)
            End Get
            Set(ByVal Value As Boolean)
                myEntry = CStr(Value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' IKE情報のリストを格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("IkeInfoList")> _
    Public Class CIkeInfoList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Add and Insert in this class do not check this limit, so any cap of 4 entries is left to
        ''' the code that fills the list.
        ''' </summary>
        Public Const MAX_COUNT As Integer = 4

        Public Sub New()

        End Sub


        ''' <summary>
        ''' Casts the stored object back to CIkeInfo. An index outside 0 to Count-1 raises an
        ''' ArgumentOutOfRangeException from the underlying list.
        ''' </summary>
        Public Default Property Item(ByVal index As Integer) As CIkeInfo
            Get
                Return CType(List(index), CIkeInfo)
            End Get
            Set(ByVal Value As CIkeInfo)
                List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CIkeInfo) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' The underlying list matches items with Object.Equals, which CIkeInfo does not override.
        ''' IndexOf, Contains and Remove therefore find only the same instance, not an equal copy.
        ''' </summary>
        Public Function IndexOf(ByVal value As CIkeInfo) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CIkeInfo)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CIkeInfo)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CIkeInfo) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Each item is copied, so editing the result leaves this list's items untouched, and an
        ''' empty list gives an empty copy.
        ''' </summary>
        Public Function Copy() As CIkeInfoList
            Dim target As New CIkeInfoList
            For i As Integer = 0 To Count - 1
                target.Add(Me.Item(i).Copy)
            Next
            Return target
        End Function

        ''' <summary>
        ''' Order matters: two lists holding the same two entries in swapped positions compare
        ''' unequal. Nothing gives False, and a count mismatch returns before any item is compared.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIkeInfoList) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Count Then
                Return False
            End If

            For i As Integer = 0 To Count - 1
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next
            Return True
        End Function

        ''' <summary>
        ''' Returns True as soon as one item's IsEntry is True. An empty list, or one with no
        ''' registered entry, returns False.
        ''' </summary>
        Public Function IsEnable() As Boolean
            For i As Integer = 0 To Count - 1
                If Me.Item(i).IsEntry = True Then
                    Return True
                End If
            Next
            Return False
        End Function
    End Class
End Namespace
