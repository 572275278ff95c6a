' Stores, as one string per card kind, whether each kind is enabled, and serializes it under the
' type name EnableCardType. XmlIgnore Boolean views named Enable* translate the "On"/"Off" text.
' Every field starts as "", so a fresh instance reads all Enable* properties as False but
' serializes empty text. Copy and Equals work on the raw strings, not the Boolean views, so "" and
' "Off" count as different even though both read disabled. EnableFelicaPrivate reads differently
' from the rest: its getter writes "Off" into an empty field and compares case-insensitively.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    <XmlType(TypeName:="EnableCardType")> _
    Public Class CEnableCardType
#Region "プライベート変数"
        ''' <summary>
        ''' Fields start as "" rather than "Off". Every Enable* getter except EnableFelicaPrivate
        ''' calls Equals on its field directly, and so does the Equals method, so those paths rely
        ''' on the field never being Nothing.
        ''' </summary>
        Private myFelica As String = ""
        Private myMifare As String = ""
        Private myHid As String = ""
        Private myMifarePid As String = ""
        Private myLegicPid As String = ""
        Private mySsfc As String = ""
        Private myFcfGeneral As String = ""
        Private myFcfCampus As String = ""
        Private myHidiClass As String = ""
        Private myFelicaPrivate As String = ""
#End Region

#Region "定数"
        ''' <summary>
        ''' Matched ordinally and case-sensitively in every Enable* getter except
        ''' EnableFelicaPrivate, so "on" reads False in those.
        ''' </summary>
        Private Const FUNC_COMMON_ON As String = "On"
        Private Const FUNC_COMMON_OFF As String = "Off"
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' The serialized text is stored as given. Assigning Nothing here makes EnableFelica and
        ''' Equals throw NullReferenceException when they call Equals on the field, so callers pass
        ''' a non-Nothing string.
        ''' </summary>
        Public Property Felica() As String
            Get
                Return myFelica
            End Get
            Set(ByVal value As String)
                myFelica = value
            End Set
        End Property

        ''' <summary>
        ''' Same storage rule as Felica: any non-Nothing text is kept verbatim. Only exact "On"
        ''' later reads as enabled.
        ''' </summary>
        Public Property Mifare() As String
            Get
                Return myMifare
            End Get
            Set(ByVal value As String)
                myMifare = value
            End Set
        End Property

        Public Property Hid() As String
            Get
                Return myHid
            End Get
            Set(ByVal value As String)
                myHid = value
            End Set
        End Property

        Public Property MifarePid() As String
            Get
                Return myMifarePid
            End Get
            Set(ByVal value As String)
                myMifarePid = value
            End Set
        End Property

        Public Property LegicPid() As String
            Get
                Return myLegicPid
            End Get
            Set(ByVal value As String)
                myLegicPid = value
            End Set
        End Property

        Public Property Ssfc() As String
            Get
                Return mySsfc
            End Get
            Set(ByVal value As String)
                mySsfc = value
            End Set
        End Property

        Public Property FcfGeneral() As String
            Get
                Return myFcfGeneral
            End Get
            Set(ByVal value As String)
                myFcfGeneral = value
            End Set
        End Property

        Public Property FcfCampus() As String
            Get
                Return myFcfCampus
            End Get
            Set(ByVal value As String)
                myFcfCampus = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized under the name HidIClass, while its Boolean view is EnableHidiClass and its
        ''' field is myHidiClass. Code that maps between the two must use these exact spellings.
        ''' </summary>
        Public Property HidIClass() As String
            Get
                Return myHidiClass
            End Get
            Set(ByVal value As String)
                myHidiClass = value
            End Set
        End Property

        ''' <summary>
        ''' May legitimately hold "" or Nothing, because EnableFelicaPrivate is the one getter that
        ''' checks for both before comparing.
        ''' </summary>
        Public Property FelicaPrivate() As String
            Get
                Return myFelicaPrivate
            End Get
            Set(ByVal value As String)
                myFelicaPrivate = value
            End Set
        End Property

#End Region

#Region "コンストラクタ"
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' コンストラクタ.
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Sub New()
        End Sub
#End Region

#Region "public メソッド"

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 複製処理
        ''' </summary>
        ''' <returns>複製したクラス</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Copy() As CEnableCardType
            ' Copies each of the ten raw strings through the public properties. Strings are
            ' immutable, so the clone shares no mutable state with this instance.
            Dim myData As New CEnableCardType

            With myData
                .Felica = Felica
                .Mifare = Mifare
                .Hid = Hid
                .MifarePid = MifarePid
                .LegicPid = LegicPid
                .Ssfc = Ssfc
                .FcfGeneral = FcfGeneral
                .FcfCampus = FcfCampus
                .HidIClass = HidIClass
                ' FelicaPrivate is copied as raw text. An empty value stays empty in the copy
                ' until EnableFelicaPrivate is read on that copy.
                .FelicaPrivate = FelicaPrivate
            End With

            Return myData
        End Function

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' オブジェクト情報比較処理
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=一致 ／ False=不一致</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CEnableCardType) As Boolean

            'Felica
            If Not Felica.Equals(objInfo.Felica) Then
                ' String.Equals is ordinal and case-sensitive. "On" against "on" fails, and so
                ' does "" against "Off", although both of those read as disabled. objInfo must not
                ' be Nothing, and a Nothing field on this side throws, while a Nothing field on
                ' the other side just gives False.
                Return False
            End If
            'Mifare
            If Not Mifare.Equals(objInfo.Mifare) Then
                Return False
            End If
            'Hid
            If Not Hid.Equals(objInfo.Hid) Then
                Return False
            End If
            'MifarePid
            If Not MifarePid.Equals(objInfo.MifarePid) Then
                Return False
            End If
            'LegicPid
            If Not LegicPid.Equals(objInfo.LegicPid) Then
                Return False
            End If
            'Ssfc
            If Not Ssfc.Equals(objInfo.Ssfc) Then
                Return False
            End If
            'FcfGeneral
            If Not FcfGeneral.Equals(objInfo.FcfGeneral) Then
                Return False
            End If
            'FcfCampus
            If Not FcfCampus.Equals(objInfo.FcfCampus) Then
                Return False
            End If
            'HidiClass
            If Not HidIClass.Equals(objInfo.HidIClass) Then
                Return False
            End If
            'FelicaPrivate
            If Not FelicaPrivate.Equals(objInfo.FelicaPrivate) Then
                ' This raw comparison sees the side effect of EnableFelicaPrivate. Two instances
                ' that both hold "" compare equal until EnableFelicaPrivate is read on one of
                ' them. That read turns its text into "Off", and this check then fails.
                Return False
            End If

            ' Reached only when all ten raw strings match exactly. The Boolean meaning of the text
            ' plays no part in the result.
            Return True
        End Function

#End Region

#Region "public プロパティ"

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' Felicaの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableFelica() As Boolean
            Get
                ' Anything other than exact "On" reads False, including "", "Off" and "on".
                If myFelica.Equals(FUNC_COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting always stores exactly "On" or "Off" and replaces the initial "". After
                ' EnableFelica = False, Felica serializes as "Off" and no longer equals an
                ' instance that was never set.
                If value = True Then
                    myFelica = FUNC_COMMON_ON
                Else
                    myFelica = FUNC_COMMON_OFF
                End If
            End Set

        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' Mifareの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableMifare() As Boolean
            Get
                If myMifare.Equals(FUNC_COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myMifare = FUNC_COMMON_ON
                Else
                    myMifare = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' Hidの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableHid() As Boolean
            Get
                ' Same case-sensitive rule as EnableFelica. "HID" settings written in any other
                ' casing of "On" read as disabled.
                If myHid.Equals(FUNC_COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myHid = FUNC_COMMON_ON
                Else
                    myHid = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' MifarePidの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableMifarePid() As Boolean
            Get
                If myMifarePid.Equals(FUNC_COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myMifarePid = FUNC_COMMON_ON
                Else
                    myMifarePid = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' LegicPidの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableLegicPid() As Boolean
            Get
                If myLegicPid.Equals(FUNC_COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myLegicPid = FUNC_COMMON_ON
                Else
                    myLegicPid = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' Ssfcの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableSsfc() As Boolean
            Get
                ' A fresh instance reads False here while serializing "", so the XML does not
                ' carry an explicit "Off" until this setter runs.
                If mySsfc.Equals(FUNC_COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    mySsfc = FUNC_COMMON_ON
                Else
                    mySsfc = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' FcfGeneralの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableFcfGeneral() As Boolean
            Get
                If myFcfGeneral.Equals(FUNC_COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myFcfGeneral = FUNC_COMMON_ON
                Else
                    myFcfGeneral = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' FcfCampusの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableFcfCampus() As Boolean
            Get
                If myFcfCampus.Equals(FUNC_COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myFcfCampus = FUNC_COMMON_ON
                Else
                    myFcfCampus = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' HidiClassの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableHidiClass() As Boolean
            Get
                ' Reads the myHidiClass field, which the HidIClass property serializes. The
                ' spelling difference does not change which value is checked.
                If myHidiClass.Equals(FUNC_COMMON_ON) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myHidiClass = FUNC_COMMON_ON
                Else
                    myHidiClass = FUNC_COMMON_OFF
                End If
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' FelicaPrivateの使用有無
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        <XmlIgnore()> _
        Public Property EnableFelicaPrivate() As Boolean
            Get
                '指定なしのときはOffとする.
                If (myFelicaPrivate Is Nothing) OrElse (myFelicaPrivate.Length = 0) Then
                    ' The normalization writes to the backing field itself. Merely reading this
                    ' property therefore changes what FelicaPrivate returns and serializes, and
                    ' what Equals compares.
                    myFelicaPrivate = FUNC_COMMON_OFF
                End If

                ' Both sides are upper-cased before comparing, so "on", "On" and "ON" all read
                ' True. The other Enable* getters are case-sensitive by contrast.
                If myFelicaPrivate.ToUpper.Equals(FUNC_COMMON_ON.ToUpper) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Like the other setters, this stores the canonical casing "On"/"Off", so text
                ' written here always matches the case-sensitive Equals of another instance set
                ' the same way.
                If value = True Then
                    myFelicaPrivate = FUNC_COMMON_ON
                Else
                    myFelicaPrivate = FUNC_COMMON_OFF
                End If
            End Set

        End Property
#End Region

    End Class
End Namespace
