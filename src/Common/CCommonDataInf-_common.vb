' Defines seven small value holders for the device data model. Each keeps its values as strings
' that start as "" rather than Nothing. Every class follows one pattern: private string fields
' behind read-write properties, a Copy that creates a new instance and assigns each property
' across, and an Equals overload that compares property by property. These overloads do not
' override Object.Equals or GetHashCode, so calls made through an Object reference and hash-based
' collections still use reference identity.
Namespace Common
    ' ####################################################################################################
    ' ##                                                                                                ##
    ' ##                                          CCommonDimension                                      ##
    ' ##                                                                                                ##
    ' ####################################################################################################
    Public Class CCommonDimension
        ' ----------------------------------------------------------------------------------------------------
        ' ### 定数・変数定義
        ' ----------------------------------------------------------------------------------------------------
        Private myX As String = ""
        ''' <summary>
        ''' Both coordinates are stored as text, not numbers, so "10" and "10.0" are different
        ''' values to Equals. No parsing or range check happens here.
        ''' </summary>
        Private myY As String = ""

        Public Property X() As String
            Get
                Return myX
            End Get
            Set(ByVal value As String)
                ' The setter accepts Nothing. Copy passes a Nothing through unchanged, but Equals
                ' throws NullReferenceException when this instance's X is Nothing, because X is
                ' the receiver of String.Equals.
                myX = value
            End Set
        End Property

        Public Property Y() As String
            Get
                Return myY
            End Get
            Set(ByVal value As String)
                myY = value
            End Set
        End Property

        ' ----------------------------------------------------------------------------------------------------
        ' ### Copy
        ' ----------------------------------------------------------------------------------------------------
        Public Function Copy() As CCommonDimension
            Dim myInfo As New CCommonDimension()
            With myInfo
                ' Assigning the string reference is a complete copy because String is immutable.
                ' Setting either instance later replaces its reference rather than changing shared
                ' text.
                .X = Me.X
                .Y = Me.Y
            End With
            Return myInfo
        End Function

        ' ----------------------------------------------------------------------------------------------------
        ' ### Equals
        ' ----------------------------------------------------------------------------------------------------
        Public Overloads Function Equals(ByVal objInfo As CCommonDimension) As Boolean
            ' objInfo must not be Nothing, because the With block reads its properties directly.
            With objInfo
                ' String.Equals compares ordinally and with case, so "a" against "A" returns
                ' False. A Nothing on objInfo's side just gives False, but a Nothing on this side
                ' throws.
                If Not Me.X.Equals(.X) Then Return False
                If Not Me.Y.Equals(.Y) Then Return False
            End With
            ' Reached only when both X and Y matched exactly.
            Return True
        End Function
    End Class

    ' ####################################################################################################
    ' ##                                                                                                ##
    ' ##                                          CCommonHorizontal                                     ##
    ' ##                                                                                                ##
    ' ####################################################################################################
    Public Class CCommonHorizontal
        ' ----------------------------------------------------------------------------------------------------
        ' ### 定数・変数定義
        ' ----------------------------------------------------------------------------------------------------
        Private myEnable As String = ""
        Private myDirection As String = ""
        Private myValue As String = ""
        ''' <summary>
        ''' Enable is what separates this class from CCommonHorizontal2. Its text is stored as
        ''' given, with no check that it holds a flag-like value.
        ''' </summary>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal value As String)
                myDirection = value
            End Set
        End Property

        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal value As String)
                ' The parameter value and the property Value differ only in case. Inside the
                ' setter the bare name refers to the parameter, so this stores the incoming text
                ' in the field.
                myValue = value
            End Set
        End Property

        ' ----------------------------------------------------------------------------------------------------
        ' ### Copy
        ' ----------------------------------------------------------------------------------------------------
        Public Function Copy() As CCommonHorizontal
            Dim myInfo As New CCommonHorizontal()
            With myInfo
                ' All three properties are carried over. A line left out here would leave the copy
                ' with the field initializer's "" instead of this instance's value.
                .Enable = Me.Enable
                .Direction = Me.Direction
                .Value = Me.Value
            End With
            Return myInfo
        End Function

        ' ----------------------------------------------------------------------------------------------------
        ' ### Equals
        ' ----------------------------------------------------------------------------------------------------
        Public Overloads Function Equals(ByVal objInfo As CCommonHorizontal) As Boolean
            With objInfo
                ' Enable is checked before Direction and Value. When Enable differs, the other two
                ' are never read, so a Nothing in this instance's Direction or Value goes
                ' unnoticed in that case.
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Direction.Equals(.Direction) Then Return False
                If Not Me.Value.Equals(.Value) Then Return False
            End With
            ' Reached only when Enable, Direction and Value all matched.
            Return True
        End Function
    End Class

    ' ####################################################################################################
    ' ##                                                                                                ##
    ' ##                                          CCommonHorizontal2                                    ##
    ' ##                                                                                                ##
    ' ####################################################################################################
    Public Class CCommonHorizontal2
        ' ----------------------------------------------------------------------------------------------------
        ' ### 定数・変数定義
        ' ----------------------------------------------------------------------------------------------------
        Private myDirection As String = ""
        ''' <summary>
        ''' Has the same Direction and Value pair as CCommonHorizontal but no Enable. The two are
        ''' unrelated types, so neither one's Equals overload accepts the other.
        ''' </summary>
        Private myValue As String = ""

        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal value As String)
                ' Stored without validation, so any text, Nothing included, is accepted here. Only
                ' Equals has trouble with Nothing.
                myDirection = value
            End Set
        End Property

        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal value As String)
                myValue = value
            End Set
        End Property

        ' ----------------------------------------------------------------------------------------------------
        ' ### Copy
        ' ----------------------------------------------------------------------------------------------------
        Public Function Copy() As CCommonHorizontal2
            Dim myInfo As New CCommonHorizontal2()
            With myInfo
                ' Copy mirrors the two fields one for one. A field added to this class must also
                ' be added here and in Equals, or the copy loses it and comparisons ignore it.
                .Direction = Me.Direction
                .Value = Me.Value
            End With
            Return myInfo
        End Function

        ' ----------------------------------------------------------------------------------------------------
        ' ### Equals
        ' ----------------------------------------------------------------------------------------------------
        Public Overloads Function Equals(ByVal objInfo As CCommonHorizontal2) As Boolean
            With objInfo
                ' Direction and Value are compared as exact text, so values that differ only in
                ' casing or surrounding spaces make the result False.
                If Not Me.Direction.Equals(.Direction) Then Return False
                If Not Me.Value.Equals(.Value) Then Return False
            End With
            ' Reached only when both strings matched.
            Return True
        End Function
    End Class

    ' ####################################################################################################
    ' ##                                                                                                ##
    ' ##                                          CCommonCreateCondition                                ##
    ' ##                                                                                                ##
    ' ####################################################################################################
    Public Class CCommonCreateCondition
        ' ----------------------------------------------------------------------------------------------------
        ' ### 定数・変数定義
        ' ----------------------------------------------------------------------------------------------------
        Private myAuto As String = ""
        Private myOverWrite As String = ""
        ''' <summary>
        ''' The property is named AutoInfo while its field is myAuto. Only AutoInfo is visible
        ''' outside the class, and Copy and Equals both use that name.
        ''' </summary>
        Public Property AutoInfo() As String
            Get
                Return myAuto
            End Get
            Set(ByVal value As String)
                myAuto = value
            End Set
        End Property

        Public Property OverWrite() As String
            Get
                Return myOverWrite
            End Get
            Set(ByVal value As String)
                ' Like the other setters in this namespace, it keeps the text as given, and
                ' Nothing is allowed.
                myOverWrite = value
            End Set
        End Property

        ' ----------------------------------------------------------------------------------------------------
        ' ### Copy
        ' ----------------------------------------------------------------------------------------------------
        Public Function Copy() As CCommonCreateCondition
            Dim myInfo As New CCommonCreateCondition()
            With myInfo
                ' Copy reads and writes through the public properties rather than the fields, so
                ' the getters and setters decide what gets copied.
                .AutoInfo = Me.AutoInfo
                .OverWrite = Me.OverWrite
            End With
            Return myInfo
        End Function

        ' ----------------------------------------------------------------------------------------------------
        ' ### Equals
        ' ----------------------------------------------------------------------------------------------------
        Public Overloads Function Equals(ByVal objInfo As CCommonCreateCondition) As Boolean
            With objInfo
                ' Requires objInfo and this instance's AutoInfo to be non-Nothing. A Nothing
                ' AutoInfo on objInfo only yields False.
                If Not Me.AutoInfo.Equals(.AutoInfo) Then Return False
                If Not Me.OverWrite.Equals(.OverWrite) Then Return False
            End With
            ' True only when AutoInfo and OverWrite both matched exactly.
            Return True
        End Function
    End Class

    ' ####################################################################################################
    ' ##                                                                                                ##
    ' ##                                          CCommonImplementVersion                               ##
    ' ##                                                                                                ##
    ' ####################################################################################################
    Public Class CCommonImplementVersion
        ' ----------------------------------------------------------------------------------------------------
        ' ### 定数・変数定義
        ' ----------------------------------------------------------------------------------------------------
        Private myCore As String = ""
        Private myDeviceCustomize As String = ""

        ''' <summary>
        ''' Core and DeviceCustomize are kept separately. Two instances with the same Core but
        ''' different DeviceCustomize text are unequal.
        ''' </summary>
        Public Property Core() As String
            Get
                Return myCore
            End Get
            Set(ByVal value As String)
                myCore = value
            End Set
        End Property

        Public Property DeviceCustomize() As String
            Get
                Return myDeviceCustomize
            End Get
            Set(ByVal value As String)
                myDeviceCustomize = value
            End Set
        End Property

        ' ----------------------------------------------------------------------------------------------------
        ' ### Copy
        ' ----------------------------------------------------------------------------------------------------
        Public Function Copy() As CCommonImplementVersion
            Dim myInfo As New CCommonImplementVersion()
            With myInfo
                ' Both parts go across as string references, so the copy stays independent of
                ' later changes to either instance.
                .Core = Me.Core
                .DeviceCustomize = Me.DeviceCustomize
            End With
            Return myInfo
        End Function

        ' ----------------------------------------------------------------------------------------------------
        ' ### Equals
        ' ----------------------------------------------------------------------------------------------------
        Public Overloads Function Equals(ByVal objInfo As CCommonImplementVersion) As Boolean
            With objInfo
                ' Versions are compared as text, not ordered: "1.10" and "1.1" are simply
                ' different, and nothing here decides which one is newer.
                If Not Me.Core.Equals(.Core) Then Return False
                If Not Me.DeviceCustomize.Equals(.DeviceCustomize) Then Return False
            End With
            ' Reached only when both version strings matched exactly.
            Return True
        End Function
    End Class

    ' ####################################################################################################
    ' ##                                                                                                ##
    ' ##                                          CCommonCommonGUIFlg                                   ##
    ' ##                                                                                                ##
    ' ####################################################################################################
    Public Class CCommonCommonGUIFlg
        ' ----------------------------------------------------------------------------------------------------
        ' ### 定数・変数定義
        ' ----------------------------------------------------------------------------------------------------
        Private myUsingCommonGui As String = ""
        ''' <summary>
        ''' All five values are strings, the flag-like ones included, not Booleans. Whatever text
        ''' means on or off is up to the code that sets them, and Equals treats any difference in
        ''' text as a difference.
        ''' </summary>
        Private myShowSaveCheck As String = ""
        Private myUserChecked As String = ""
        Private myTitle As String = ""
        Private myLanguage As String = ""

        Public Property UsingCommonGui() As String
            Get
                Return myUsingCommonGui
            End Get
            Set(ByVal value As String)
                myUsingCommonGui = value
            End Set
        End Property

        Public Property ShowSaveCheck() As String
            Get
                Return myShowSaveCheck
            End Get
            Set(ByVal value As String)
                myShowSaveCheck = value
            End Set
        End Property

        Public Property UserChecked() As String
            Get
                Return myUserChecked
            End Get
            Set(ByVal value As String)
                myUserChecked = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return myTitle
            End Get
            Set(ByVal value As String)
                myTitle = value
            End Set
        End Property

        ''' <summary>
        ''' Free text like Title. Ordinal comparison means "en" and "EN" count as different.
        ''' </summary>
        Public Property Language() As String
            Get
                Return myLanguage
            End Get
            Set(ByVal value As String)
                myLanguage = value
            End Set
        End Property

        ' ----------------------------------------------------------------------------------------------------
        ' ### Copy
        ' ----------------------------------------------------------------------------------------------------
        Public Function Copy() As CCommonCommonGUIFlg
            Dim myInfo As New CCommonCommonGUIFlg()
            With myInfo
                ' The five assignments match the five fields one for one. The new instance starts
                ' with every field set to "", so an omitted line would quietly reset that value in
                ' the copy.
                .UsingCommonGui = Me.UsingCommonGui
                .ShowSaveCheck = Me.ShowSaveCheck
                .UserChecked = Me.UserChecked
                .Title = Me.Title
                .Language = Me.Language
            End With
            Return myInfo
        End Function

        ' ----------------------------------------------------------------------------------------------------
        ' ### Equals
        ' ----------------------------------------------------------------------------------------------------
        Public Overloads Function Equals(ByVal objInfo As CCommonCommonGUIFlg) As Boolean
            With objInfo
                ' Checks run in field order and stop at the first mismatch. Title and Language
                ' take part too, so instances that differ only in title or language text are
                ' unequal.
                If Not Me.UsingCommonGui.Equals(.UsingCommonGui) Then Return False
                If Not Me.ShowSaveCheck.Equals(.ShowSaveCheck) Then Return False
                If Not Me.UserChecked.Equals(.UserChecked) Then Return False
                If Not Me.Title.Equals(.Title) Then Return False
                If Not Me.Language.Equals(.Language) Then Return False
            End With
            ' Reached only when all five strings matched.
            Return True
        End Function
    End Class

    ' ####################################################################################################
    ' ##                                                                                                ##
    ' ##                                    CCommonDeleteFlg                                            ##
    ' ##                                                                                                ##
    ' ####################################################################################################
    Public Class CCommonDeleteFlg
        ' ----------------------------------------------------------------------------------------------------
        ' ### 定数・変数定義
        ' ----------------------------------------------------------------------------------------------------
        Private myDeleteAll As String = ""
        ''' <summary>
        ''' DeleteAll and DeleteNo are independent strings. Nothing here keeps them consistent with
        ''' each other, so both are stored, copied and compared exactly as set.
        ''' </summary>
        Private myDeleteNo As String = ""

        Public Property DeleteAll() As String
            Get
                Return myDeleteAll
            End Get
            Set(ByVal value As String)
                myDeleteAll = value
            End Set
        End Property

        Public Property DeleteNo() As String
            Get
                Return myDeleteNo
            End Get
            Set(ByVal value As String)
                myDeleteNo = value
            End Set
        End Property

        ' ----------------------------------------------------------------------------------------------------
        ' ### Copy
        ' ----------------------------------------------------------------------------------------------------
        Public Function Copy() As CCommonDeleteFlg
            Dim myInfo As New CCommonDeleteFlg()
            With myInfo
                ' Both values are copied by reference, which is enough for immutable strings.
                .DeleteAll = Me.DeleteAll
                .DeleteNo = Me.DeleteNo
            End With
            Return myInfo
        End Function

        ' ----------------------------------------------------------------------------------------------------
        ' ### Equals
        ' ----------------------------------------------------------------------------------------------------
        Public Overloads Function Equals(ByVal objInfo As CCommonDeleteFlg) As Boolean
            With objInfo
                ' objInfo must not be Nothing. DeleteNo is read only when DeleteAll matched.
                If Not Me.DeleteAll.Equals(.DeleteAll) Then Return False
                If Not Me.DeleteNo.Equals(.DeleteNo) Then Return False
            End With
            ' Both delete values matched by ordinal comparison.
            Return True
        End Function
    End Class

End Namespace
