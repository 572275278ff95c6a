' Holds five PostScript print settings as strings, and the constructor starts each one as an empty
' string. Copy moves each value into a new instance through the public properties. Equals checks
' the same five values in the same order and stops at the first mismatch. A new setting needs a
' field, a property, a constructor default, a Copy line and an Equals check, so that copying and
' comparison stay in step.
Imports System

Namespace AdminSetting.Permanent.Parameter
    Public Class CPsSetting

#Region " Field "

        ''' <summary>
        ''' No values are checked or limited here. Each property stores whatever string it is given,
        ''' including Nothing.
        ''' </summary>
        Private myColorPrint As String
        Private myPageOrder As String
        Private myPsErrorPrint As String
        Private myPrintCoverPage As String
        Private myCourierSubstitution As String

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]Color Print
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ColorPrint() As String
            Get
                Return myColorPrint
            End Get
            Set (ByVal Value As String)
                myColorPrint = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Page Order
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PageOrder() As String
            Get
                Return myPageOrder
            End Get
            Set (ByVal Value As String)
                myPageOrder = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]PS Error Print
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PsErrorPrint() As String
            Get
                Return myPsErrorPrint
            End Get
            Set (ByVal Value As String)
                myPsErrorPrint = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Print Cover Page
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property PrintCoverPage() As String
            Get
                Return myPrintCoverPage
            End Get
            Set (ByVal Value As String)
                myPrintCoverPage = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Courier Substitution
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CourierSubstitution() As String
            Get
                Return myCourierSubstitution
            End Get
            Set (ByVal Value As String)
                myCourierSubstitution = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Starting from empty strings rather than Nothing lets Copy and Equals call String
            ' methods on a fresh instance without a NullReferenceException.
            Me.myColorPrint = ""
            Me.myPageOrder = ""
            Me.myPsErrorPrint = ""
            Me.myPrintCoverPage = ""
            Me.myCourierSubstitution = ""
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CPsSetting

            ' Strings are immutable, so assigning the same references gives the copy values that
            ' later assignments on this instance cannot affect.
            Dim objNew As New CPsSetting
            With objNew

                .ColorPrint = Me.ColorPrint
                .PageOrder = Me.PageOrder
                .PsErrorPrint = Me.PsErrorPrint
                .PrintCoverPage = Me.PrintCoverPage
                .CourierSubstitution = Me.CourierSubstitution

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CPsSetting) As Boolean

            ' objInfo must not be Nothing: reading its members inside this block throws
            ' NullReferenceException rather than returning False.
            With objInfo

                ' String.Equals is ordinal and case-sensitive, so "On" and "on" count as
                ' different. If this instance holds Nothing the call throws, while Nothing on the
                ' other side just gives False.
                If Not Me.ColorPrint.Equals(.ColorPrint) Then
                    Return False
                End If
                If Not Me.PageOrder.Equals(.PageOrder) Then
                    Return False
                End If
                If Not Me.PsErrorPrint.Equals(.PsErrorPrint) Then
                    Return False
                End If
                If Not Me.PrintCoverPage.Equals(.PrintCoverPage) Then
                    Return False
                End If
                If Not Me.CourierSubstitution.Equals(.CourierSubstitution) Then
                    Return False
                End If

            End With

            ' Reached only when all five values match exactly, for example for two fresh instances
            ' whose fields are all empty strings.
            Return True

        End Function

#End Region

    End Class
End Namespace
