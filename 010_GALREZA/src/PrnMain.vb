' Builds and shows a budget report preview when the inherited PrintPreview event fires. The
' handler reloads channel lookup data and builds report parameters from the configured channel. It
' gets report rows from ProcessFromQuery, which fills the table schema from CreateTblMstProjectrpt
' through a stored procedure and turns each row into a clsRptbgt03 object. That list is bound to
' an embedded RDLC report in a ReportViewer, shown on a modal form. CreateTblMstProject builds a
' wider project record schema with the same default-value pattern.
Imports System.Data
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Reporting.WinForms
Imports GALREZA.DataSource


Public Class PrnMain
    Inherits clsPrintForm

    ''' <summary>
    ''' Channel lookup table kept on the instance, so each preview on the same object reuses and
    ''' refills it.
    ''' </summary>
    Friend tbl_channel As New DataTable

    ''' <summary>
    ''' Column names here must match the ones ProcessFromQuery reads back, or the indexer lookups
    ''' there throw. The defaults only apply to rows added without a value for that column.
    ''' </summary>
    Public Shared Function CreateTblMstProjectrpt() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("project_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_path", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_idr", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("actualspk", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("actualpayment", GetType(Decimal)))
        tbl.Columns("project_id").DefaultValue = ""
        tbl.Columns("project_name").DefaultValue = ""
        tbl.Columns("project_path").DefaultValue = ""
        tbl.Columns("project_idr").DefaultValue = 0
        tbl.Columns("actualspk").DefaultValue = 0
        tbl.Columns("actualpayment").DefaultValue = 0
        Return tbl
    End Function

    ''' <summary>
    ''' Now is evaluated once, when the table is built, so every row that relies on a date default
    ''' gets that same moment, not its own insert time. The id columns currency_id, region_id and
    ''' strukturunit_id default to the string "0", while channel_id defaults to an empty string.
    ''' </summary>
    Public Shared Function CreateTblMstProject() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("project_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_date", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("project_name", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_descr", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_createdate", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("project_createby", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_modifydate", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("project_modifyby", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_isclosed", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("project_isgroup", GetType(Boolean)))
        tbl.Columns.Add(New DataColumn("project_datestart", GetType(DateTime)))
        tbl.Columns.Add(New DataColumn("project_duration", GetType(Long)))
        tbl.Columns.Add(New DataColumn("project_idr", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("project_foreign", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("project_foreignrate", GetType(Decimal)))
        tbl.Columns.Add(New DataColumn("project_path", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_parent", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_requirement", GetType(String)))
        tbl.Columns.Add(New DataColumn("project_type", GetType(String)))
        tbl.Columns.Add(New DataColumn("currency_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        tbl.Columns.Add(New DataColumn("channel_id", GetType(String)))

        tbl.Columns("project_id").DefaultValue = ""
        tbl.Columns("project_date").DefaultValue = Now
        tbl.Columns("project_name").DefaultValue = ""
        tbl.Columns("project_descr").DefaultValue = ""
        tbl.Columns("project_createdate").DefaultValue = Now
        tbl.Columns("project_createby").DefaultValue = ""
        tbl.Columns("project_modifydate").DefaultValue = Now
        tbl.Columns("project_modifyby").DefaultValue = ""
        tbl.Columns("project_isclosed").DefaultValue = 0
        tbl.Columns("project_isgroup").DefaultValue = 0
        tbl.Columns("project_datestart").DefaultValue = Now
        tbl.Columns("project_duration").DefaultValue = 0
        tbl.Columns("project_idr").DefaultValue = 0
        tbl.Columns("project_foreign").DefaultValue = 0
        tbl.Columns("project_foreignrate").DefaultValue = 0
        tbl.Columns("project_path").DefaultValue = ""
        tbl.Columns("project_parent").DefaultValue = ""
        tbl.Columns("project_requirement").DefaultValue = ""
        tbl.Columns("project_type").DefaultValue = ""
        tbl.Columns("currency_id").DefaultValue = "0"
        tbl.Columns("region_id").DefaultValue = "0"
        tbl.Columns("strukturunit_id").DefaultValue = "0"
        tbl.Columns("channel_id").DefaultValue = ""

        Return tbl
    End Function


    ''' <summary>
    ''' The report definition must be loaded before SetParameters. Each ReportParameter name must
    ''' match a parameter declared in the RDLC, or setting the parameters fails.
    ''' </summary>
    Public Sub PrnOrder_Preview(ByVal sender As Object) Handles MyBase.PrintPreview
        Dim frmPreview As New Form
        Dim rptView As New Microsoft.Reporting.WinForms.ReportViewer
        Dim oclass As New Collection
        Dim arrData As New ArrayList()
        Dim DS As New ReportDataSource()
        Dim assem As Reflection.Assembly = Me.GetType.Assembly
        Dim rptSource As String = ""
        Dim imageURL As ReportParameter, rpTitle As ReportParameter
        Dim rpAddress As ReportParameter, rpProjectid As ReportParameter
        Dim channel_id1 As String

        ' Cleared first, so rows from an earlier preview on this instance are not mixed with the
        ' fresh fill.
        tbl_channel.Clear()
        DataFill(tbl_channel, "ms_MstChannel_Select", "", "")

        channel_id1 = getSetting("channel_id")
        ' For example, a channel_id setting of C1 gives SptServer followed by
        ' /Solutions/images/C1.jpg. The report can only fetch this outside image because
        ' EnableExternalImages is set below.
        imageURL = New ReportParameter("imageURL", SptServer + "/Solutions/images/" + channel_id1 + ".jpg")
        rpTitle = New ReportParameter("channel_name", clsUtil.GetDataFromDatatable(tbl_channel, "channel_id", "channel_namereport", channel_id1))
        rpAddress = New ReportParameter("channel_address", clsUtil.GetDataFromDatatable(tbl_channel, "channel_id", "channel_address", channel_id1))
        rpProjectid = New ReportParameter("project_id", "")
        ' ID comes from the base class. If the query fails, ProcessFromQuery has already shown the
        ' error and returns whatever rows it built, so the report may render empty.
        arrData = ProcessFromQuery(ID)
        ' Manifest resource name of the embedded report. If it does not match,
        ' GetManifestResourceStream returns Nothing and loading the definition fails.
        rptSource = "BG03PRN.rptBgt03Print.rdlc"

        ' The name must match the dataset name the RDLC expects, or the report finds no data for
        ' it.
        DS.Name = "BG03PRN_DataSource_clsRptbgt03"
        DS.Value = arrData

        rptView.LocalReport.LoadReportDefinition(assem.GetManifestResourceStream(rptSource))
        rptView.LocalReport.EnableExternalImages = True
        rptView.LocalReport.EnableHyperlinks = True
        rptView.LocalReport.SetParameters(New ReportParameter() {imageURL, rpTitle, rpAddress, rpProjectid})
        ' Clearing first leaves exactly one data source bound under that name.
        rptView.LocalReport.DataSources.Clear()
        rptView.LocalReport.DataSources.Add(DS)
        rptView.RefreshReport()

        frmPreview.SuspendLayout()
        frmPreview.Controls.Remove(rptView)
        frmPreview.ResumeLayout()

        frmPreview.Controls.Add(rptView)
        rptView.Dock = DockStyle.Fill
        frmPreview.Width = 800
        frmPreview.Height = 600

        frmPreview.StartPosition = FormStartPosition.CenterScreen
        frmPreview.ShowInTaskbar = False
        ' Blocks until the preview window closes, with FRMui as owner. Disposing afterwards
        ' releases the form and the viewer it contains.
        frmPreview.ShowDialog(FRMui)
        frmPreview.Dispose()

    End Sub

    ''' <summary>
    ''' Runs bgt03_RptBudget_Select with ids as its argument and maps each result row to a
    ''' clsRptbgt03. Each value passes through clsUtil.IsDbNull with a fallback of an empty string
    ''' or 0 before conversion.
    ''' </summary>
    Public Function ProcessFromQuery(ByVal ids As String) As ArrayList
        Dim oclass As New ArrayList()
        Dim obj As clsRptbgt03
        Dim oldata As DataTable = CreateTblMstProjectrpt()
        Dim j As Integer
        Dim errmessage As String = ""
        Try
            ' An exception anywhere in the fill or the loop is caught below. The list returned
            ' then holds only the objects added before the failure.
            DataFill(oldata, "bgt03_RptBudget_Select", ids, "")
            For j = 0 To oldata.Rows.Count - 1
                obj = New clsRptbgt03
                With obj
                    .project_id = CStr(clsUtil.IsDbNull(oldata.Rows(j)("project_id"), ""))
                    .project_name = CStr(clsUtil.IsDbNull(oldata.Rows(j)("project_name"), ""))
                    ' A null project_idr becomes the fallback 0, and CDec turns it into 0D. A
                    ' non-numeric value would throw here and end the loop.
                    .project_idr = CDec(clsUtil.IsDbNull(oldata.Rows(j)("project_idr"), 0))
                    .actualspk = CDec(clsUtil.IsDbNull(oldata.Rows(j)("actualspk"), 0))
                    .actualpayment = CDec(clsUtil.IsDbNull(oldata.Rows(j)("actualpayment"), 0))
                    .project_path = CStr(clsUtil.IsDbNull(oldata.Rows(j)("project_path"), ""))
                End With
                oclass.Add(obj)
            Next

        Catch ex As Exception
            ' The error is reported to the user here rather than rethrown, so the caller always
            ' gets a list back.
            MessageBox.Show(ex.Message, "Print Project", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return oclass
    End Function
End Class
