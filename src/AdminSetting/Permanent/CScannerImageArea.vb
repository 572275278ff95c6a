' Holds scanner image-area options: three string settings for outer erase, repeat adjustment and
' ADF outer erase, plus a nested CAutoErase object. Copy assigns the strings directly and takes
' the nested object from its own Copy. Equals compares the same four members in the same order and
' stops at the first difference.
Option Explicit On 
Option Strict On
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.Permanent.Parameter
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent
    Public Class CScannerImageArea

        ''' <summary>
        ''' The strings start as empty rather than Nothing so that Equals can call String.Equals on
        ''' a value that was never set. Two new instances therefore compare equal on these three
        ''' string fields.
        ''' </summary>
        Private myAutoOuterErase As String = ""
        Private myAutoErase As New CAutoErase
        Private myRepeatAdjust As String = ""
        Private myAdfOuterErase As String = ""

        Public Property AutoOuterErase() As String
            Get
                Return myAutoOuterErase
            End Get
            Set(ByVal Value As String)
                myAutoOuterErase = Value
            End Set
        End Property
        Public Property AutoErase() As CAutoErase
            Get
                Return myAutoErase
            End Get
            Set(ByVal Value As CAutoErase)
                myAutoErase = Value
            End Set
        End Property
        Public Property RepeatAdjust() As String
            Get
                Return myRepeatAdjust
            End Get
            Set(ByVal Value As String)
                myRepeatAdjust = Value
            End Set
        End Property
        Public Property AdfOuterErase() As String
            Get
                Return myAdfOuterErase
            End Get
            Set(ByVal Value As String)
                myAdfOuterErase = Value
            End Set
        End Property

        Public Function Copy() As CScannerImageArea
            Dim objInfo As New CScannerImageArea
            With objInfo
                .AutoOuterErase = AutoOuterErase
                .AutoErase = AutoErase.Copy
                .RepeatAdjust = RepeatAdjust
                .AdfOuterErase = AdfOuterErase
            End With
            Return objInfo
        End Function
        ''' <summary>
        ''' String comparison is ordinal and case-sensitive, so values that differ only in letter
        ''' case count as different. A Nothing argument, or a property set to Nothing, throws
        ''' instead of returning False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CScannerImageArea) As Boolean
            With objInfo
                If Me.AutoOuterErase.Equals(.AutoOuterErase) = False Then Return False
                If Me.AutoErase.Equals(.AutoErase) = False Then Return False
                If Me.RepeatAdjust.Equals(.RepeatAdjust) = False Then Return False
                If Me.AdfOuterErase.Equals(.AdfOuterErase) = False Then Return False
            End With
            Return True
        End Function

    End Class
End Namespace
