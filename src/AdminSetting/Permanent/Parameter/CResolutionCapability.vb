' Records which of four scan resolutions are available, each as a string flag. The 200×100 and
' 200×200 flags start as "True", and the 400×400 and 600×600 flags start as "False". XML
' serialization sees only the string properties. The Is… Boolean properties are marked XmlIgnore
' and convert to and from the same fields with CBool and CStr, so both views read one shared
' state. Copy and Equals work on the string values only, in the order 200×100, 200×200, 400×400,
' 600×600.
Imports System
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter

    Public Class CResolutionCapability

#Region " Field "

        ''' <summary>
        ''' Each flag is text such as "True" or "False". The Is… properties below parse it, so
        ''' values stored through the string setters must be text that CBool accepts.
        ''' </summary>
        Private myResol200_100 As String

        Private myResol200_200 As String

        Private myResol400_400 As String

        Private myResol600_600 As String
#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]スキャナー解像度 200×100 dpi (Fine)
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Resol200_100() As String
            Get
                Return myResol200_100
            End Get
            Set(ByVal Value As String)
                myResol200_100 = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]スキャナー解像度 200×200 dpi (F/H)
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Resol200_200() As String
            Get
                Return myResol200_200
            End Get
            Set(ByVal Value As String)
                myResol200_200 = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]スキャナー解像度 400×400 dpi (Super Fine)
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Resol400_400() As String
            Get
                Return myResol400_400
            End Get
            Set(ByVal Value As String)
                myResol400_400 = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]スキャナー解像度 600×600 dpi (Ultra Fine)
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Resol600_600() As String
            Get
                Return myResol600_600
            End Get
            Set(ByVal Value As String)
                myResol600_600 = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' These are the same capitalised texts that CStr produces for a Boolean, so the Is…
            ' setters would store identical values.
            Me.myResol200_100 = "True"
            Me.myResol200_200 = "True"
            Me.myResol400_400 = "False"
            Me.myResol600_600 = "False"
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CResolutionCapability

            Dim objNew As New CResolutionCapability
            With objNew

                ' Only the string values are copied. The Boolean properties need no copying,
                ' because they read the same fields.
                .Resol200_100 = Me.Resol200_100
                .Resol200_200 = Me.Resol200_200
                .Resol400_400 = Me.Resol400_400
                .Resol600_600 = Me.Resol600_600

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CResolutionCapability) As Boolean

            ' objInfo must not be Nothing, or the member accesses here throw
            ' NullReferenceException.
            With objInfo

                ' The comparison is on text, not meaning: "True" and "true" both read as True
                ' through IsResol200_100, yet they make Equals return False here.
                If Not Me.Resol200_100.Equals(.Resol200_100) Then
                    Return False
                End If
                If Not Me.Resol200_200.Equals(.Resol200_200) Then
                    Return False
                End If
                If Not Me.Resol400_400.Equals(.Resol400_400) Then
                    Return False
                End If
                If Not Me.Resol600_600.Equals(.Resol600_600) Then
                    Return False
                End If

            End With

            Return True

        End Function

        ''' <summary>
        ''' Plain200X100
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsResol200_100() As Boolean
            Get
                ' CBool accepts "True" and "False" in any letter case. An empty string or
                ' unrelated text throws InvalidCastException here.
                Return CBool(myResol200_100)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr of a Boolean writes "True" or "False", so a value set here always reads
                ' back through the getter and matches the constructor's texts.
                myResol200_100 = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' Plain200X200
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsResol200_200() As Boolean
            Get
                ' Uses the same conversion as IsResol200_100, applied to the 200×200 field, so an
                ' empty string stored there throws InvalidCastException.
                Return CBool(myResol200_200)
            End Get
            Set(ByVal Value As Boolean)
                ' This replaces whatever text the field held: after IsResol200_200 = True, the
                ' field holds exactly "True".
                myResol200_200 = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' Plain400X400
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsResol400_400() As Boolean
            Get
                ' Uses the same conversion as the other Is… getters, over the 400×400 field, which
                ' the constructor sets to "False".
                Return CBool(myResol400_400)
            End Get
            Set(ByVal Value As Boolean)
                myResol400_400 = CStr(Value)
            End Set
        End Property

        ''' <summary>
        ''' Halftone600X600
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsResol600_600() As Boolean
            Get
                ' Reads myResol600_600, which the constructor sets to "False", so a fresh instance
                ' returns False here.
                Return CBool(myResol600_600)
            End Get
            Set(ByVal Value As Boolean)
                myResol600_600 = CStr(Value)
            End Set
        End Property

#End Region

    End Class
End Namespace
