' Describes one registered stamp file, serialized under the XML type name Stamp, made of a
' download file ID, an Entry flag kept as text, a name and an image size object. The constructor
' gives every member a non-Nothing value: Entry gets "True" and ImageSize gets a new
' CWidthHeightSize. Copy and Equals rely on this when they call methods on this instance's values.
' Copy duplicates the strings and asks the size object for its own Copy. Equals compares the four
' members in order and stops at the first difference.
Imports System
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent.Parameter

    <XmlType("Stamp")> _
    Public Class CRegistFileStamp

#Region " Field "

        Private myDownloadFileID As String
        '''<summary>Entry</summary>
        Private myEntry As String

        Private myName As String
        ''' <summary>
        ''' This is the only member that is an object rather than a string, so Copy and Equals go
        ''' through its own methods instead of plain assignment.
        ''' </summary>
        Private myImageSize As CWidthHeightSize

#End Region

#Region " Property "

        ''' <summary>
        ''' [プロパティ]Download File ID (File Path)
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DownloadFileID() As String
            Get
                Return myDownloadFileID
            End Get
            Set(ByVal Value As String)
                myDownloadFileID = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Entry
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Entry() As String
            Get
                Return myEntry
            End Get
            Set(ByVal Value As String)
                myEntry = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Name
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property

        ''' <summary>
        ''' [プロパティ]Image size
        ''' </summary>
        ''' <value></value>
        ''' <value>String</value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ImageSize() As CWidthHeightSize
            Get
                Return myImageSize
            End Get
            Set(ByVal Value As CWidthHeightSize)
                myImageSize = Value
            End Set
        End Property

#End Region

#Region " Constructor "

        ''' <summary>
        '''  コンストラクタ作成
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            Me.myDownloadFileID = ""
            ' Entry starts as the text "True", so a new stamp compares unequal to one whose Entry
            ' was set to "False" or "".
            Me.myEntry = "True"
            Me.myName = ""
            ' If ImageSize is later set to Nothing, Copy and Equals on this instance throw
            ' NullReferenceException.
            Me.myImageSize = New CWidthHeightSize()
        End Sub

#End Region

#Region " Method "

        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CRegistFileStamp

            Dim objNew As New CRegistFileStamp
            With objNew

                .DownloadFileID = Me.DownloadFileID
                .Entry = Me.Entry
                .Name = Me.Name
                ' The copy gets the result of ImageSize.Copy() instead of a reference to this
                ' instance's size object.
                .ImageSize = Me.ImageSize.Copy()
            End With

            Return objNew

        End Function

        ''' <summary>
        ''' 指定されたオブジェクトと等しいかどうか
        ''' </summary>
        ''' <param name="objInfo">オブジェクト</param>
        ''' <returns>比較結果 (一致:True,不一致:False)</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CRegistFileStamp) As Boolean

            ' objInfo must not be Nothing, or the member accesses below throw
            ' NullReferenceException.
            With objInfo

                If Not Me.DownloadFileID.Equals(.DownloadFileID) Then
                    Return False
                End If

                If Not Me.Entry.Equals(.Entry) Then
                    Return False
                End If

                If Not Me.Name.Equals(.Name) Then
                    Return False
                End If

                ' Which comparison runs here depends on the Equals members CWidthHeightSize
                ' defines. The string checks above are ordinal and case-sensitive.
                If Not Me.ImageSize.Equals(.ImageSize) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class
End Namespace
