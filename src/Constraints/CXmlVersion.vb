' Stores a two-part number, Major and Minor, as an XML-serializable object with copy and equality
' helpers.
Imports System.Xml.Serialization
Namespace Constraints

    ''' <summary>
    ''' XmlVersion
    ''' </summary>
    <XmlTypeAttribute(Namespace:="DataObjectV42.Device.Constraints")> Public Class CXmlVersion

        ''' <summary>
        ''' Both parts default to 0 and there are no range checks, so negative numbers are kept as
        ''' given.
        ''' </summary>
        Private myMajor As Integer = 0
        Private myMinor As Integer = 0

        '------------------------------------------------------------------------
        '   PROPERTY
        '------------------------------------------------------------------------
        Public Property Major() As Integer
            Get
                Return myMajor
            End Get
            Set(ByVal value As Integer)
                myMajor = value
            End Set
        End Property

        Public Property Minor() As Integer
            Get
                Return myMinor
            End Get
            Set(ByVal value As Integer)
                myMinor = value
            End Set
        End Property

        '------------------------------------------------------------------------
        '   Versionのディープコピーを作る
        '------------------------------------------------------------------------
        Public Function Copy() As CXmlVersion
            Dim item As New CXmlVersion
            With item
                .Major = Me.Major
                .Minor = Me.Minor
            End With

            Return item
        End Function


        '------------------------------------------------------------------------
        '   比較関数
        '------------------------------------------------------------------------
        Public Function Equals(ByVal objInfo As CXmlVersion) As Boolean

            'オブジェクトを比較
            With objInfo

                'Majorを比較
                If Major.Equals(.Major) Then
                Else
                    ' This gives equality only, with no ordering. objInfo must not be Nothing, and
                    ' a difference in Major returns False before Minor is read.
                    Return False
                End If

                'Minorを比較
                If Minor.Equals(.Minor) Then
                Else
                    Return False
                End If

            End With

            ' Reached only when Major and Minor both match. For example, Major 1, Minor 0 against
            ' Major 1, Minor 0 returns True.
            Return True

        End Function

    End Class

End Namespace
