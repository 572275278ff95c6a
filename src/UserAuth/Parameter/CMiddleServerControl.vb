' Describes one control from the linked server with six strings: name, custom name, message, id,
' edit type and type. It also holds nine nested control objects: string input, numeric, toggle,
' date and time, text, static single and multiple selection, and two string controls for layer and
' search boxes. The constructor makes every string empty and every nested control a new object, so
' Copy and Equals can call into all of them without Nothing checks. Copy copies the strings and
' asks each nested control for its Copy. Equals compares the strings ordinally, then each nested
' control in declaration order. All nine nested controls exist on every instance, and nothing here
' ties them to the Type or EditType value.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.UserAuth.Parameter

Namespace UserAuth.Parameter

    <XmlType(Namespace:="DataObjectV42.Device.UserAuth.Parameter")> _
   Public Class CMiddleServerControl

#Region "Members"
        Private myName As String
        Private myCustomName As String
        Private myMessage As String
        Private myId As String
        Private myEditType As String
        Private myType As String
        ''' <summary>
        ''' This and the following control fields stay non-Nothing after construction unless a
        ''' caller assigns Nothing through a property setter.
        ''' </summary>
        Private myStringControl As CStringInputControl
        Private myNumericControl As CNumericControl
        Private myToggleControl As CToggleControl
        Private myDateAndTimeControl As CDateAndTimeControl
        Private myTextControl As CTextControl
        Private myStaticSelectionControl As CStaticSelectionControl
        Private myStaticMultipleSelectionControl As CStaticMultipleSelectionControl
        ''' <summary>
        ''' LayerStringControl and SearchStringControl share the CStringControl type but are
        ''' separate instances, copied and compared independently.
        ''' </summary>
        Private myLayerStringControl As CStringControl
        Private mySearchStringControl As CStringControl
#End Region

#Region "Propertyes"
        ''' <summary>
        ''' 連携サーバのコントロール名
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                ' Assigning to the property name inside Get sets the value returned, the same as
                ' Return myName.
                Name = myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property
        ''' <summary>
        ''' 連携サーバのカスタマイズ名
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CustomName() As String
            Get
                CustomName = myCustomName
            End Get
            Set(ByVal Value As String)
                myCustomName = Value
            End Set
        End Property
        ''' <summary>
        ''' 連携サーバのメッセージ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Message() As String
            Get
                Message = myMessage
            End Get
            Set(ByVal Value As String)
                myMessage = Value
            End Set
        End Property
        ''' <summary>
        ''' 連携サーバのID
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Id() As String
            Get
                Id = myId
            End Get
            Set(ByVal Value As String)
                myId = Value
            End Set
        End Property
        ''' <summary>
        ''' 連携サーバの編集タイプ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EditType() As String
            Get
                ' Stored as free text, and nothing in this class checks it against a set of
                ' allowed edit types.
                EditType = myEditType
            End Get
            Set(ByVal Value As String)
                myEditType = Value
            End Set
        End Property
        ''' <summary>
        ''' 連携サーバのタイプ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Type() As String
            Get
                ' Holds a text value, and it is unrelated to System.Type.
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property
        ''' <summary>
        ''' 連携サーバの文字コントロール
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property StringControl() As CStringInputControl
            Get
                Return Me.myStringControl
            End Get
            Set(ByVal Value As CStringInputControl)
                Me.myStringControl = Value
            End Set
        End Property
        ''' <summary>
        ''' 連携サーバの数字コントロール
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NumericControl() As CNumericControl
            Get
                Return Me.myNumericControl
            End Get
            Set(ByVal Value As CNumericControl)
                Me.myNumericControl = Value
            End Set
        End Property

        ''' <summary>
        ''' 連携サーバのトグルコントロール
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ToggleControl() As CToggleControl
            Get
                Return Me.myToggleControl
            End Get
            Set(ByVal Value As CToggleControl)
                Me.myToggleControl = Value
            End Set
        End Property

        ''' <summary>
        ''' 連携サーバの日付と時刻コントロール
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DateAndTimeControl() As CDateAndTimeControl
            Get
                Return Me.myDateAndTimeControl
            End Get
            Set(ByVal Value As CDateAndTimeControl)
                Me.myDateAndTimeControl = Value
            End Set
        End Property

        ''' <summary>
        ''' 連携サーバのテキストコントロール
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property TextControl() As CTextControl
            Get
                Return Me.myTextControl
            End Get
            Set(ByVal Value As CTextControl)
                Me.myTextControl = Value
            End Set
        End Property

        ''' <summary>
        ''' 連携サーバの固定選択式コントロール
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property StaticSelectionControl() As CStaticSelectionControl
            Get
                Return Me.myStaticSelectionControl
            End Get
            Set(ByVal Value As CStaticSelectionControl)
                Me.myStaticSelectionControl = Value
            End Set
        End Property

        ''' <summary>
        ''' 連携サーバの固定複数選択式コントロール
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property StaticMultipleSelectionControl() As CStaticMultipleSelectionControl
            Get
                Return Me.myStaticMultipleSelectionControl
            End Get
            Set(ByVal Value As CStaticMultipleSelectionControl)
                Me.myStaticMultipleSelectionControl = Value
            End Set
        End Property
        ''' <summary>
        ''' 連携サーバのレイヤーボックスコントロール
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property LayerStringControl() As CStringControl
            Get
                Return Me.myLayerStringControl
            End Get
            Set(ByVal Value As CStringControl)
                Me.myLayerStringControl = Value
            End Set
        End Property
        ''' <summary>
        ''' 連携サーバの検索ボックスコントロール
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SearchStringControl() As CStringControl
            Get
                Return Me.mySearchStringControl
            End Get
            Set(ByVal Value As CStringControl)
                Me.mySearchStringControl = Value
            End Set
        End Property



#End Region

#Region "Constructor / Destructor"
        Public Sub New()
            myName = ""
            myCustomName = ""
            myMessage = ""
            myId = ""
            myEditType = ""
            myType = ""
            ' Each nested control starts as its own new instance, so two fresh objects share no
            ' control objects.
            myStringControl = New CStringInputControl
            myNumericControl = New CNumericControl
            myToggleControl = New CToggleControl
            myDateAndTimeControl = New CDateAndTimeControl
            myTextControl = New CTextControl
            myStaticSelectionControl = New CStaticSelectionControl
            myStaticMultipleSelectionControl = New CStaticMultipleSelectionControl
            myLayerStringControl = New CStringControl
            mySearchStringControl = New CStringControl

        End Sub
#End Region

#Region "Method"
        ''' <summary>
        ''' Strings are assigned directly, and each nested control is replaced by the result of its
        ''' own Copy. The new object therefore holds none of the source's control instances.
        ''' </summary>
        Public Function Copy() As CMiddleServerControl
            Dim info As New CMiddleServerControl
            With info
                .Name = MyClass.Name
                .CustomName = MyClass.CustomName
                .Message = MyClass.Message
                .Id = MyClass.Id
                .EditType = MyClass.EditType
                .Type = MyClass.Type
                ' The empty parentheses after a parameterless property are allowed and change
                ' nothing, so .StringControl() and .StringControl refer to the same property.
                .StringControl() = MyClass.StringControl().Copy
                .NumericControl() = MyClass.NumericControl().Copy
                .ToggleControl() = MyClass.ToggleControl().Copy
                .DateAndTimeControl() = MyClass.DateAndTimeControl.Copy
                .TextControl() = MyClass.TextControl.Copy
                .StaticSelectionControl = MyClass.StaticSelectionControl.Copy
                .StaticMultipleSelectionControl() = MyClass.StaticMultipleSelectionControl.Copy
                .LayerStringControl = MyClass.LayerStringControl.Copy
                .SearchStringControl = MyClass.SearchStringControl.Copy


            End With
            Return info
        End Function
        ''' <summary>
        ''' Compares the six strings ordinally and case-sensitively, then the nine controls, and
        ''' returns False at the first mismatch. objInfo and this object's strings and controls must
        ''' be non-Nothing for the comparison to run.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CMiddleServerControl) As Boolean

            If Name.Equals(objInfo.Name) = False Then
                Return False
            End If
            If CustomName.Equals(objInfo.CustomName) = False Then
                Return False
            End If
            If Message.Equals(objInfo.Message) = False Then
                Return False
            End If
            If Id.Equals(objInfo.Id) = False Then
                Return False
            End If
            If EditType.Equals(objInfo.EditType) = False Then
                Return False
            End If
            If Type.Equals(objInfo.Type) = False Then
                Return False
            End If
            ' Each nested Equals belongs to that control's type, so what counts as an equal
            ' control is decided there, not here.
            If StringControl.Equals(objInfo.StringControl) = False Then
                Return False
            End If
            If NumericControl.Equals(objInfo.NumericControl) = False Then
                Return False
            End If
            If ToggleControl.Equals(objInfo.ToggleControl) = False Then
                Return False
            End If
            If DateAndTimeControl.Equals(objInfo.DateAndTimeControl) = False Then
                Return False
            End If
            If TextControl.Equals(objInfo.TextControl) = False Then
                Return False
            End If
            If StaticSelectionControl.Equals(objInfo.StaticSelectionControl) = False Then
                Return False
            End If
            If StaticMultipleSelectionControl.Equals(objInfo.StaticMultipleSelectionControl) = False Then
                Return False
            End If
            If LayerStringControl.Equals(objInfo.LayerStringControl) = False Then
                Return False
            End If
            If SearchStringControl.Equals(objInfo.SearchStringControl) = False Then
                Return False
            End If

            ' True is reached only after all fifteen checks have passed.
            Return True

        End Function
#End Region

    End Class
End Namespace
