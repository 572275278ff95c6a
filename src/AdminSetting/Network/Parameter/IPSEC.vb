' Models IPsec settings as nested serializable objects. CIpsec holds an on/off switch plus IKE,
' security-association and peer-address sections, and CIpsecSa holds a list of SA entries and a
' lifetime value. CIpsecSaInfo is one SA entry, and CIpsecSaInfoList is the ordered collection of
' entries. Copy at each level calls Copy on the level below, so copying a CIpsec duplicates the
' tree down to the individual entries, and Equals follows the same tree. The list adds checks for
' whether any entry is registered and whether more than one registered entry uses Esp_Ah.
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter.CIpsec

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' IPSEC情報を格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("Ipsec")> _
    Public Class CIpsec
        '機能： 
        '　型： Boolean
        '　数： 1
        Private myEnable As String = Enable_On
        ''' <summary>
        ''' Enable is stored as On/Off text, unlike the True/False text of the Entry flags in this
        ''' file, and IsEnable translates between the two forms. The default is On.
        ''' </summary>
        Private Const Enable_On As String = "On"
        Private Const Enable_Off As String = "Off"

        ''' <summary>
        ''' Each section is created along with the object, so a new CIpsec has non-Nothing sections
        ''' for Copy and Equals to call into.
        ''' </summary>
        Private myIke As New CIke
        Private myIpsecSa As New CIpsecSa
        Private myCorrespondencePartAddress As New CCorrespondencePartAddress

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Public Property Ike() As CIke
            Get
                Return myIke
            End Get
            Set(ByVal Value As CIke)
                myIke = Value
            End Set
        End Property
        Public Property IpsecSa() As CIpsecSa
            Get
                Return myIpsecSa
            End Get
            Set(ByVal Value As CIpsecSa)
                myIpsecSa = Value
            End Set
        End Property
        Public Property CorrespondencePartAddress() As CCorrespondencePartAddress
            Get
                Return myCorrespondencePartAddress
            End Get
            Set(ByVal Value As CCorrespondencePartAddress)
                myCorrespondencePartAddress = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Enable is shared as an immutable string, while each section is replaced by its own Copy.
        ''' The result therefore shares no section object with this one.
        ''' </summary>
        Public Function Copy() As CIpsec
            Dim objInfo As New CIpsec
            With objInfo
                .Enable = Enable
                .Ike = Ike.Copy
                .IpsecSa = IpsecSa.Copy
                .CorrespondencePartAddress = CorrespondencePartAddress.Copy
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' Checks the switch first, then hands off to each section's Equals in the same order as
        ''' Copy. objInfo and all of its sections must be non-Nothing, because each call
        ''' dereferences them.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIpsec) As Boolean
            With objInfo
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If Me.Ike.Equals(.Ike) = False Then
                    Return False
                End If
                If Me.IpsecSa.Equals(.IpsecSa) = False Then
                    Return False
                End If
                If Me.CorrespondencePartAddress.Equals(.CorrespondencePartAddress) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' The getter is True only for the exact text On, so Off, an empty string or True all read
        ''' as False. The setter writes only On or Off, so going through it normalises Enable.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                If myEnable = Enable_On Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myEnable = Enable_On
                Else
                    myEnable = Enable_Off
                End If
            End Set
        End Property
    End Class

    ''' <summary>
    ''' SA情報を格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("IpsecSa")> _
    Public Class CIpsecSa

        ''' <summary>
        ''' Starts as an empty list, so a new CIpsecSa can be copied and compared without any
        ''' entries.
        ''' </summary>
        Private myIpsecSaInfoList As New CIpsecSaInfoList
        ''' <summary>
        ''' Kept as text and compared with String.Equals, so "3600" and "03600" are treated as
        ''' different values.
        ''' </summary>
        Private myScrapTime As String = "3600"
        Public Property IpsecSaInfoList() As CIpsecSaInfoList
            Get
                Return myIpsecSaInfoList
            End Get
            Set(ByVal Value As CIpsecSaInfoList)
                myIpsecSaInfoList = Value
            End Set
        End Property
        Public Property ScrapTime() As String
            Get
                Return myScrapTime
            End Get
            Set(ByVal Value As String)
                myScrapTime = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        ''' <summary>
        ''' The list is copied item by item through CIpsecSaInfoList.Copy, while ScrapTime is an
        ''' immutable string and is simply assigned.
        ''' </summary>
        Public Function Copy() As CIpsecSa
            Dim objInfo As New CIpsecSa
            With objInfo
                .IpsecSaInfoList = Me.IpsecSaInfoList.Copy
                .ScrapTime = Me.ScrapTime
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' The list comparison is order-sensitive and runs before ScrapTime, and objInfo must not
        ''' be Nothing. If objInfo's list is Nothing, the list's Equals returns False rather than
        ''' throwing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIpsecSa) As Boolean
            With objInfo
                If Me.IpsecSaInfoList.Equals(.IpsecSaInfoList) = False Then
                    Return False
                End If
                If Me.ScrapTime.Equals(.ScrapTime) = False Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class

    ''' <summary>
    ''' IPSEC情報を格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("IpsecSaInfo")> _
    Public Class CIpsecSaInfo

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
        '機能：セキュリティプロトコル
        '型： String
        '数： 1
        '範囲：["Off", "AH", "ESP","ESP+AH"]
        ''' </summary>
        ''' <remarks></remarks>
        Private mySecurityProtocol As String = SecurityProtocol_Off
        ''' <summary>
        ''' Values for SecurityProtocol, with Esp_Ah being the one that IsDuplicateEspAh counts. The
        ''' default is Off, and the setter accepts any text.
        ''' </summary>
        Public Const SecurityProtocol_Off As String = "Off"
        Public Const SecurityProtocol_Ah As String = "Ah"
        Public Const SecurityProtocol_Esp As String = "Esp"
        Public Const SecurityProtocol_EspAh As String = "Esp_Ah"
        ''' <summary>
        '機能：ESP暗号化アルゴリズム
        '型： String
        '数： 1
        '範囲：["Off", "DES-CBC", "3DES-CBC","AES-CBC","AES-CTR","NULL"]
        ''' </summary>
        ''' <remarks></remarks>
        Private myEspEncryptionAlgorithm As String = EspEncryptionAlgorithm_Off
        ''' <summary>
        ''' Values for EspEncryptionAlgorithm, which defaults to Off; nothing in this class ties
        ''' this choice to SecurityProtocol.
        ''' </summary>
        Public Const EspEncryptionAlgorithm_Off As String = "Off"
        Public Const EspEncryptionAlgorithm_DesCbc As String = "Des_Cbc"
        Public Const EspEncryptionAlgorithm_3DesCbc As String = "3Des_Cbc"
        Public Const EspEncryptionAlgorithm_AesCbc As String = "Aes_Cbc"
        Public Const EspEncryptionAlgorithm_AesCtr As String = "Aes_Ctr"
        Public Const EspEncryptionAlgorithm_EspNull As String = "Esp_Null"
        ''' <summary>
        '機能：ESP認証アルゴリズム
        '型： String
        '数： 1
        '範囲：["Off", "MD5", "SHA-1"]
        ''' </summary>
        ''' <remarks></remarks>
        Private myEspAuthAlgorithm As String = EspAuthAlgorithm_Off
        ''' <summary>
        ''' ESP authentication choices, which default to Off and are compared as exact text.
        ''' </summary>
        Public Const EspAuthAlgorithm_Off As String = "Off"
        Public Const EspAuthAlgorithm_Md5 As String = "Md5"
        Public Const EspAuthAlgorithm_Sha1 As String = "Sha1"
        ''' <summary>
        '機能：AH認証アルゴリズム
        '型： String
        '数： 1
        '範囲：["Off", "MD5", "SHA-1"]
        ''' </summary>
        ''' <remarks></remarks>
        Private myAhAuthAlgorithm As String = AhAuthAlgorithm_Off
        ''' <summary>
        ''' AH authentication choices, stored and compared the same way as the ESP ones.
        ''' </summary>
        Public Const AhAuthAlgorithm_Off As String = "Off"
        Public Const AhAuthAlgorithm_Md5 As String = "Md5"
        Public Const AhAuthAlgorithm_Sha1 As String = "Sha1"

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

        Public Property SecurityProtocol() As String
            Get
                Return mySecurityProtocol
            End Get
            Set(ByVal Value As String)
                mySecurityProtocol = Value
            End Set
        End Property

        Public Property EspEncryptionAlgorithm() As String
            Get
                Return myEspEncryptionAlgorithm
            End Get
            Set(ByVal Value As String)
                myEspEncryptionAlgorithm = Value
            End Set
        End Property

        Public Property EspAuthAlgorithm() As String
            Get
                Return myEspAuthAlgorithm
            End Get
            Set(ByVal Value As String)
                myEspAuthAlgorithm = Value
            End Set
        End Property
        Public Property AhAuthAlgorithm() As String
            Get
                Return myAhAuthAlgorithm
            End Get
            Set(ByVal Value As String)
                myAhAuthAlgorithm = Value
            End Set
        End Property

        Public Sub New()

        End Sub

        Public Function Copy() As CIpsecSaInfo
            Dim objInfo As New CIpsecSaInfo
            With objInfo
                .Index = Index
                .Entry = Entry
                .SecurityProtocol = SecurityProtocol
                .EspEncryptionAlgorithm = EspEncryptionAlgorithm
                .EspAuthAlgorithm = EspAuthAlgorithm
                .AhAuthAlgorithm = AhAuthAlgorithm
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' Compares the six properties in declaration order as ordinal strings and returns at the
        ''' first mismatch, and objInfo must not be Nothing. Because this is an overload,
        ''' CIpsecSaInfoList's IndexOf, Contains and Remove do not use it.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIpsecSaInfo) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then
                    Return False
                End If
                If Me.Entry.Equals(.Entry) = False Then
                    Return False
                End If
                If Me.SecurityProtocol.Equals(.SecurityProtocol) = False Then
                    Return False
                End If
                If Me.EspEncryptionAlgorithm.Equals(.EspEncryptionAlgorithm) = False Then
                    Return False
                End If
                If Me.EspAuthAlgorithm.Equals(.EspAuthAlgorithm) = False Then
                    Return False
                End If
                If Me.AhAuthAlgorithm.Equals(.AhAuthAlgorithm) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' Left out of the XML. CBool reads Entry, so Entry must be text that CBool accepts, and
        ''' setting writes "True" or "False".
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
    ''' IPSEC情報のリストを格納するためのクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType("IpsecSaInfoList")> _
    Public Class CIpsecSaInfoList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Add and Insert do not check this limit, so any cap of 8 SA entries depends on the code
        ''' that fills the list.
        ''' </summary>
        Public Const MAX_COUNT As Integer = 8

        Public Sub New()

        End Sub


        ''' <summary>
        ''' Casts each stored object back to CIpsecSaInfo, and an index outside 0 to Count-1 raises
        ''' an ArgumentOutOfRangeException.
        ''' </summary>
        Public Default Property Item(ByVal index As Integer) As CIpsecSaInfo
            Get
                Return CType(List(index), CIpsecSaInfo)
            End Get
            Set(ByVal Value As CIpsecSaInfo)
                List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As CIpsecSaInfo) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' Lookup uses Object.Equals, which is reference equality for these items, so only the same
        ''' instance is found.
        ''' </summary>
        Public Function IndexOf(ByVal value As CIpsecSaInfo) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CIpsecSaInfo)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CIpsecSaInfo)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CIpsecSaInfo) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Builds a new list of per-item copies in the same order.
        ''' </summary>
        Public Function Copy() As CIpsecSaInfoList
            Dim target As New CIpsecSaInfoList
            For i As Integer = 0 To Count - 1
                target.Add(Me.Item(i).Copy)
            Next
            Return target
        End Function

        ''' <summary>
        ''' Nothing or a different count returns False at once. Otherwise items are compared
        ''' pairwise by position, so the same entries in another order are unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIpsecSaInfoList) As Boolean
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
        ''' Returns True at the first registered entry, and an empty list gives False.
        ''' </summary>
        Public Function IsEnable() As Boolean
            For i As Integer = 0 To Count - 1
                If Me.Item(i).IsEntry = True Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' Counts only registered entries whose SecurityProtocol is exactly Esp_Ah and reports True
        ''' for two or more. Example: entries (True, Esp_Ah), (True, Esp_Ah) and (False, Esp_Ah)
        ''' count 2 and return True. With only the first one registered, the count is 1 and the
        ''' result is False.
        ''' </summary>
        Public Function IsDuplicateEspAh() As Boolean
            Dim duplicate As Integer = 0
            For i As Integer = 0 To Count - 1
                ' AndAlso skips the protocol check for unregistered entries. IsEntry still throws
                ' if Entry holds text that CBool cannot parse.
                If Me.Item(i).IsEntry = True AndAlso Me.Item(i).SecurityProtocol = CIpsecSaInfo.SecurityProtocol_EspAh Then
                    duplicate += 1
                End If
            Next
            If duplicate > 1 Then
                Return True
            End If
            Return False
        End Function
    End Class
End Namespace
