' Holds the three collections behind the controller screen: controller details, report printing
' and PDL information. The XmlType attribute sets the XML namespace under which XmlSerializer
' writes this type, and XmlSerializer works through the public read/write properties. Copy
' rebuilds the object from each collection's own Copy. Equals compares the three collections in
' that same order and stops at the first one that differs.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV42.Device.AdminSetting.DetailInfo.Parameter

Namespace AdminSetting.DetailInfo

    ''' <summary>このクラスは、「コントローラ」画面の内容に対応したオブジェクトを保持します</summary>
    <XmlType(Namespace:="DataObjectV42.Device.AdminSetting.DetailInfo")> _
    Public Class CControllerInfList

#Region "メンバ変数"
        ''' <summary>
        ''' Each collection is created with New rather than left as Nothing, so Copy and Equals can
        ''' call into it on a fresh instance.
        ''' </summary>
        Private myControllerDetailList As New CControllerDetailCollection
        Private myReportPrintList As New CReportPrintCollection
        Private myPdlInfoList As New CPdlInfoCollection
#End Region

#Region "プロパティ"
        ''<summary>コントローラーコレクションを保持するプロパティ</summary>
        Public Property ControllerDetailList() As CControllerDetailCollection
            Get
                Return myControllerDetailList
            End Get
            Set(ByVal value As CControllerDetailCollection)
                myControllerDetailList = value
            End Set
        End Property

        ''<summary>レポート印刷コレクションを保持するプロパティ</summary>
        Public Property ReportPrintList() As CReportPrintCollection
            Get
                Return myReportPrintList
            End Get
            Set(ByVal value As CReportPrintCollection)
                myReportPrintList = value
            End Set
        End Property

        ''<summary>PDL情報コレクションを保持するプロパティ</summary>
        Public Property PdlInfoList() As CPdlInfoCollection
            Get
                Return myPdlInfoList
            End Get
            Set(ByVal value As CPdlInfoCollection)
                myPdlInfoList = value
            End Set
        End Property


#End Region

#Region "メソッド"

#Region "Copy"
        ''' <summary>このオブジェクトのコピーを作成します。</summary>
        Public Function Copy() As CControllerInfList
            Dim objCopyTarget As New CControllerInfList

            With objCopyTarget
                .ControllerDetailList = Me.ControllerDetailList.Copy
                .ReportPrintList = Me.ReportPrintList.Copy
                ' Replaces the last default collection that the New above created; each
                ' collection's own Copy decides how independent the duplicate is from the source.
                .PdlInfoList = Me.PdlInfoList.Copy
            End With

            Return objCopyTarget
        End Function
#End Region

#Region "Equals"
        ''' <summary>比較対象オブジェクトの内容比較を行います。</summary>
        ''' <param name="objInfo">比較対象のオブジェクト</param>
        ''' <returns>比較結果<br/>
        ''' True：全内容一致、False：不一致</returns>
        Public Overloads Function Equals(ByVal objInfo As CControllerInfList) As Boolean

            With objInfo

                ' A Nothing objInfo throws here; otherwise each list is compared by its
                ' collection's own Equals, so what counts as equal contents is decided by those
                ' collection classes.
                If Me.ControllerDetailList.Equals(.ControllerDetailList) = False Then Return False
                If Me.ReportPrintList.Equals(.ReportPrintList) = False Then Return False
                If Me.PdlInfoList.Equals(.PdlInfoList) = False Then Return False

            End With

            Return True
        End Function
#End Region

#End Region

    End Class
End Namespace
