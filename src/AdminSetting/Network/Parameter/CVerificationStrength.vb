' Holds five certificate-check switches as "On"/"Off" strings that go to and from XML, plus
' Boolean views of the same fields for code that wants True or False. The String properties are
' what the XML serializer sees. Each Is* property is marked XmlIgnore and reads or writes the same
' backing field, so setting either form changes both. Copy builds a new instance from the five
' strings. Equals compares them as raw text, which is stricter than the Boolean views.
Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
    ''' <summary>
    ''' 証明書の検証強化に関する設定を表します。
    ''' </summary>
    ''' <remarks></remarks>
    <XmlType("VerificationStrength")> _
    Public Class CVerificationStrength

        ''' <summary>On</summary>
        Public Const COMMON_ON As String = "On"
        ''' <summary>Off</summary>
        Public Const COMMON_OFF As String = "Off"

        '***********************************************************************
        '* Private                                                             *
        '***********************************************************************
        '有効性の検証項目（有効期限）
        Private myExpirationDate As String = COMMON_OFF
        '有効性の検証項目（一般名)
        Private myCN As String = COMMON_OFF
        '有効性の検証項目（鍵用途）
        Private myKeyDirections As String = COMMON_OFF
        '有効性の検証項目（チェインチェック）
        Private myChain As String = COMMON_OFF
        '有効性の失効確認
        Private myLapseConfirmation As String = COMMON_OFF

        '***********************************************************************
        '* Property                                                            *
        '***********************************************************************
        ''' <summary>
        ''' 有効性の検証項目（有効期限）
        ''' </summary>
        ''' <value>On, Off</value>
        ''' <returns>On, Off</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property ExpirationDate() As String
            Get
                ' Returns the stored text as is, which may be Nothing, empty or any string a
                ' caller or the XML reader put there; only the Is* getter normalizes it.
                Return myExpirationDate
            End Get
            Set(ByVal Value As String)
                myExpirationDate = Value
            End Set
        End Property

        ''' <summary>
        ''' 有効性の検証項目（一般名)
        ''' </summary>
        ''' <value>On, Off</value>
        ''' <returns>On, Off</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property CN() As String
            Get
                Return myCN
            End Get
            Set(ByVal Value As String)
                myCN = Value
            End Set
        End Property

        ''' <summary>
        ''' 有効性の検証項目（鍵用途）
        ''' </summary>
        ''' <value>On, Off</value>
        ''' <returns>On, Off</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property KeyDirections() As String
            Get
                Return myKeyDirections
            End Get
            Set(ByVal Value As String)
                myKeyDirections = Value
            End Set
        End Property

        ''' <summary>
        ''' 有効性の検証項目（チェインチェック）
        ''' </summary>
        ''' <value>On, Off</value>
        ''' <returns>On, Off</returns>
        ''' <remarks>読み込み/書き込み可能</remarks>
        Public Property Chain() As String
            Get
                Return myChain
            End Get
            Set(ByVal Value As String)
                myChain = Value
            End Set
        End Property

        ' 2008.12.19 追加

        ''' <summary>
        ''' 有効性の失効確認設定を取得します
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property LapseConfirmation() As String
            Get
                Return myLapseConfirmation
            End Get
            Set(ByVal Value As String)
                myLapseConfirmation = Value
            End Set
        End Property


        '***********************************************************************
        '* Public Function                                                     *
        '***********************************************************************
        '======================================================================
        '= 関数名：New
        '= 説明  ：コンストラクタ
        '= 　　　：
        '= 引数  ：なし
        '= 戻り値：なし
        '======================================================================
        Public Sub New()

        End Sub
        '======================================================================
        '= 関数名：Copy
        '= 説明  ：インスタンスをコピーする
        '= 　　　：
        '= 引数  ：なし
        '= 戻り値：CVerificationStrength
        '======================================================================
        Public Function Copy() As CVerificationStrength
            ' A fresh instance starts with every field at "Off", and each of the five values is
            ' then overwritten. The copy therefore matches this one field for field, including
            ' Nothing or empty values that the Is* getters would otherwise turn into "Off".
            Dim objReturnObject As New CVerificationStrength()

            With objReturnObject
                .ExpirationDate = ExpirationDate
                .CN = CN
                .KeyDirections = KeyDirections
                .Chain = Chain

                'add start 2010.01.13
                .LapseConfirmation = LapseConfirmation
                'add end
            End With


            Return objReturnObject
        End Function
        '======================================================================
        '= 関数名：Equals
        '= 説明  ：インスタンスの内容が等しいかを判定する
        '= 　　　：
        '= 引数  ：等しいかみるインスタンス
        '= 戻り値：True：同じ、 False：異なる
        '======================================================================
        Public Overloads Function Equals(ByVal objInfo As CVerificationStrength) As Boolean
            ' objInfo and all five of this instance's strings must be non-null, since each check
            ' calls String.Equals on this side and reads a property from objInfo.
            Dim objVerificationStrength As CVerificationStrength = objInfo

            ' The comparison is ordinal and case-sensitive and stops at the first mismatch. For
            ' example, "" against "Off" returns False even though IsExpirationDate reads False for
            ' both, until the getter has run on the empty side and written "Off" back. This
            ' overload takes a CVerificationStrength, so Object.Equals(Object) is not overridden
            ' and collections still compare instances by reference.
            If Me.ExpirationDate.Equals(objVerificationStrength.ExpirationDate) = False Then
                Return False
            ElseIf Me.CN.Equals(objVerificationStrength.CN) = False Then
                Return False
            ElseIf Me.KeyDirections.Equals(objVerificationStrength.KeyDirections) = False Then
                Return False
            ElseIf Me.Chain.Equals(objVerificationStrength.Chain) = False Then
                Return False

                'add start 2010.01.13
            ElseIf Me.LapseConfirmation.Equals(objVerificationStrength.LapseConfirmation) = False Then
                Return False
                'add end

            End If

            ' Reached only when all five strings match exactly.
            Return True
        End Function

        '***********************************************************************
        '* Public Property (XmlIgnore)                                         *
        '***********************************************************************
        <XmlIgnore()> _
        Public Property IsExpirationDate() As Boolean
            Get
                ' Nothing and an empty string both land here: VB's = treats Nothing as equal to an
                ' empty string, and OrElse stops before Length is read on Nothing. The getter then
                ' stores "Off" in the field, so merely reading IsExpirationDate changes what
                ' ExpirationDate returns and what Equals compares.
                If myExpirationDate = Nothing OrElse _
                    myExpirationDate.Length = 0 Then
                    ' 未設定の場合はOFFを設定する
                    myExpirationDate = COMMON_OFF
                End If
                ' Only the exact text "On" reads True. Any other stored value, such as "on", reads
                ' False but stays in the field unchanged.
                If (myExpirationDate.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' The setter writes only the two constants, so after any Boolean write the String
                ' property holds exactly "On" or "Off".
                If Value = True Then
                    myExpirationDate = COMMON_ON
                Else
                    myExpirationDate = COMMON_OFF
                End If
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsCN() As Boolean
            Get
                ' Same rule as IsExpirationDate: empty or Nothing is written back as "Off" before
                ' the test.
                If myCN = Nothing OrElse _
                    myCN.Length = 0 Then
                    ' 未設定の場合はOFFを設定する
                    myCN = COMMON_OFF
                End If

                If (myCN.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myCN = COMMON_ON
                Else
                    myCN = COMMON_OFF
                End If
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsKeyDirections() As Boolean
            Get
                ' Normalizes an empty KeyDirections to "Off" in the field, then reads True only
                ' for the exact text "On".
                If myKeyDirections = Nothing OrElse _
                    myKeyDirections.Length = 0 Then
                    ' 未設定の場合はOFFを設定する
                    myKeyDirections = COMMON_OFF
                End If

                If (myKeyDirections.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myKeyDirections = COMMON_ON
                Else
                    myKeyDirections = COMMON_OFF
                End If
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsChain() As Boolean
            Get
                ' Normalizes an empty Chain to "Off" in the field, then reads True only for "On".
                If myChain = Nothing OrElse _
                    myChain.Length = 0 Then
                    ' 未設定の場合はOFFを設定する
                    myChain = COMMON_OFF
                End If

                If (myChain.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myChain = COMMON_ON
                Else
                    myChain = COMMON_OFF
                End If
            End Set
        End Property

        ' 2008.12.19 追加

        ''' <summary>
        ''' 有効性の失効確認設定を取得します
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnore()> _
        Public Property IsLapseConfirmation() As Boolean
            Get
                ' Normalizes an empty LapseConfirmation to "Off", so a value that was never set
                ' reads False and afterwards serializes as "Off".
                If myLapseConfirmation = Nothing OrElse _
                    myLapseConfirmation.Length = 0 Then
                    ' 未設定の場合はOFFを設定する
                    myLapseConfirmation = COMMON_OFF
                End If

                If (myLapseConfirmation.Equals(COMMON_ON)) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                If Value = True Then
                    myLapseConfirmation = COMMON_ON
                Else
                    myLapseConfirmation = COMMON_OFF
                End If
            End Set
        End Property
        
    End Class
End Namespace
