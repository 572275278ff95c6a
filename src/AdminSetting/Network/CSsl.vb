' Holds SSL-related settings as strings plus a nested CValidity object, in a form the XML
' serializer reads and writes through the public properties. Enable stays text with no Boolean
' view in this class. Copy duplicates the strings by assignment and the validity object through
' its own Copy, so the clone shares no mutable state. Equals compares the nine properties in
' declaration order and returns at the first mismatch.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network

    ''' <summary>
    ''' Sslクラス
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.Network")> Public Class CSsl

        ''' <summary>プロトコル設定</summary>
        Private myEnable As String = "False"
        ''' <summary>組織</summary>
        Private myOrganization As String = ""
        ''' <summary>組織単位</summary>
        Private myPost As String = ""
        ''' <summary>場所</summary>
        Private myLocality As String = ""
        ''' <summary>州名</summary>
        Private myState As String = ""
        ''' <summary>国/地域名</summary>
        Private myCountry As String = ""
        ''' <summary>有効期間</summary>
        Private myValidity As New CValidity
        ''' <summary>暗号強度</summary>
        Private myEncryptionStrength As String = ""
        ''' <summary>公開鍵の依頼</summary>
        Private myRequestString As String = ""

        ''' <summary>
        ''' Defaults to "False" and stores any string unchecked; callers that need a Boolean convert
        ''' it themselves.
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Organization, Post, Locality, State and Country all start as "" and accept any text,
        ''' including Nothing. A Nothing value makes Equals throw on this side.
        ''' </summary>
        Public Property Organization() As String
            Get
                Return myOrganization
            End Get
            Set(ByVal Value As String)
                myOrganization = Value
            End Set
        End Property

        Public Property Post() As String
            Get
                Return myPost
            End Get
            Set(ByVal Value As String)
                myPost = Value
            End Set
        End Property

        Public Property Locality() As String
            Get
                Return myLocality
            End Get
            Set(ByVal Value As String)
                myLocality = Value
            End Set
        End Property

        Public Property State() As String
            Get
                Return myState
            End Get
            Set(ByVal Value As String)
                myState = Value
            End Set
        End Property

        Public Property Country() As String
            Get
                Return myCountry
            End Get
            Set(ByVal Value As String)
                myCountry = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the live CValidity instance. If it is set to Nothing, Copy and Equals throw
        ''' NullReferenceException.
        ''' </summary>
        Public Property Validity() As CValidity
            Get
                Return myValidity
            End Get
            Set(ByVal Value As CValidity)
                myValidity = Value
            End Set
        End Property

        Public Property EncryptionStrength() As String
            Get
                Return myEncryptionStrength
            End Get
            Set(ByVal Value As String)
                myEncryptionStrength = Value
            End Set
        End Property

        ''' <summary>
        ''' Starts as "" and is copied and compared like the other strings, so two instances
        ''' differing only here are unequal.
        ''' </summary>
        Public Property RequestString() As String
            Get
                Return myRequestString
            End Get
            Set(ByVal Value As String)
                myRequestString = Value
            End Set
        End Property

        ''' <summary>
        ''' 自クラスのディープコピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CSsl
            ' Every field is assigned below, so constructor defaults never leak into the copy.
            Dim retDataObj As New CSsl
            With retDataObj
                .Enable = Enable
                .Organization = Organization
                .Post = Post
                .Locality = Locality
                .State = State
                .Country = Country
                ' The only mutable member is cloned through its own Copy, so editing the copy's
                ' validity does not affect this instance.
                .Validity = Validity.Copy
                .EncryptionStrength = EncryptionStrength
                .RequestString = RequestString
            End With
            Return retDataObj
        End Function

        ''' <summary>
        ''' 値比較
        ''' </summary>
        ''' <param name="objInfo">相手先の値</param>
        ''' <returns>True 一致 　False 不一致</returns>
        ''' <remarks></remarks>
        Public Function Equals(ByVal objInfo As CSsl) As Boolean
            ' objInfo must not be Nothing. Each string comparison is ordinal and case-sensitive; a
            ' Nothing string on objInfo's side yields False rather than an exception.
            With objInfo
                If Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If Organization.Equals(.Organization) = False Then
                    Return False
                End If
                If Post.Equals(.Post) = False Then
                    Return False
                End If
                If Locality.Equals(.Locality) = False Then
                    Return False
                End If
                If State.Equals(.State) = False Then
                    Return False
                End If
                If Country.Equals(.Country) = False Then
                    Return False
                End If
                ' Delegates to CValidity's Equals, so equality here depends on how that type
                ' compares.
                If Validity.Equals(.Validity) = False Then
                    Return False
                End If
                If EncryptionStrength.Equals(.EncryptionStrength) = False Then
                    Return False
                End If
                If RequestString.Equals(.RequestString) = False Then
                    Return False
                End If
            End With
            ' Reached only after all nine comparisons matched.
            Return True
        End Function

    End Class

End Namespace
