' Describes a paper's current level as two strings and gives a member-wise Copy and Equals.
' XmlSerializer writes it under the XML type name CurrentLevel instead of the class name.
Imports System.Xml.Serialization

Namespace Common

    ''' <summary>
    ''' The XML type name is fixed here, so renaming the class leaves the serialized form unchanged;
    ''' changing this attribute's text does change it.
    ''' </summary>
    <XmlType("CurrentLevel")> _
    Public Class CCommonPaperCurrentLevel

        ''' <summary>
        ''' LevelPer
        ''' </summary>
        Private myLevelPer As String = ""
        Public Property LevelPer() As String
            Get
                Return myLevelPer
            End Get
            Set(ByVal value As String)
                myLevelPer = value
            End Set
        End Property

        ''' <summary>
        ''' LevelState
        ''' </summary>
        Private myLevelState As String = ""
        Public Property LevelState() As String
            Get
                Return myLevelState
            End Get
            Set(ByVal value As String)
                myLevelState = value
            End Set
        End Property

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' オブジェクトコピー
        ''' </summary>
        ''' <returns>コピーオブジェクト</returns>
        Public Function Copy() As CCommonPaperCurrentLevel
            Dim buf As New CCommonPaperCurrentLevel
            With buf
                .LevelPer = LevelPer
                .LevelState = LevelState
            End With
            Return buf
        End Function

        ''' <summary>
        ''' 比較
        ''' </summary>
        ''' <param name="objInfo">比較元</param>
        ''' <returns></returns>
        Public Overloads Function Equals(ByVal objInfo As CCommonPaperCurrentLevel) As Boolean
            ' Stops at the first differing field. Both fields use ordinal String.Equals, so a
            ' Nothing field on this instance or a Nothing objInfo throws instead of returning
            ' False.
            With objInfo
                If Not LevelPer.Equals(.LevelPer) Then
                    Return False
                ElseIf Not LevelState.Equals(.LevelState) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
