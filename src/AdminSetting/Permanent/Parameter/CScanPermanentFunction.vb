' Wraps one CRealTwainDefault under the XML type name Function and creates it in the constructor.
' Copy builds a new wrapper around RealTwainDefault.Copy(). Equals delegates to
' CRealTwainDefault.Equals, which compares its single string setting ordinally.
Imports System
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter

    <XmlType("Function")> _
    Public Class CScanPermanentFunction

#Region " Field "

        Private myRealTwainDefault As CRealTwainDefault

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]RealTwainDefault
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property RealTwainDefault() As CRealTwainDefault
            Get
                Return myRealTwainDefault
            End Get
            Set(ByVal Value As CRealTwainDefault)
                myRealTwainDefault = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' The member starts non-Nothing so that Copy and Equals can call it. Setting
            ' RealTwainDefault to Nothing makes both throw NullReferenceException.
            Me.myRealTwainDefault = New CRealTwainDefault()
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CScanPermanentFunction

            Dim objNew As New CScanPermanentFunction
            With objNew

                ' CRealTwainDefault.Copy returns a new instance holding the same timeout string,
                ' so the two wrappers do not share that object.
                .RealTwainDefault = Me.RealTwainDefault.Copy()

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CScanPermanentFunction) As Boolean

            ' objInfo must not be Nothing, or the member access throws NullReferenceException.
            With objInfo

                ' This resolves to the typed CRealTwainDefault.Equals, so a Nothing
                ' RealTwainDefault in objInfo throws NullReferenceException inside it.
                If Not Me.RealTwainDefault.Equals(.RealTwainDefault) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
