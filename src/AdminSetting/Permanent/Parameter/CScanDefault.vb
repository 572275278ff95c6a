' Wraps one CSendDetailModeDefault object, serialized under the XML type name ScanDefault. The
' constructor creates that object, Copy asks it for its own Copy, and Equals hands the comparison
' to it, so this class adds no state of its own.
Imports System
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter
    <XmlType("ScanDefault")> _
    Public Class CScanDefault

#Region " Field "

        Private mySendDetailMode As CSendDetailModeDefault


#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]Send Detail Mode
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SendDetailMode() As CSendDetailModeDefault
            Get
                Return mySendDetailMode
            End Get
            Set(ByVal Value As CSendDetailModeDefault)
                mySendDetailMode = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

            ' A non-Nothing member lets Copy and Equals call methods on it. If SendDetailMode is
            ' later set to Nothing, both throw NullReferenceException.
            Me.mySendDetailMode = New CSendDetailModeDefault

        End Sub


#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CScanDefault

            Dim objNew As New CScanDefault
            With objNew

                ' The copy takes the result of SendDetailMode.Copy() instead of this instance's
                ' reference.
                .SendDetailMode = Me.SendDetailMode.Copy()

            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CScanDefault) As Boolean

            ' objInfo must not be Nothing, or .SendDetailMode throws NullReferenceException.
            With objInfo

                ' Which comparison runs here depends on the Equals members that
                ' CSendDetailModeDefault defines.
                If Not Me.SendDetailMode.Equals(.SendDetailMode) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
