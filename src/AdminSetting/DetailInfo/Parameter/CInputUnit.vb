' Wraps a single tray collection and serializes it under the type name Input. Copy and Equals pass
' straight through to the collection's own Copy and Equals. The field initializer creates the
' collection with the instance, so a fresh object already has a CTrayCollection to add trays to.
Imports System.Xml.Serialization

Namespace AdminSetting.DetailInfo.Parameter
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Inputtrayの情報
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------
    <XmlType(TypeName:="Input")> _
    Public Class CInputUnit
        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 入力トレイリスト
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Private myTrayList As New CTrayCollection

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 入力トレイリストプロパティ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Property TrayList() As CTrayCollection
            Get
                ' Returns the live collection, not a copy. Trays added through this reference
                ' change this instance directly.
                Return myTrayList
            End Get
            Set(ByVal Value As CTrayCollection)
                ' The setter accepts Nothing. Copy and Equals then throw NullReferenceException,
                ' because both call members on TrayList.
                myTrayList = Value
            End Set
        End Property

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Sub New()
        End Sub

        ''' --------------------------------------------------------------------------------
        ''' <summary>
        ''' 複製処理
        ''' </summary>
        ''' <returns>複製したクラス</returns>
        ''' <remarks></remarks>
        ''' --------------------------------------------------------------------------------
        Public Function Copy() As CInputUnit
            Dim myData As New CInputUnit

            With myData
                ' The clone gets whatever TrayList.Copy returns, so how independent the clone is
                ' from this instance follows that method.
                .TrayList = TrayList.Copy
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
        Public Function Equals(ByVal objInfo As CInputUnit) As Boolean
            ' Equality is decided entirely by the collection's Equals, called on this side with
            ' the other side's list. objInfo must not be Nothing.
            If Not TrayList.Equals(objInfo.TrayList) Then
                Return False
            End If

            Return True
        End Function

    End Class
End Namespace
