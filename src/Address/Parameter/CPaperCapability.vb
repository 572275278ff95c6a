' Keeps three fax original width flags as text for XML. IsFaxOriginalWidth1 to 3 give Boolean
' views over the same backing fields and are excluded from serialisation. The defaults enable the
' first width and disable the other two, both in the initialisers and in SetDefault. Copy and
' Equals work on the text properties, and Equals ignores letter case, so values written as "TRUE"
' or "true" still match.
Option Explicit On 
Imports System.Xml.Serialization


Namespace Address.Parameter

    ''' <summary>
    ''' PAPER CAPABILITYを管理するクラス
    ''' </summary>
    <XmlType("PaperCapability")> _
    Public Class CPaperCapability

#Region "FUNCTION"
        ''' <summary>
        ''' 新しいインスタンスを生成します
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' CStr(True) gives "True", so width 1 starts enabled while widths 2 and 3 start as
        ''' "False".
        ''' </summary>
        Private myFaxOriginalWidth1 As String = CStr(True)
        ''' <summary>
        ''' Fax Original Width 1 の状態を取得または設定します.
        ''' </summary>
        ''' <value>Fax Original Width 1 の状態.</value>
        Public Property FaxOriginalWidth1() As String
            Get
                Return myFaxOriginalWidth1
            End Get
            Set(ByVal Value As String)
                myFaxOriginalWidth1 = Value
            End Set
        End Property

        Private myFaxOriginalWidth2 As String = CStr(False)
        ''' <summary>
        ''' Fax Original Width 2 の状態を取得または設定します.
        ''' </summary>
        ''' <value>Fax Original Width 2 の状態.</value>
        Public Property FaxOriginalWidth2() As String
            Get
                Return myFaxOriginalWidth2
            End Get
            Set(ByVal Value As String)
                myFaxOriginalWidth2 = Value
            End Set
        End Property

        Private myFaxOriginalWidth3 As String = CStr(False)
        ''' <summary>
        ''' Fax Original Width 3 の状態を取得または設定します.
        ''' </summary>
        ''' <value>Fax Original Width 3 の状態.</value>
        Public Property FaxOriginalWidth3() As String
            Get
                Return myFaxOriginalWidth3
            End Get
            Set(ByVal Value As String)
                myFaxOriginalWidth3 = Value
            End Set
        End Property
#End Region

#Region "Copy"
        ''' <summary>
        ''' オブジェクトの内容をコピーした新しいインスタンスを生成します
        ''' </summary>
        ''' <returns>新しいPAPER CAPABILITYクラスのインスタンス</returns>
        Public Function Copy() As CPaperCapability
            ' A field-by-field copy of three immutable strings is a full copy; the result shares
            ' no state with this object.
            Dim wkObj As New CPaperCapability
            With wkObj
                .FaxOriginalWidth1 = FaxOriginalWidth1
                .FaxOriginalWidth2 = FaxOriginalWidth2
                .FaxOriginalWidth3 = FaxOriginalWidth3

            End With
            Return wkObj
        End Function
#End Region

#Region "Equals"
        ''' <summary>
        ''' オブジェクトの内容を比較します
        ''' </summary>
        ''' <param name="objInfo">PAPER CAPABILITYクラスのインスタンス</param>
        ''' <returns>比較した結果</returns>
        Public Function Equals(ByVal objInfo As CPaperCapability) As Boolean
            With objInfo
                ' Both sides are uppercased before comparing, so "True" and "TRUE" are equal. "1"
                ' and "True" are not equal, even though CBool treats them alike. A Nothing field
                ' on either side throws a NullReferenceException.
                If Not FaxOriginalWidth1.ToUpper().Equals(.FaxOriginalWidth1.ToUpper()) Then Return False
                If Not FaxOriginalWidth2.ToUpper().Equals(.FaxOriginalWidth2.ToUpper()) Then Return False
                If Not FaxOriginalWidth3.ToUpper().Equals(.FaxOriginalWidth3.ToUpper()) Then Return False
            End With
            Return True
        End Function
#End Region

#Region "SetDefault"
        ''' <summary>
        ''' デフォルト値を設定
        ''' </summary>
        Public Sub SetDefault()
            ' Same values as the field initialisers, written to the fields directly.
            myFaxOriginalWidth1 = CStr(True)
            myFaxOriginalWidth2 = CStr(False)
            myFaxOriginalWidth3 = CStr(False)
        End Sub
#End Region

#Region "IsFaxOriginalWidth1"
        ''' <summary>Fax Original Width 1 の状態を取得または設定します.
        ''' </summary>
        ''' <value>Fax Original Width 1 の状態.</value>
        <XmlIgnore()> Public Property IsFaxOriginalWidth1() As Boolean
            Get
                ' Fails with InvalidCastException if the text is not a value CBool accepts, such
                ' as "Yes"; numeric text converts, with zero giving False.
                Return CBool(myFaxOriginalWidth1)
            End Get
            Set(ByVal Value As Boolean)
                ' Always stores "True" or "False", replacing whatever text was there before with
                ' one of those two forms.
                myFaxOriginalWidth1 = CStr(Value)
            End Set
        End Property
#End Region

#Region "IsFaxOriginalWidth2"
        ''' <summary>Fax Original Width 2 の状態を取得または設定します.
        ''' </summary>
        ''' <value>Fax Original Width 2 の状態.</value>
        <XmlIgnore()> Public Property IsFaxOriginalWidth2() As Boolean
            Get
                ' Same conversion as width 1, applied to the second field.
                Return CBool(myFaxOriginalWidth2)
            End Get
            Set(ByVal Value As Boolean)
                myFaxOriginalWidth2 = CStr(Value)
            End Set
        End Property
#End Region

#Region "IsFaxOriginalWidth3"
        ''' <summary>Fax Original Width 3 の状態を取得または設定します.
        ''' </summary>
        ''' <value>Fax Original Width 3 の状態.</value>
        <XmlIgnore()> Public Property IsFaxOriginalWidth3() As Boolean
            Get
                ' Same conversion, applied to the third field.
                Return CBool(myFaxOriginalWidth3)
            End Get
            Set(ByVal Value As Boolean)
                myFaxOriginalWidth3 = CStr(Value)
            End Set
        End Property
#End Region

    End Class

End Namespace
