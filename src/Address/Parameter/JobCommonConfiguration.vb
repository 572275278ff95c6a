' Defines XML-serializable holders for a job's shared settings: job identity with box, tracking
' and lock details, color and fax modes, notification, numbering, page layout, margin erase,
' original image type, orientation and original size. Every stored scalar setting is a String, so
' the serializer writes the text exactly as held. Boolean and Double views are worked out on
' demand by XmlIgnore properties that parse that text. CJobCommonConfiguration is the root and
' CJobInfo nests further holders; where a class defines Copy, Equals or SetDefault, it calls the
' nested holder's method of the same name, so copying, comparing or resetting the root reaches the
' levels it owns. Copy always builds fresh instances, so a copy can be edited without changing its
' source.
Imports System.Xml.Serialization

Namespace Address.Parameter
    '''--------------------------------------------------------------------------------
    '''<summary>
    '''Class  : CJobCommonConfiguration
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType("JobCommonConfiguration") _
    > Public Class CJobCommonConfiguration

        '===============================================================================
        ' Variables Declaration
        '===============================================================================
#Region " Variables Declaration "

#End Region

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Created with New so the property starts as a live object. Copy, Equals and SetDefault
        ''' use it without a Nothing check, so assigning Nothing through the setter makes all three
        ''' throw NullReferenceException.
        ''' </summary>
        Private myJobInfo As New CJobInfo
        Public Property JobInfo() As CJobInfo
            Get
                Return myJobInfo
            End Get
            Set(ByVal Value As CJobInfo)
                myJobInfo = Value
            End Set
        End Property

        ''' <summary>
        ''' Same rule as JobInfo: it starts as a new instance, and Copy, Equals and SetDefault all
        ''' dereference it without checking for Nothing.
        ''' </summary>
        Private myColorInfo As New CColorInfo
        Public Property ColorInfo() As CColorInfo
            Get
                Return myColorInfo
            End Get
            Set(ByVal Value As CColorInfo)
                myColorInfo = Value
            End Set
        End Property

        ''' <summary>
        ''' Same rule as the other two children: it is created up front, and the three methods below
        ''' assume it is never Nothing.
        ''' </summary>
        Private myImageAdjust As New CImageAdjust
        Public Property ImageAdjust() As CImageAdjust
            Get
                Return myImageAdjust
            End Get
            Set(ByVal Value As CImageAdjust)
                myImageAdjust = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Copy Instance
        '''</summary>
        '''<returns>Instance</returns>
        '''--------------------------------------------------------------------------------
        Function Copy() As CJobCommonConfiguration

            ' Builds a deep copy. Each child is replaced by the result of its own Copy rather than
            ' by a shared reference, so changing the copy's JobInfo, ColorInfo or ImageAdjust
            ' leaves this instance unchanged. The fresh instance's own default children are simply
            ' discarded.
            Dim objInfo As New CJobCommonConfiguration


            With objInfo

                .JobInfo = Me.JobInfo.Copy
                .ColorInfo = Me.ColorInfo.Copy
                .ImageAdjust = Me.ImageAdjust.Copy

            End With

            ' The returned object shares no child holder with Me. Only immutable strings deeper
            ' down may be shared.
            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CJobCommonConfiguration) As Boolean


            ' Passing Nothing throws NullReferenceException at the first member access inside this
            ' With block. This overload only adds a typed comparison; a call made through an
            ' Object reference, as collections do, still uses Object.Equals reference equality,
            ' and GetHashCode is not changed.
            With objInfo

                ' The children are compared in the order JobInfo, ColorInfo, ImageAdjust. The
                ' first mismatch returns at once, so the later comparisons are not run.
                If Me.JobInfo.Equals(.JobInfo) = False Then Return (False)
                If Me.ColorInfo.Equals(.ColorInfo) = False Then Return (False)
                If Me.ImageAdjust.Equals(.ImageAdjust) = False Then Return (False)

            End With

            ' Reached only when all three child comparisons report equal.
            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' Resets the children in place instead of replacing them. Any code that kept a
            ' reference from the JobInfo, ColorInfo or ImageAdjust getter sees the default values
            ' afterwards.
            myJobInfo.SetDefault()
            myColorInfo.SetDefault()
            myImageAdjust.SetDefault()

        End Sub

#End Region


    End Class

    '''--------------------------------------------------------------------------------
    '''<summary>
    ''' Class  : CJobInfo
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType("JobInfo") _
    > Public Class CJobInfo

        '===============================================================================
        ' Constant Declaration
        '===============================================================================
#Region " Constant Declaration "
#End Region

        '===============================================================================
        ' Variables Declaration
        '===============================================================================
#Region " Variables Declaration "
#End Region

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' The default "Copy" is also what SetDefault restores. Equals compares it as an ordinal,
        ''' case-sensitive string, so "copy" and "Copy" count as different.
        ''' </summary>
        Private myJobType As String = "Copy"
        Public Property JobType() As String
            Get
                Return myJobType
            End Get
            Set(ByVal Value As String)
                myJobType = Value
            End Set
        End Property

        Private myJobName As String = ""
        Public Property JobName() As String
            Get
                Return myJobName
            End Get
            Set(ByVal Value As String)
                myJobName = Value
            End Set
        End Property

        ''' <summary>
        ''' The box number is held as text and compared as text, so "0" and "00" are unequal even
        ''' though they are numerically the same.
        ''' </summary>
        Private myBoxID As String = "0"
        Public Property BoxID() As String
            Get
                Return myBoxID
            End Get
            Set(ByVal Value As String)
                myBoxID = Value
            End Set
        End Property

        ''' <summary>
        ''' Created up front. Copy and Equals dereference it, and SetDefault resets this same object
        ''' in place rather than swapping in a new one.
        ''' </summary>
        Private myBoxAttribute As New CBoxAttribute
        Public Property BoxAttribute() As CBoxAttribute
            Get
                Return myBoxAttribute
            End Get
            Set(ByVal Value As CBoxAttribute)
                myBoxAttribute = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain text that Copy duplicates and Equals includes, so two jobs that differ only in
        ''' this field compare unequal.
        ''' </summary>
        Private myPassword As String = ""
        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal Value As String)
                myPassword = Value
            End Set
        End Property

        ''' <summary>
        ''' Copy clones this list through its own Copy. SetDefault, unlike its handling of the other
        ''' nested holders, replaces it with a brand-new instance, so a reference taken earlier from
        ''' the getter keeps the old contents and is no longer attached to this job.
        ''' </summary>
        Private myBoxJobIDList As New CBoxJobIDList
        Public Property BoxJobIDList() As CBoxJobIDList
            Get
                Return myBoxJobIDList
            End Get
            Set(ByVal Value As CBoxJobIDList)
                myBoxJobIDList = Value
            End Set
        End Property

        ''' <summary>
        ''' CStr(False) stores the word "False", so the serialized XML carries True/False text.
        ''' IsProofPrint is the typed view of this same field.
        ''' </summary>
        Private myProofPrint As String = CStr(False)
        Public Property ProofPrint() As String
            Get
                Return myProofPrint
            End Get
            Set(ByVal Value As String)
                myProofPrint = Value
            End Set
        End Property

        Private myTrackInfo As New CJobTrackInfo
        Public Property TrackInfo() As CJobTrackInfo
            Get
                Return myTrackInfo
            End Get
            Set(ByVal Value As CJobTrackInfo)
                myTrackInfo = Value
            End Set
        End Property

        Private myLockJobInfo As New CLockJobInfo
        Public Property LockJobInfo() As CLockJobInfo
            Get
                Return myLockJobInfo
            End Get
            Set(ByVal Value As CLockJobInfo)
                myLockJobInfo = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Copy Instance
        '''</summary>
        '''<returns>Instance</returns>
        '''--------------------------------------------------------------------------------
        Function Copy() As CJobInfo

            ' Strings are assigned directly because they are immutable, so sharing them is
            ' harmless. The four nested holders go through their own Copy, so none of them is
            ' shared with the source.
            Dim objInfo As New CJobInfo

            With objInfo

                .JobType = Me.JobType
                .JobName = Me.JobName
                .BoxID = Me.BoxID
                .BoxAttribute = Me.BoxAttribute.Copy
                .Password = Me.Password
                .BoxJobIDList = Me.BoxJobIDList.Copy                '(2014/02/06)
                .ProofPrint = Me.ProofPrint
                .TrackInfo = Me.TrackInfo.Copy
                .LockJobInfo = Me.LockJobInfo.Copy
            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CJobInfo) As Boolean


            ' A Nothing argument throws as soon as a member is read. A Nothing string on this side
            ' throws NullReferenceException, while a Nothing on the other side just makes
            ' String.Equals return False.
            With objInfo

                ' String comparisons here are ordinal and case-sensitive. ProofPrint is compared
                ' as raw text, so "True" against "true" is a mismatch even though IsProofPrint
                ' returns True for both.
                If Me.JobType.Equals(.JobType) = False Then Return (False)
                If Me.JobName.Equals(.JobName) = False Then Return (False)
                If Me.BoxID.Equals(.BoxID) = False Then Return (False)
                If Me.BoxAttribute.Equals(.BoxAttribute) = False Then Return (False)
                If Me.Password.Equals(.Password) = False Then Return (False)
                If Me.BoxJobIDList.Equals(.BoxJobIDList) = False Then Return (False)
                If Me.ProofPrint.Equals(.ProofPrint) = False Then Return (False)
                If Me.TrackInfo.Equals(.TrackInfo) = False Then Return (False)
                If Me.LockJobInfo.Equals(.LockJobInfo) = False Then Return (False)
            End With

            ' Reached only when every scalar field matches and all four nested holders report
            ' equal.
            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' The scalar values repeat the field initializers exactly, so after a reset the
            ' scalars match those of a freshly constructed CJobInfo.
            myJobType = "Copy"
            myJobName = ""
            myBoxID = "0"
            ' The nested holders are reset in place, keeping the same object references, except
            ' BoxJobIDList just below.
            myBoxAttribute.SetDefault()
            myPassword = ""
            ' A new instance replaces the old list. Any references to the previous list stay valid
            ' but no longer belong to this job.
            myBoxJobIDList = New CBoxJobIDList
            myProofPrint = CStr(False)
            myTrackInfo.SetDefault()
            myLockJobInfo.SetDefault()

        End Sub

#End Region
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Proofprint
        '''</summary>
        '''--------------------------------------------------------------------------------
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsProofPrint() As Boolean
            Get
                ' Excluded from XML, so only the text form is serialized. CBool accepts "True" or
                ' "False" in any letter case and maps numeric text to non-zero = True ("1" gives
                ' True, "0" gives False). Any other text, including "", throws
                ' InvalidCastException.
                Return (CBool(myProofPrint))
            End Get

            Set(ByVal Value As Boolean)
                ' CStr(Boolean) writes "True" or "False", which the getter can always parse back.
                myProofPrint = CStr(Value)
            End Set
        End Property

    End Class


    '''--------------------------------------------------------------------------------
    '''<summary>
    ''' Class  : CJobNumber
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType("JobNumber") _
   > Public Class CJobNumber

        '===============================================================================
        ' Variables Declaration
        '===============================================================================

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Starts empty. This class has no SetDefault, so the value only returns to "" through a
        ''' new instance or an explicit assignment.
        ''' </summary>
        Private myEnable As String = ""
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "
        Function Copy() As CJobNumber

            ' Copies the single text field. Nothing nested needs cloning.
            Dim objInfo As New CJobNumber

            With objInfo

                .Enable = Me.Enable

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CJobNumber) As Boolean


            With objInfo

                ' An ordinal, case-sensitive text comparison. An Enable of Nothing on this side
                ' throws NullReferenceException.
                If Me.Enable.Equals(.Enable) = False Then Return (False)

            End With

            Return (True)

        End Function

#End Region

    End Class

    ''' <summary>
    ''' 監査証書(3.25.1)
    ''' </summary>
    <System.Xml.Serialization.XmlType("JobTrackInfo") _
    > Public Class CJobTrackInfo

        '===============================================================================
        ' Variables Declaration
        '===============================================================================
#Region " Variables Declaration "


#End Region
        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Both tracking fields start empty and SetDefault clears them to "" again, so a new
        ''' instance and a reset instance compare equal.
        ''' </summary>
        Private myTrackName As String = ""
        Public Property TrackName() As String
            Get
                Return myTrackName
            End Get
            Set(ByVal Value As String)
                myTrackName = Value
            End Set

        End Property

        Private myTrackPassword As String = ""
        Public Property TrackPassword() As String
            Get
                Return myTrackPassword
            End Get

            Set(ByVal Value As String)
                myTrackPassword = Value
            End Set

        End Property
#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Copy Instance
        '''</summary>
        '''<returns>Instance</returns>
        '''--------------------------------------------------------------------------------
        Function Copy() As CJobTrackInfo

            ' A field-by-field copy. Both members are strings, so the copy is fully independent.
            Dim objInfo As New CJobTrackInfo

            With objInfo

                .TrackName = Me.TrackName
                .TrackPassword = Me.TrackPassword

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CJobTrackInfo) As Boolean

            With objInfo

                ' TrackName is checked before TrackPassword, and the method returns False at the
                ' first ordinal mismatch.
                If Me.TrackName.Equals(.TrackName) = False Then Return (False)
                If Me.TrackPassword.Equals(.TrackPassword) = False Then Return (False)

            End With

            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' Restores the same empty values the initializers give.
            myTrackName = ""
            myTrackPassword = ""

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Lockジョブ設定
    ''' </summary>
    <System.Xml.Serialization.XmlType("LockJobInfo") _
    > Public Class CLockJobInfo

        '===============================================================================
        ' Variables Declaration
        '===============================================================================
#Region " Variables Declaration "


#End Region
        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Both lock fields start as "" and SetDefault clears them to "" again, so construction and
        ''' reset give equal objects.
        ''' </summary>
        Private myLockJobID As String = ""
        Public Property LockJobID() As String
            Get
                Return myLockJobID
            End Get
            Set(ByVal Value As String)
                myLockJobID = Value
            End Set

        End Property

        Private myLockPassword As String = ""
        Public Property LockPassword() As String
            Get
                Return myLockPassword
            End Get

            Set(ByVal Value As String)
                myLockPassword = Value
            End Set

        End Property
#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Copy Instance
        '''</summary>
        '''<returns>Instance</returns>
        '''--------------------------------------------------------------------------------
        Function Copy() As CLockJobInfo

            ' The result shares only immutable strings with the source.
            Dim objInfo As New CLockJobInfo

            With objInfo
                .LockJobID = Me.LockJobID
                .LockPassword = Me.LockPassword
            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CLockJobInfo) As Boolean


            With objInfo

                ' Ordinal, case-sensitive comparison. LockJobID is checked before LockPassword.
                If Me.LockJobID.Equals(.LockJobID) = False Then Return (False)
                If Me.LockPassword.Equals(.LockPassword) = False Then Return (False)

            End With

            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' Clears both fields back to their initial empty text.
            myLockJobID = ""
            myLockPassword = ""

        End Sub

#End Region

    End Class

    '''--------------------------------------------------------------------------------
    '''<summary>
    ''' Class  : CMonoColor
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType("MonoColor") _
   > Public Class CMonoColor

        '===============================================================================
        ' Variables Declaration
        '===============================================================================

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Both defaults, "Sight" and "Red", are the same values SetDefault restores, so a new
        ''' instance equals a reset one.
        ''' </summary>
        Private myMode As String = "Sight"
        Public Property Mode() As String
            Get
                Return myMode
            End Get
            Set(ByVal Value As String)
                myMode = Value
            End Set
        End Property

        Private myColor As String = "Red"
        Public Property Color() As String
            Get
                Return myColor
            End Get
            Set(ByVal Value As String)
                myColor = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Copy Instance
        '''</summary>
        '''<returns>Instance</returns>
        '''--------------------------------------------------------------------------------
        Function Copy() As CMonoColor

            ' A straight field copy of two strings.
            Dim objInfo As New CMonoColor

            With objInfo
                .Mode = Me.Mode
                .Color = Me.Color
            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CMonoColor) As Boolean

            With objInfo
                ' Both fields are compared ordinally. A Nothing field on this side throws
                ' NullReferenceException.
                If Me.Mode.Equals(.Mode) = False Then Return (False)
                If Me.Color.Equals(.Color) = False Then Return (False)
            End With

            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()
            ' Mirrors the field initializers.
            myMode = "Sight"
            myColor = "Red"
        End Sub

#End Region

    End Class

    '''--------------------------------------------------------------------------------
    '''<summary>
    ''' Class  : CNetworkFaxMode
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType("NetworkFaxMode") _
    > Public Class CNetworkFaxMode

        '===============================================================================
        ' Constant Declaration
        '===============================================================================
#Region " Constant Declaration "

        ''' <summary>
        ''' Named values for Model. The Model setter does not check against them, so any text is
        ''' stored as given.
        ''' </summary>
        Public Const Model_Monochrome As String = "Monochrome"
        Public Const Model_Color As String = "Color"

#End Region

        '===============================================================================
        ' Variables Declaration
        '===============================================================================

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Has no initializer. The constructor supplies Monochrome instead, and because
        ''' XmlSerializer calls the parameterless constructor before setting properties, XML that
        ''' lacks a Model element also leaves it at "Monochrome".
        ''' </summary>
        Private myModel As String
        Public Property Model() As String
            Get
                Return myModel
            End Get
            Set(ByVal Value As String)
                myModel = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "
        ''' <summary>
        ''' Gives Model its starting value. Copy and SetDefault rely on this same constant.
        ''' </summary>
        Public Sub New()
            myModel = Model_Monochrome
        End Sub
        Function Copy() As CNetworkFaxMode

            ' Calling New runs the constructor first, so Model is briefly "Monochrome" before
            ' being overwritten with the source value.
            Dim objInfo As New CNetworkFaxMode

            With objInfo

                .Model = Me.Model

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CNetworkFaxMode) As Boolean


            With objInfo

                ' An ordinal text comparison. "Color" and "color" are different models here.
                If Me.Model.Equals(.Model) = False Then Return (False)

            End With

            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' Restores the same value the constructor sets.
            myModel = Model_Monochrome

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' 通知モード(3.25.2)
    ''' </summary>
    <System.Xml.Serialization.XmlType("NotificationMode") _
    > Public Class CNotificationMode

        '===============================================================================
        ' Variables Declaration
        '===============================================================================
#Region " Variables Declaration "


#End Region
        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Holds the word "False" from CStr(False). Copy passes this text through unchanged, while
        ''' Equals compares its parsed Boolean.
        ''' </summary>
        Private myNotification As String = CStr(False)
        Public Property Notification() As String
            Get
                Return myNotification
            End Get
            Set(ByVal Value As String)
                myNotification = Value
            End Set

        End Property

        ''' <summary>
        ''' Created up front because Copy, Equals and SetDefault all dereference it.
        ''' </summary>
        Private myEmailMode As New CEmailMode
        Public Property EmailMode() As CEmailMode
            Get
                Return (myEmailMode)
            End Get

            Set(ByVal Value As CEmailMode)
                myEmailMode = Value
            End Set

        End Property
#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "

        Function Copy() As CNotificationMode

            ' Notification is copied as raw text, so a source holding "true" produces a copy
            ' holding "true". EmailMode is cloned through its own Copy.
            Dim objInfo As New CNotificationMode

            With objInfo

                .Notification = Me.Notification
                .EmailMode = Me.EmailMode.Copy

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CNotificationMode) As Boolean

            With objInfo

                ' Compares the parsed Booleans, not the text. "True" against "true" is equal, and
                ' so is "1" against "True". Text that CBool cannot parse on either side throws
                ' InvalidCastException.
                If Me.IsNotification.Equals(.IsNotification) = False Then Return (False)
                If Me.EmailMode.Equals(.EmailMode) = False Then Return (False)

            End With

            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' Resets the flag text and resets EmailMode in place, so references to EmailMode taken
            ' earlier stay attached.
            myNotification = CStr(False)
            myEmailMode.SetDefault()

        End Sub

#End Region
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Notification
        '''</summary>
        '''--------------------------------------------------------------------------------
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsNotification() As Boolean
            Get
                ' Parsed with CBool on every read. An empty or non-Boolean, non-numeric text
                ' throws InvalidCastException.
                Return (CBool(myNotification))
            End Get

            Set(ByVal Value As Boolean)
                ' Writes "True" or "False", keeping the field parseable by the getter and by
                ' Equals.
                myNotification = CStr(Value)
            End Set
        End Property
    End Class

    '''--------------------------------------------------------------------------------
    '''<summary>
    ''' Class  : CNumbering
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType("Numbering") _
   > Public Class CNumbering

        '===============================================================================
        ' Variables Declaration
        '===============================================================================

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' All six numbering fields start as "". The class defines no SetDefault and no typed
        ''' views, so every value is raw text.
        ''' </summary>
        Private myEnable As String = ""
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myOnly1stPage As String = ""
        Public Property Only1stPage() As String
            Get
                Return myOnly1stPage
            End Get
            Set(ByVal Value As String)
                myOnly1stPage = Value
            End Set
        End Property

        Private myStartDocument As String = ""
        Public Property StartDocument() As String
            Get
                Return myStartDocument
            End Get
            Set(ByVal Value As String)
                myStartDocument = Value
            End Set
        End Property

        Private myType As String = ""
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        Private myDensity As String = ""
        Public Property Density() As String
            Get
                Return myDensity
            End Get
            Set(ByVal Value As String)
                myDensity = Value
            End Set
        End Property

        Private myColor As String = ""
        Public Property Color() As String
            Get
                Return myColor
            End Get
            Set(ByVal Value As String)
                myColor = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "

        Function Copy() As CNumbering

            ' Copies all six strings. The copy shares nothing mutable with the source.
            Dim objInfo As New CNumbering

            With objInfo

                .Enable = Me.Enable
                .Only1stPage = Me.Only1stPage
                .StartDocument = Me.StartDocument
                .Type = Me.Type
                .Density = Me.Density
                .Color = Me.Color

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CNumbering) As Boolean

            With objInfo

                ' The fields are compared ordinally in declaration order, and the first mismatch
                ' returns False. A Nothing field on this side throws NullReferenceException.
                If Me.Enable.Equals(.Enable) = False Then Return (False)
                If Me.Only1stPage.Equals(.Only1stPage) = False Then Return (False)
                If Me.StartDocument.Equals(.StartDocument) = False Then Return (False)
                If Me.Type.Equals(.Type) = False Then Return (False)
                If Me.Density.Equals(.Density) = False Then Return (False)
                If Me.Color.Equals(.Color) = False Then Return (False)

            End With

            Return (True)

        End Function

#End Region

    End Class

    '''--------------------------------------------------------------------------------
    '''<summary>
    ''' Class  : CNup
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.Address.Parameter") _
     > Public Class CNup

        '===============================================================================
        ' Variables Declaration
        '===============================================================================

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' The class's XmlType gives only a Namespace, so the XML type name falls back to the class
        ''' name CNup inside that namespace. Both fields start as "" and the class has no
        ''' SetDefault.
        ''' </summary>
        Private myMode As String = ""
        Public Property Mode() As String
            Get
                Return myMode
            End Get
            Set(ByVal Value As String)
                myMode = Value
            End Set
        End Property

        Private myNupModeOrder As String = ""
        Public Property NupModeOrder() As String
            Get
                Return myNupModeOrder
            End Get
            Set(ByVal Value As String)
                myNupModeOrder = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "

        Function Copy() As CNup

            ' A plain two-field string copy.
            Dim objInfo As New CNup

            With objInfo

                .Mode = Me.Mode
                .NupModeOrder = Me.NupModeOrder

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As CNup) As Boolean

            With objInfo

                ' Mode and NupModeOrder are compared as ordinal, case-sensitive text.
                If Me.Mode.Equals(.Mode) = False Then Return (False)
                If Me.NupModeOrder.Equals(.NupModeOrder) = False Then Return (False)

            End With

            Return (True)

        End Function

#End Region

    End Class

    ''' <summary>
    ''' 原稿余白消去(3.25.2)
    ''' </summary>
    <System.Xml.Serialization.XmlType("OriginalErase") _
    > Public Class COriginalErase

        '===============================================================================
        ' Variables Declaration
        '===============================================================================
#Region " Variables Declaration "


#End Region
        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' The frame-erase flag is stored as "False" text. IsFrameErase parses it.
        ''' </summary>
        Private myFrameErase As String = CStr(False)
        Public Property FrameErase() As String
            Get
                Return myFrameErase
            End Get
            Set(ByVal Value As String)
                myFrameErase = Value
            End Set

        End Property

        ''' <summary>
        ''' Each margin is kept as text starting at "0". The matching *Value property reads it as a
        ''' Double and maps non-numeric text to 0.
        ''' </summary>
        Private myCenter As String = "0"
        Public Property Center() As String
            Get
                Return myCenter
            End Get
            Set(ByVal Value As String)
                myCenter = Value
            End Set

        End Property

        Private myTop As String = "0"
        Public Property Top() As String
            Get
                Return myTop
            End Get
            Set(ByVal Value As String)
                myTop = Value
            End Set

        End Property

        Private myBottom As String = "0"
        Public Property Bottom() As String
            Get
                Return myBottom
            End Get
            Set(ByVal Value As String)
                myBottom = Value
            End Set

        End Property

        Private myLeft As String = "0"
        Public Property Left() As String
            Get
                Return myLeft
            End Get
            Set(ByVal Value As String)
                myLeft = Value
            End Set

        End Property

        Private myRight As String = "0"
        Public Property Right() As String
            Get
                Return myRight
            End Get
            Set(ByVal Value As String)
                myRight = Value
            End Set

        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Copy Instance
        '''</summary>
        '''<returns>Instance</returns>
        '''--------------------------------------------------------------------------------
        Function Copy() As COriginalErase

            ' Copies the raw text of the flag and all five margins, so formatting such as "5.0" is
            ' preserved in the copy.
            Dim objInfo As New COriginalErase

            With objInfo

                .FrameErase = Me.FrameErase
                .Center = Me.Center
                .Top = Me.Top
                .Bottom = Me.Bottom
                .Left = Me.Left
                .Right = Me.Right

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As COriginalErase) As Boolean

            ' Compares the parsed FrameErase flag, then each margin numerically. Top, Center, Left
            ' and Right are compared only when this instance's own text is numeric.
            With objInfo

                ' Compares the Boolean view, so "True" and "true" match. Unparseable text on
                ' either side throws InvalidCastException.
                If Me.IsFrameErase.Equals(.IsFrameErase) = False Then Return (False)
                ' Compared by value, not text: "5" against "5.0" gives 5 = 5, so they are equal.
                ' If this side is not numeric, for example "", the Center check is skipped
                ' entirely. If this side is numeric but the other is not, CDbl(.Center) throws
                ' InvalidCastException.
                If IsNumeric(myCenter) Then
                    If CDbl(Me.Center) <> CDbl(.Center) Then Return (False)
                End If
                ' Same rule as Center: the check runs only when this side's Top text is numeric.
                If IsNumeric(Me.Top) Then
                    If CDbl(Me.Top) <> CDbl(.Top) Then Return (False)
                End If
                ' Bottom goes through BottomValue, which already turns non-numeric text into 0.
                ' IsNumeric on that Double always passes, so both sides are always compared: "abc"
                ' against "0" is equal (0 = 0), and "" against "3" is unequal. No exception comes
                ' from the other side's text here.
                If IsNumeric(Me.BottomValue) Then
                    If CDbl(Me.BottomValue) <> CDbl(.BottomValue) Then Return (False)
                End If
                ' Same pattern as Center, guarded by this instance's own Left text.
                If IsNumeric(myLeft) Then
                    If CDbl(Me.Left) <> CDbl(.Left) Then Return (False)
                End If
                ' Same pattern as Center, guarded by this instance's own Right text.
                If IsNumeric(myRight) Then
                    If CDbl(Me.Right) <> CDbl(.Right) Then Return (False)
                End If

            End With

            ' Reached when the flag matches and no margin that was actually checked differs.
            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' Restores the same values the field initializers give: flag "False" and all margins
            ' "0".
            myFrameErase = CStr(False)
            myCenter = "0"
            myTop = "0"
            myBottom = "0"
            myLeft = "0"
            myRight = "0"

        End Sub

#End Region
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' FrameErase
        '''</summary>
        '''--------------------------------------------------------------------------------
        <System.Xml.Serialization.XmlIgnore()> _
           Public Property IsFrameErase() As Boolean
            Get
                ' Excluded from XML. CBool throws InvalidCastException on text that is neither a
                ' Boolean word nor a number.
                Return (CBool(myFrameErase))
            End Get

            Set(ByVal Value As Boolean)
                myFrameErase = CStr(Value)
            End Set
        End Property
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Center
        '''</summary>
        '''--------------------------------------------------------------------------------
        <System.Xml.Serialization.XmlIgnore()> _
           Public Property CenterValue() As Double
            Get
                ' Never throws. Non-numeric text, including "", reads as 0, so "abc" and "0" both
                ' read as 0.
                If IsNumeric(myCenter) = True Then
                    Return (CDbl(myCenter))
                Else
                    Return 0
                End If
            End Get

            Set(ByVal Value As Double)
                ' Stores VB's string form of the Double; for example, 2.5 becomes "2.5" when the
                ' current culture uses a period. CDbl and IsNumeric read it back under the same
                ' culture rules, so the getter returns 2.5.
                myCenter = CType(Value, String)
            End Set
        End Property
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Top
        '''</summary>
        '''--------------------------------------------------------------------------------
        <System.Xml.Serialization.XmlIgnore()> _
           Public Property TopValue() As Double
            Get
                ' Like CenterValue: numeric text converts with CDbl, and anything else reads as 0.
                If IsNumeric(myTop) = True Then
                    Return (CDbl(myTop))
                Else
                    Return 0
                End If
            End Get

            Set(ByVal Value As Double)
                ' Replaces the text with the Double's string form, overwriting any original
                ' formatting such as "05".
                myTop = CType(Value, String)
            End Set

        End Property
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Bottom
        '''</summary>
        '''--------------------------------------------------------------------------------
        <System.Xml.Serialization.XmlIgnore()> _
           Public Property BottomValue() As Double
            Get
                ' Like the other margin getters. Equals depends on this 0 fallback for its Bottom
                ' comparison.
                If IsNumeric(myBottom) = True Then
                    Return (CDbl(myBottom))
                Else
                    Return 0
                End If
            End Get

            Set(ByVal Value As Double)
                ' Stores the converted text, which Equals then reads back through this property's
                ' getter.
                myBottom = CType(Value, String)
            End Set

        End Property
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Left
        '''</summary>
        '''--------------------------------------------------------------------------------
        <System.Xml.Serialization.XmlIgnore()> _
           Public Property LeftValue() As Double
            Get
                ' Non-numeric Left text reads as 0 here. Equals, however, skips the Left
                ' comparison in that case.
                If IsNumeric(myLeft) = True Then
                    Return (CDbl(myLeft))
                Else
                    Return 0
                End If
            End Get

            Set(ByVal Value As Double)
                ' Converts the Double to text the same way as the other margin setters.
                myLeft = CType(Value, String)
            End Set


        End Property
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Right
        '''</summary>
        '''--------------------------------------------------------------------------------
        <System.Xml.Serialization.XmlIgnore()> _
           Public Property RightValue() As Double
            Get
                ' Numeric text converts with CDbl. Anything else gives 0 rather than an error.
                If IsNumeric(myRight) = True Then
                    Return (CDbl(myRight))
                Else
                    Return 0
                End If
            End Get

            Set(ByVal Value As Double)
                ' Stores the Double's string form as the Right margin text.
                myRight = CType(Value, String)
            End Set

        End Property
    End Class

    '''--------------------------------------------------------------------------------
    '''<summary>
    ''' Class  : COriginalImage
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType("OriginalImage") _
   > Public Class COriginalImage

        '===============================================================================
        ' Constant Declaration
        '===============================================================================
#Region " Constant Declaration "
        ''' <summary>
        ''' Named image types. The Type setter stores any text, so values outside this list pass
        ''' through unchecked.
        ''' </summary>
        Public Const OriginalImage_Text As String = "Text"
        Public Const OriginalImage_TextPhoto As String = "TextPhoto"
        Public Const OriginalImage_Photo As String = "Photo"
        Public Const OriginalImage_LowContrastOriginal As String = "LowContrastOriginal"
        Public Const OriginalImage_TextPrintedPhoto As String = "TextPrintedPhoto"
        Public Const OriginalImage_PrintedPhoto As String = "PrintedPhoto"
        Public Const OriginalImage_Map As String = "Map"
        Public Const OriginalImage_GenerationCopy As String = "GenerationCopy"

#End Region

        '===============================================================================
        ' Variables Declaration
        '===============================================================================

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Starts at TextPrintedPhoto, the same value SetDefault restores.
        ''' </summary>
        Private myType As String = OriginalImage_TextPrintedPhoto
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "

        Function Copy() As COriginalImage

            ' A single-string copy.
            Dim objInfo As New COriginalImage

            With objInfo

                .Type = Me.Type

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As COriginalImage) As Boolean

            With objInfo

                ' An ordinal match on the type text. "text" does not equal OriginalImage_Text.
                If Me.Type.Equals(.Type) = False Then Return (False)

            End With

            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' Mirrors the field initializer.
            myType = OriginalImage_TextPrintedPhoto

        End Sub

#End Region

    End Class

    '''--------------------------------------------------------------------------------
    '''<summary>
    ''' Class  : COriginalOrientation
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType("OriginalOrientation") _
   > Public Class COriginalOrientation

        '===============================================================================
        ' Constant Declaration
        '===============================================================================
#Region " Constant Declaration "

        ''' <summary>
        ''' Named direction values. The Direction setter does not enforce them.
        ''' </summary>
        Public Const Direction_Top As String = "Top"
        Public Const Direction_Left As String = "Left"
        Public Const Direction_Right As String = "Right"
        Public Const Direction_Bottom As String = "Bottom"

#End Region

        '===============================================================================
        ' Variables Declaration
        '===============================================================================

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Starts as "" but SetDefault sets "Top", so a new instance compared with a reset one
        ''' gives "" against "Top" and Equals returns False.
        ''' </summary>
        Private myDirection As String = ""
        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal Value As String)
                myDirection = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "

        Function Copy() As COriginalOrientation

            ' Copies the current Direction text whether it is "" or one of the constants.
            Dim objInfo As New COriginalOrientation

            With objInfo

                .Direction = Me.Direction

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As COriginalOrientation) As Boolean

            With objInfo

                ' An ordinal text comparison of Direction.
                If Me.Direction.Equals(.Direction) = False Then Return (False)

            End With

            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' Uses Direction_Top, which differs from the empty initial value.
            myDirection = Direction_Top

        End Sub
#End Region

    End Class

    '''--------------------------------------------------------------------------------
    '''<summary>
    ''' Class  : COriginalSize
    '''</summary>
    '''--------------------------------------------------------------------------------
    <System.Xml.Serialization.XmlType(TypeName:="OriginalSize") > _
    Public Class COriginalSize

        '===============================================================================
        ' Constant Declaration
        '===============================================================================

#Region " Constant Declaration "

        ''' <summary>
        ''' Feed-direction texts. The FeedDirection setter does not check against them.
        ''' </summary>
        Public Const FeedDirection_SEF As String = "Sef"
        Public Const FeedDirection_LEF As String = "Lef"

        ''' <summary>
        ''' Size codes for SizeCode. The setter accepts any text, and SetDefault picks SizeCode_A3.
        ''' </summary>
        Public Const SizeCode_A3 As String = "A3"
        Public Const SizeCode_B4 As String = "B4"
        Public Const SizeCode_A4 As String = "A4"
        Public Const SizeCode_B5 As String = "B5"
        Public Const SizeCode_A5 As String = "A5"
        Public Const SizeCode_B6 As String = "B6"
        Public Const SizeCode_A6 As String = "A6"
        Public Const SizeCode_Fls1 As String = "Fls1"
        Public Const SizeCode_Fls2 As String = "Fls2"
        Public Const SizeCode_Fls3 As String = "Fls3"
        Public Const SizeCode_Fls4 As String = "Fls4"
        Public Const SizeCode_Fls5 As String = "Fls5"
        Public Const SizeCode_Fls6 As String = "Fls6"
        Public Const SizeCode_In11x17 As String = "In11x17"
        Public Const SizeCode_In8_1_2x14 As String = "In8_1_2x14"
        Public Const SizeCode_In8_1_2x11 As String = "In8_1_2x11"
        Public Const SizeCode_In7_1_4x10_1_2 As String = "In7_1_4x10_1_2"
        Public Const SizeCode_In5_1_2x8_1_2 As String = "In5_1_2x8_1_2"
        Public Const SizeCode_JapanesePostCard As String = "JapanesePostCard"
        Public Const SizeCode_PostCard4x6 As String = "PostCard4x6"
        Public Const SizeCode_A3Wide As String = "A3Wide"
        Public Const SizeCode_A4Wide As String = "A4Wide"
        Public Const SizeCode_A5Wide As String = "A5Wide"
        Public Const SizeCode_B4Wide As String = "B4Wide"
        Public Const SizeCode_B5Wide As String = "B5Wide"
        Public Const SizeCode_In11x17Wide As String = "In11x17Wide"
        Public Const SizeCode_In8_1_2x11Wide As String = "In8_1_2x11Wide"
        Public Const SizeCode_In5_1_2x8_1_2Wide As String = "In5_1_2x8_1_2Wide"
        Public Const SizeCode_11x15 As String = "11x15"
        Public Const SizeCode_11x14 As String = "11x14"
        Public Const SizeCode_8K_1 As String = "8K_1"
        Public Const SizeCode_8K_2 As String = "8K_2"
        Public Const SizeCode_8K_3 As String = "8K_3"
        Public Const SizeCode_8K_4 As String = "8K_4"
        Public Const SizeCode_8K_5 As String = "8K_5"
        Public Const SizeCode_16K_1 As String = "16K_1"
        Public Const SizeCode_16K_2 As String = "16K_2"
        Public Const SizeCode_16K_3 As String = "16K_3"
        Public Const SizeCode_16K_4 As String = "16K_4"
        Public Const SizeCode_16K_5 As String = "16K_5"
        Public Const SizeCode_PhotoE As String = "PhotoE"
        Public Const SizeCode_PhotoL As String = "PhotoL"
        Public Const SizeCode_9x13 As String = "9x13"
        Public Const SizeCode_10x15 As String = "10x15"
        Public Const SizeCode_13x18 As String = "13x18"
        Public Const SizeCode_In4x6 As String = "In4x6"
        Public Const SizeCode_In3x5 As String = "In3x5"
        Public Const SizeCode_In225x325 As String = "In225x325"
        Public Const SizeCode_A3Index As String = "A3Index"
        Public Const SizeCode_A4Index As String = "A4Index"
        Public Const SizeCode_B4Index As String = "B4Index"
        Public Const SizeCode_B5Index As String = "B5Index"
        Public Const SizeCode_In8_1_2x14Index As String = "In8_1_2x14Index"
        Public Const SizeCode_In8_1_2x11Index As String = "In8_1_2x11Index"
        Public Const SizeCode_EnvB5 As String = "EnvB5"
        Public Const SizeCode_EnvCom10 As String = "EnvCom10"
        Public Const SizeCode_EnvC5 As String = "EnvC5"
        Public Const SizeCode_EnvDL As String = "EnvDL"
        Public Const SizeCode_EnvMonarch As String = "EnvMonarch"
        Public Const SizeCode_In12x18 As String = "In12x18"

        ''' <summary>
        ''' Two more codes alongside the fixed sizes. Nothing in this class chooses them
        ''' automatically.
        ''' </summary>
        Public Const SizeCode_Unknown As String = "Unknown"
        Public Const SizeCode_Custom As String = "Custom"


#End Region

        '===============================================================================
        ' Variables Declaration
        '===============================================================================

        '===============================================================================
        ' Properties Declaration
        '===============================================================================
#Region " Properties Declaration "

        ''' <summary>
        ''' Starts as "True" text. XmlElement("Auto") fixes the element name, so the XML reads and
        ''' writes Auto regardless of the property name, and changing that attribute text would stop
        ''' existing files from loading this value.
        ''' </summary>
        Private myAutoInfo As String = CStr(True)
        <System.Xml.Serialization.XmlElement("Auto")> _
        Public Property AutoInfo() As String
            Get
                Return myAutoInfo
            End Get
            Set(ByVal Value As String)
                myAutoInfo = Value
            End Set
        End Property

        ''' <summary>
        ''' Empty when constructed, but "A3" after SetDefault.
        ''' </summary>
        Private mySizeCode As String = ""
        Public Property SizeCode() As String
            Get
                Return mySizeCode
            End Get
            Set(ByVal Value As String)
                mySizeCode = Value
            End Set
        End Property

        ''' <summary>
        ''' Created up front and serialized under the element name Dimension2. Copy, Equals and
        ''' SetDefault all dereference it.
        ''' </summary>
        Private myDimension As New CDimension2
        <System.Xml.Serialization.XmlElement("Dimension2")> _
        Public Property Dimension() As CDimension2
            Get
                Return myDimension
            End Get
            Set(ByVal Value As CDimension2)
                myDimension = Value
            End Set
        End Property

        ''' <summary>
        ''' Empty when constructed, but "Sef" after SetDefault.
        ''' </summary>
        Private myFeedDirection As String = ""
        Public Property FeedDirection() As String
            Get
                Return myFeedDirection
            End Get
            Set(ByVal Value As String)
                myFeedDirection = Value
            End Set
        End Property

#End Region

        '===============================================================================
        ' Method Declaration
        '===============================================================================
#Region " Method Declaration "

        Function Copy() As COriginalSize

            ' AutoInfo, SizeCode and FeedDirection are copied as text. Dimension is cloned through
            ' its own Copy, so the two instances do not share it.
            Dim objInfo As New COriginalSize

            With objInfo

                .AutoInfo = Me.AutoInfo
                .SizeCode = Me.SizeCode
                .Dimension = Me.Dimension.Copy()
                .FeedDirection = Me.FeedDirection

            End With

            Return (objInfo)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Compare Instance
        '''</summary>
        '''<param name="objInfo">Compare Instance</param>
        '''<returns>bool</returns>
        '''--------------------------------------------------------------------------------
        Overloads Function Equals(ByVal objInfo As COriginalSize) As Boolean

            With objInfo

                ' AutoInfo is compared as a parsed Boolean, so "True" and "true" match and
                ' unparseable text throws InvalidCastException. The other fields are compared as
                ' ordinal text or through Dimension's own Equals.
                If Me.IsAutoInfo.Equals(.IsAutoInfo) = False Then Return (False)
                If Me.SizeCode.Equals(.SizeCode) = False Then Return (False)
                If Me.Dimension.Equals(.Dimension) = False Then Return (False)
                If Me.FeedDirection.Equals(.FeedDirection) = False Then Return (False)

            End With

            Return (True)

        End Function

        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' Set Default Value
        '''</summary>
        '''--------------------------------------------------------------------------------
        Sub SetDefault()

            ' Differs from the field initializers: after a reset SizeCode is A3 and FeedDirection
            ' is Sef, while a new instance holds "" for both. A fresh COriginalSize therefore
            ' compares unequal to a reset one at the SizeCode check.
            myAutoInfo = CStr(True)
            mySizeCode = COriginalSize.SizeCode_A3
            ' Resets Dimension in place, so references taken earlier from the Dimension getter
            ' still point at the reset object.
            myDimension.SetDefault()
            myFeedDirection = COriginalSize.FeedDirection_SEF

        End Sub

#End Region
        '''--------------------------------------------------------------------------------
        '''<summary>
        ''' AutoInfo
        '''</summary>
        '''--------------------------------------------------------------------------------
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAutoInfo() As Boolean
            Get
                ' Excluded from XML. CBool on the "Auto" text throws InvalidCastException for
                ' anything that is neither a Boolean word nor a number.
                Return (CBool(myAutoInfo))
            End Get

            Set(ByVal Value As Boolean)
                ' Writes "True" or "False" back into the text that serializes as Auto.
                myAutoInfo = CStr(Value)
            End Set
        End Property
    End Class

End Namespace
