' Holds one string setting per paper source: four numbered trays, the LCT and the multi-purpose
' tray stored as Hand. All six start empty. Copy duplicates them field by field, and Equals
' compares them as ordinal text, returning False at the first difference. The values are kept
' exactly as set, so Equals decides on their literal text.
Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' トレイ毎の用紙サイズ・用紙種情報設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Class CEachTray
        ''' <summary>トレイ1</summary>
        Private myTray1 As String
        ''' <summary>トレイ2</summary>
        Private myTray2 As String
        ''' <summary>トレイ3</summary>
        Private myTray3 As String
        ''' <summary>トレイ4</summary>
        Private myTray4 As String
        ''' <summary>LCT</summary>
        Private myLct As String
        ''' <summary>多目的TRAY</summary>
        Private myHand As String

        ''' <summary>トレイ1</summary>
        Public Property Tray1() As String
            Set(ByVal value As String)
                Me.myTray1 = value
            End Set
            Get
                Return Me.myTray1
            End Get
        End Property

        ''' <summary>トレイ2</summary>
        Public Property Tray2() As String
            Set(ByVal value As String)
                Me.myTray2 = value
            End Set
            Get
                Return Me.myTray2
            End Get
        End Property

        ''' <summary>トレイ3</summary>
        Public Property Tray3() As String
            Set(ByVal value As String)
                Me.myTray3 = value
            End Set
            Get
                Return Me.myTray3
            End Get
        End Property

        ''' <summary>トレイ4</summary>
        Public Property Tray4() As String
            Set(ByVal value As String)
                Me.myTray4 = value
            End Set
            Get
                Return Me.myTray4
            End Get
        End Property

        ''' <summary>LCT</summary>
        Public Property Lct() As String
            Set(ByVal value As String)
                Me.myLct = value
            End Set
            Get
                Return Me.myLct
            End Get
        End Property

        ''' <summary>多目的TRAY</summary>
        Public Property Hand() As String
            Set(ByVal value As String)
                Me.myHand = value
            End Set
            Get
                Return Me.myHand
            End Get
        End Property

        ''' <summary>
        ''' Every tray starts empty, so Equals can compare a fresh object without a Nothing check.
        ''' </summary>
        Public Sub New()
            Me.myTray1 = ""
            Me.myTray2 = ""
            Me.myTray3 = ""
            Me.myTray4 = ""
            Me.myLct = ""
            Me.myHand = ""
        End Sub

        ''' <summary>
        ''' Strings are immutable, so changing a tray on the copy leaves this object unchanged.
        ''' </summary>
        Public Function Copy() As CEachTray
            Dim mySelf As CEachTray
            mySelf = New CEachTray

            With mySelf
                .Tray1 = Me.Tray1
                .Tray2 = Me.Tray2
                .Tray3 = Me.Tray3
                .Tray4 = Me.Tray4
                .Lct = Me.Lct
                .Hand = Me.Hand
            End With

            Copy = mySelf
        End Function

        ''' <summary>
        ''' Checks Tray1 through Tray4, then Lct, then Hand, returning False at the first
        ''' difference. The comparison is case-sensitive, and objInfo and all six fields must be
        ''' non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CEachTray) As Boolean

            With objInfo
                If (Me.Tray1.Equals(.Tray1) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Tray2.Equals(.Tray2) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Tray3.Equals(.Tray3) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Tray4.Equals(.Tray4) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Lct.Equals(.Lct) = False) Then
                    Equals = False
                    Exit Function
                End If
                If (Me.Hand.Equals(.Hand) = False) Then
                    Equals = False
                    Exit Function
                End If
            End With

            Equals = True
        End Function
    End Class

End Namespace
