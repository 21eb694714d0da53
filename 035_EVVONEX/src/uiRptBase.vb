' Base report form that renders an RDLC report embedded in the assembly of the concrete form,
' using rows that a derived form supplies. On load it reads the channel settings from the Browser
' parameters when hosted, fills the channel, region and branch tables from cache, and binds the
' channel combo. btnLoad_Click calls Report, which builds a new ReportViewer, sets the channel
' header parameters, binds the rows from RetrieveReport under DataSourceName, and swaps that
' viewer into Panel1 as ReportViewer1. The paging buttons then move ReportViewer1.CurrentPage and
' switch the four toolbar buttons on or off. rptRdlcName and DataSourceName must be set, and
' tbl_MstChannel filled, before Report runs.
Imports System.Reflection
Imports Microsoft.Reporting.WinForms
Imports System.Collections.ObjectModel
Imports System.Collections


''' -----------------------------------------------------------------------------
''' <summary>
''' uiRptBase
''' </summary>
''' -----------------------------------------------------------------------------
Public Class uiRptBase
    Inherits uiBase

#Region " uiVar "
    Private Const mUiName As String = "uiRptBase"
    Private objFormError As New ErrorProvider

    '' Table
    Friend tbl_MstChannel As New DataTable
    Friend tbl_MstRegion As New DataTable
    Friend tbl_MstBranch As New DataTable
    Friend tbl_MstGroup As New DataTable
    Friend tbl_MstSubGroup As New DataTable
    Friend tbl_MstCurrency As New DataTable
    Friend tbl_MstIteminventory As New DataTable

#End Region

#Region " uiVar for Report "

    ''' <summary>
    ''' Manifest resource name of the embedded RDLC, for example "EVVONEX.rptmedical.rdlc"; Report
    ''' opens it with GetManifestResourceStream, so it must match the embedded name exactly.
    ''' </summary>
    Friend rptRdlcName As String = ""
    ''' <summary>
    ''' Must equal the dataset name declared inside the RDLC, because Report registers the ArrayList
    ''' from RetrieveReport under this name.
    ''' </summary>
    Friend DataSourceName As String = ""
    ''' <summary>
    ''' Viewer built by the latest Report call; after the swap into Panel1 it is the same instance
    ''' as ReportViewer1.
    ''' </summary>
    Friend objReportViewer As ReportViewer
    Friend objReportParameters As IEnumerable(Of ReportParameter)

    ''' <summary>
    ''' Key into tbl_MstChannel for the header name and address, and also the image file name; it
    ''' stays "TSB" unless the load handler reads CHANNEL from the Browser parameters.
    ''' </summary>
    Friend _CHANNEL As String = "TSB"
    Friend _CHANNEL_CANBE_CHANGED As Boolean = False
    ''' <summary>
    ''' Read on load to enable or disable the channel checkbox and combo.
    ''' </summary>
    Friend _CHANNEL_CANBE_BROWSED As Boolean = False
#End Region

#Region " uiFunction "

    ''' <summary>
    ''' A fresh viewer opens on page 1, so first and prev are disabled; next and last are enabled
    ''' only when GetTotalPages exceeds 1, e.g. 3 pages enables both, 1 page leaves all four
    ''' disabled.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean

        Cursor = Cursors.WaitCursor

        Report()

        Cursor = Cursors.Arrow
        tbtnPrev.Enabled = False
        tbtnFirst.Enabled = False
        tbtnNext.Enabled = ReportViewer1.LocalReport.GetTotalPages > 1
        tbtnLast.Enabled = tbtnNext.Enabled

        Return MyBase.btnLoad_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Cursor = Cursors.WaitCursor

        ReportViewer1.CurrentPage = ReportViewer1.CurrentPage + 1

        tbtnPrev.Enabled = True
        tbtnFirst.Enabled = True

        ' On the final page the forward buttons are switched off and the backward ones stay on.
        If ReportViewer1.CurrentPage = ReportViewer1.LocalReport.GetTotalPages Then
            tbtnNext.Enabled = False
            tbtnLast.Enabled = False
            tbtnPrev.Enabled = True
            tbtnFirst.Enabled = True
        End If

        Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Cursor = Cursors.WaitCursor

        ' On page 1 the page does not move; only the button states are reset.
        If ReportViewer1.CurrentPage = 1 Then
            tbtnPrev.Enabled = False
            tbtnFirst.Enabled = False
            tbtnNext.Enabled = True
            tbtnLast.Enabled = True
        Else
            ReportViewer1.CurrentPage = ReportViewer1.CurrentPage - 1
            tbtnNext.Enabled = True
            tbtnLast.Enabled = True
        End If

        Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnFirst_Click() As Boolean
        Cursor = Cursors.WaitCursor
        ReportViewer1.CurrentPage = 1
        tbtnPrev.Enabled = False
        tbtnFirst.Enabled = False
        tbtnNext.Enabled = True
        tbtnLast.Enabled = True
        Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Cursor = Cursors.WaitCursor

        ' Jumps straight to the page count reported by the local report.
        ReportViewer1.CurrentPage = ReportViewer1.LocalReport.GetTotalPages
        tbtnNext.Enabled = False
        tbtnLast.Enabled = False
        tbtnPrev.Enabled = True
        tbtnFirst.Enabled = True

        Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function


    ''' <summary>
    ''' Builds a new viewer on every call rather than reusing the designer one, so data sources and
    ''' parameters from a previous load cannot carry over.
    ''' </summary>
    Public Overridable Function Report() As Boolean

        '
        '  STEP 2 : Declare Variable on Data Solution Form
        '
        Dim strAssembly As Assembly
        Dim objReportDataSource As ReportDataSource
        Dim blnResult As Boolean

        Dim arlReportSource As ArrayList
        Dim objParameter1 As ReportParameter
        Dim objParameter2 As ReportParameter
        Dim objParameter3 As ReportParameter

        Dim strSolutionName As String = (MyClass.GetType.Assembly.GetName().Name.ToString())
        ' GetType returns the runtime type, so the RDLC is looked up in the derived form's
        ' assembly rather than in this one.
        strAssembly = MyClass.GetType.Assembly
        objReportDataSource = New ReportDataSource
        arlReportSource = New ArrayList

        '  Assign Parameter for Branch Header
        objParameter1 = New ReportParameter("channel_name", clsUtil.GetDataFromDatatable(tbl_MstChannel, "channel_id", "channel_namereport", _CHANNEL))
        ' Header name and address are looked up in tbl_MstChannel by channel_id = _CHANNEL, so
        ' that table must already be filled by the load handler.
        objParameter2 = New ReportParameter("channel_address", clsUtil.GetDataFromDatatable(tbl_MstChannel, "channel_id", "channel_address", _CHANNEL))
        ' With channel TSB this yields SptServer & "/Solutions/images/TSB.jpg".
        objParameter3 = New ReportParameter("imageURL", SptServer & "/Solutions/images/" & _CHANNEL & ".jpg")

        '
        '  STEP 3 : Clear Report on Report Viewers
        '
        objReportViewer = New Microsoft.Reporting.WinForms.ReportViewer
        objReportViewer.LocalReport.DataSources.Clear()
        ' Needed for the report to fetch the external imageURL picture.
        objReportViewer.LocalReport.EnableExternalImages = True
        ' Keeps the designer control's name after the swap below.
        objReportViewer.Name = "ReportViewer1"

        '
        '  STEP 4 : Load Report Definition into objRefportViewer Object
        '
        Using rdlcStream As IO.Stream = strAssembly.GetManifestResourceStream(rptRdlcName)
            ' The definition is loaded before SetParameters so that the three parameter names can
            ' be matched against it.
            objReportViewer.LocalReport.LoadReportDefinition(rdlcStream)
        End Using

        '
        ' STEP 5 : Call Retrieve Report on Filed Code
        '
        arlReportSource = RetrieveReport()

        '
        '  STEP 6 : Asign Filter and CriteriaParameter into Report Definition
        '
        objReportViewer.LocalReport.SetParameters(New ReportParameter() {objParameter1, objParameter2, objParameter3})

        '
        '  STEP 7 : Datasource for definition Report
        '
        objReportDataSource.Name = DataSourceName
        ' Whatever the override returns is bound here; the base RetrieveReport returns Nothing.
        objReportDataSource.Value = arlReportSource
        objReportViewer.LocalReport.DataSources.Add(objReportDataSource)

        objReportViewer.RefreshReport()

        ' Layout is suspended while the old viewer is removed and disposed and the new one is
        ' added and docked, so the panel lays out only once.
        Panel1.SuspendLayout()
        Panel1.Controls.Remove(ReportViewer1)
        ReportViewer1.Dispose()
        ReportViewer1 = Nothing
        ReportViewer1 = objReportViewer
        Panel1.Controls.Add(ReportViewer1)
        ReportViewer1.Dock = DockStyle.Fill
        Panel1.ResumeLayout()
        Return blnResult

    End Function

    Private Sub uiRptInventorySummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim collParam As New Collection
        ' Channel settings come only from the Browser parameter string; otherwise the field
        ' defaults remain.
        If Not Browser Is Nothing Then
            collParam = GetParameterCollection(Parameter)
            _CHANNEL = GetValueFromParameter(collParam, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(collParam, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(collParam, "CHANNEL_CANBE_BROWSED")
        End If
        ReportViewer1.Dock = DockStyle.Fill

        ' Caches are filled when hosted in Browser as "MainControl", or when not hosted and the
        ' product is not "TransBrowser".
        If (Not (Browser Is Nothing) And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

            ' Fill All Combo from Cache Table
            DataFillFromCache(tbl_MstChannel, "ms_MstChannel_Select", "", "")
            DataFillFromCache(tbl_MstRegion, "ms_MstRegion_Select", "", "")
            DataFillFromCache(tbl_MstBranch, "ms_MstBranch_Select", "", "")


            ' Create Data Relation for Tabel
            ComboLink(cboSearchChannel, "channel_id", "channel_name", tbl_MstChannel, True)
        End If
        chkSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
        cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
        ' Preselects the combo with _CHANNEL, which applies even while the combo is disabled.
        cboSearchChannel.SelectedValue = _CHANNEL
    End Sub

    ''' <summary>
    ''' Hook for derived forms: each element of the returned list becomes one row of the report
    ''' dataset.
    ''' </summary>
    Public Overridable Function RetrieveReport() As ArrayList
        Return Nothing
    End Function

#End Region
    

End Class
