' Holds one key entry as four strings, plus a typed list of entries that CWep uses as its KeyList.
' CKey.Copy copies the strings into a new instance, and CKey.Equals compares them in order,
' stopping at the first difference. CKeyList.Copy clones each key in order. CKeyList.Equals first
' compares counts and then compares keys index by index. Index and Length are strings, so "1" and
' "01" differ, and nothing checks Length against the text in StringInfo.
Namespace AdminSetting.InterfaceSetting

#Region "CKey"

    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.InterfaceSetting")> _
    Public Class CKey

        Private myIndex As String = ""
        Private myType As String = ""
        Private myLength As String = ""
        ''' <summary>
        ''' Backs StringInfo. XmlSerializer takes the element name from the property, not from this
        ''' field, so the data appears as StringInfo.
        ''' </summary>
        Private myString As String = ""

        ''' <summary>
        ''' 使用キー
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal value As String)
                myIndex = value
            End Set
        End Property

        ''' <summary>
        ''' ｷｰの入力方式
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property

        ''' <summary>
        ''' ｷｰの長さ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Length() As String
            Get
                Return myLength
            End Get
            Set(ByVal value As String)
                myLength = value
            End Set
        End Property

        ''' <summary>
        ''' ｷｰの設定値
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property StringInfo() As String
            Get
                Return myString
            End Get
            Set(ByVal value As String)
                myString = value
            End Set
        End Property

#Region " Function & Method "

        ''' <summary>
        ''' All four values are strings, so assignment gives an independent copy.
        ''' </summary>
        Public Function Copy() As CKey
            Dim tmpObjInfo As New CKey
            With tmpObjInfo
                .Index = Me.Index
                .Type = Me.Type
                .Length = Me.Length
                .StringInfo = Me.StringInfo
            End With
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' Ordinal, case-sensitive, and stops at the first mismatch. The argument must not be
        ''' Nothing, because its members are read without a check.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CKey) As Boolean
            With objInfo
                If Me.Index.Equals(.Index) = False Then
                    Return False
                End If
                If Me.Type.Equals(.Type) = False Then
                    Return False
                End If
                If Me.Length.Equals(.Length) = False Then
                    Return False
                End If
                If Me.StringInfo.Equals(.StringInfo) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class

#End Region

#Region "CKeyList"

    ''' <summary>
    ''' CollectionBase rejects Nothing items with ArgumentNullException, so Copy and Equals can call
    ''' members on every stored key.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV42.Device.AdminSetting.InterfaceSetting")> _
    Public Class CKeyList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Indexer
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CKey
            Get
                Return CType(List(index), CKey)
            End Get
            Set(ByVal value As CKey)
                List(index) = value
            End Set
        End Property


#Region " Function & Method "

        ''' <summary>
        ''' Add
        ''' </summary>
        Public Function Add(ByVal value As CKey) As Integer
            Return List.Add(value)
        End Function

        ''' <summary>
        ''' IndexOf
        ''' </summary>
        Public Function IndexOf(ByVal value As CKey) As Integer
            ' Matches by reference because CKey does not override Object.Equals. A Copy of a
            ' stored key is not found, and Contains and Remove behave the same way.
            Return List.IndexOf(value)
        End Function

        ''' <summary>
        ''' Insert
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CKey)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Remove
        ''' </summary>
        Public Sub Remove(ByVal value As CKey)
            ' CollectionBase raises ArgumentException when no stored entry is this same instance.
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' Contains
        ''' </summary>
        Public Function Contains(ByVal value As CKey) As Boolean
            Return List.Contains(value)
        End Function

        ''' <summary>
        ''' Copy
        ''' </summary>
        Public Function Copy() As CKeyList
            Dim tmpObjInfo As New CKeyList
            For i As Integer = 0 To Me.Count - 1
                ' Keeps the order and clones each key, so editing a key in the returned list
                ' leaves this list's keys unchanged.
                tmpObjInfo.Add(Me.Item(i).Copy())
            Next i
            Return tmpObjInfo
        End Function

        ''' <summary>
        ''' Equals
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CKeyList) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            For i As Integer = 0 To Me.Count - 1
                ' Order-sensitive: keys stored as [k1, k2] against [k2, k1] compare unequal.
                If objInfo(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next i
            Return True
        End Function

#End Region

    End Class

#End Region

End Namespace
