' Builds an all-employee salary recap report, filtered by department, unit, month and year, and
' can export the fetched rows to CSV. RetrieveReport starts a clsThreadRekapAll worker on a
' background thread and pumps UI messages until the finish or worker flag changes; ReceiveThread
' is the only shown code that changes those flags and sets the dataset field. The first table of
' that dataset is turned into one clsSlipGajiJt per row for the local report. The same table is
' kept in tbl_Export so the export button writes the most recently retrieved data.
Imports System.Data.SqlClient
Imports System.Threading
Imports Microsoft.SqlServer
Imports Selvenex.Core
Imports Microsoft.Reporting.WinForms
Imports System.Web.Services.Protocols

Public Class uiRptRekapGajiAll
    Inherits uiRptBase

    'wsReportSlipGaji02
    Dim wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    ''' <summary>
    ''' Loading form shown for the whole retrieval and hidden in the Finally block, even when
    ''' retrieval fails.
    ''' </summary>
    Private WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Set only through ReceiveThread; RetrieveReport reads its first table once the wait loop
    ''' ends.
    ''' </summary>
    Private dataset As DataSet
    Private criteria As String
    ''' <summary>
    ''' worker and finish form a handshake: the wait loop spins while worker is True and stops once
    ''' finish becomes True or worker is set False.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Dim tbl_MstMonth As DataTable = New DataTable
    Dim tbl_Department As DataTable = New DataTable
    Dim tbl_Unit As DataTable = New DataTable
    ''' <summary>
    ''' Holds the last table returned by RetrieveReport; until a retrieval runs it is an empty
    ''' table, so export shows no dialog.
    ''' </summary>
    Dim tbl_Export As DataTable = New DataTable

    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim arrReportData As ArrayList = New ArrayList
        Dim dsReportData As DataSet = New DataSet
        Dim dvReportView As DataView
        'Sample Get Data From WebService
        Dim obj As Datasource.clsSlipGajiJt = New Datasource.clsSlipGajiJt
        Dim strFilter As String
        Dim i As Integer
        Dim month As ReportParameter
        Dim ReportTitle As ReportParameter = New ReportParameter
        month = New ReportParameter
        Dim tbl As New DataTable


        strFilter = "" 'criteria

        ' The indicator is shown and refreshed before the thread starts, because the wait loop
        ' below only pumps messages and does no painting of its own.
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()

        Try
            Dim thread1 As Thread
            Dim a As clsThreadRekapAll

            Try
                If dataset IsNot Nothing Then
                    dataset.Clear()
                End If

                ' The worker gets the form itself, so it can report back, plus the combo
                ' selections, the service URL and the proxy and login settings.
                a = New clsThreadRekapAll(dsReportData, wsDataset.Url, Me, obj_department.SelectedValue, obj_unit_id.SelectedValue, obj_Month.SelectedValue, obj_Year.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)

                thread1 = New Thread(AddressOf a.RetrieveReport)

                thread1.IsBackground = True
                thread1.Start()
                ' Application.DoEvents keeps the form responsive while the background thread runs;
                ' without a change to finish or worker this loop never ends.
                While worker = True
                    Application.DoEvents()
                    If finish = True Then
                        worker = False
                    End If
                End While
                ' Resets the flags so the next call waits again instead of returning at once.
                worker = True
                finish = False

                ' If no dataset was delivered, tbl stays the new empty table and the report gets
                ' no rows.
                If dataset IsNot Nothing Then
                    tbl = dataset.Tables(0)
                End If
                tbl.DefaultView.RowFilter = strFilter

            Catch ex As Exception

                ' Only the message is rethrown; the outer handler shows it and an empty list is
                ' returned.
                Throw New Exception(ex.Message)

            End Try


            dvReportView = tbl.DefaultView
            tbl_Export = tbl


            ' Each row becomes a numbered object starting at 1; the second IsDbNull argument
            ' supplies the fallback of "" or 0 for text and amount columns.
            For i = 0 To dvReportView.Count - 1

                obj = New HRDSLIPRPTWS.Datasource.clsSlipGajiJt

                With obj

                    .no = i + 1
                    .department_name = clsUtil.IsDbNull(dvReportView(i)("department_name"), "")
                    .employee_name = clsUtil.IsDbNull(dvReportView(i)("employee_name"), "")
                    .position_name = clsUtil.IsDbNull(dvReportView(i)("position_name"), "")
                    .unit_name = clsUtil.IsDbNull(dvReportView(i)("unit_name"), "")
                    .employee_personalid = clsUtil.IsDbNull(dvReportView(i)("employee_personalid"), "")
                    .Gaji_pokok = clsUtil.IsDbNull(dvReportView(i)("Gaji_Pokok"), 0)
                    .jamsostek = clsUtil.IsDbNull(dvReportView(i)("jamsostek"), 0)
                    .Uang_Lembur = clsUtil.IsDbNull(dvReportView(i)("Uang_Lembur"), 0)
                    .Uang_makan = clsUtil.IsDbNull(dvReportView(i)("Uang_makan"), 0)
                    .UML = clsUtil.IsDbNull(dvReportView(i)("UML"), 0)
                    .Uang_Transport = clsUtil.IsDbNull(dvReportView(i)("Uang_Transport"), 0)
                    .Tunj_Jabatan = clsUtil.IsDbNull(dvReportView(i)("Tunj_Jabatan"), 0)
                    .Tunjangan_Kemahalan = clsUtil.IsDbNull(dvReportView(i)("Tunjangan_Kemahalan"), 0)
                    .pkp = clsUtil.IsDbNull(dvReportView(i)("pkp"), 0)
                    .pajak = clsUtil.IsDbNull(dvReportView(i)("pajak"), 0)
                    .take_home_pay = clsUtil.IsDbNull(dvReportView(i)("take_home_pay"), 0)
                    .rekening_no = clsUtil.IsDbNull(dvReportView(i)("employeerekening_no"), "")
                    .bank_name = clsUtil.IsDbNull(dvReportView(i)("bank_name"), "")
                    ' The period fields take the combo texts, so bulan is the displayed month name
                    ' rather than its code.
                    .bulan = obj_Month.Text
                    .tahun = obj_Year.Text
                    .employee_entrydate = clsUtil.IsDbNull(dvReportView(i)("employee_entrydate"), "")
                    .employee_outdate = clsUtil.IsDbNull(dvReportView(i)("employee_outdate"), "")


                End With

                arrReportData.Add(obj)

            Next

            ReportTitle = New ReportParameter("ReportTitle", "Report HRD")
            month = New ReportParameter("periode", "")


            ' The title and periode parameters are set in two separate calls; periode is always
            ' sent empty.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {ReportTitle})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {month})

        Catch ex As Exception
            MessageBox.Show(" Failed to Retrieve Report " & vbCrLf & " Message : " & ex.Message, "Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        Return arrReportData
    End Function


    ''' <summary>
    ''' Stores the results and both flags in one call, and those flags decide when the wait loop in
    ''' RetrieveReport exits.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub


    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub uiRptSlipGaji_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        rptRdlcName = "HRDSLIPRPTWS.rptRekapGajiAll.rdlc"
        DataSourceName = "HRDSLIPRPTWS_Datasource_clsSlipGajiJt"
        wsDataset.Url = ServiceUrl

        ' VB gives And higher precedence than Or, so the lookups load either when hosted in a
        ' browser as MainControl or when there is no browser and the product is not TransBrowser.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or _
           Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then

            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")
            DataFillFromCache(tbl_Unit, "gcMstUnit_Select", "", "")

            ComboLink(Me.obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            ComboLink(Me.obj_department, "department_id", "department_name", tbl_Department, True)
            ComboLink(Me.obj_unit_id, "unit_id", "unit_name", tbl_Unit, True)

        End If

        'Combo Year
        obj_Year.Items.Clear()
        ' Year list runs from 2012 to one year past the current year.
        For i = 2012 To Date.Now.Year + 1
            obj_Year.Items.Add(i)
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when a file was written successfully; an empty table, a cancelled dialog
    ''' or a failed conversion all return False.
    ''' </summary>
    Public Function ExportToCsv(ByVal dt As DataTable) As Boolean
        Dim ls_path As String = ""
        Dim CsvDataUnion As New DataTable
        Dim sdlg As SaveFileDialog
        Dim succes As Boolean = False
        sdlg = New SaveFileDialog
        With sdlg
            .FileName = Me.Name & "1.csv"
            .DefaultExt = "csv"
            .Filter = "All Files (*.*)|*.*|CSV (*.csv)|*.csv|Text Files (*.txt)|*.txt"
            ' FilterIndex is 1-based, so 2 preselects the CSV filter.
            .FilterIndex = 2
            .Title = "Save File As"
        End With
        CsvDataUnion = dt
        ' AndAlso makes the save dialog appear only when the table has rows.
        If Not CsvDataUnion Is Nothing And Not CsvDataUnion.Rows.Count = 0 AndAlso sdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ls_path = sdlg.FileName
            Try
                Cursor = Cursors.WaitCursor
                succes = clsUtil.ConvertToCsv(CsvDataUnion, ls_path)
                If succes Then
                    MessageBox.Show("Data Has Been Exported.")
                Else
                    MessageBox.Show(" Failed to Export ", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                MessageBox.Show(" Failed to Export " & vbCrLf & _
                " Message : " & ex.Message, _
                "Failed", MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
            Finally
                Cursor = Cursors.Arrow
            End Try
        End If

        Return succes
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Exports the whole last-retrieved table, including columns that the report objects do not
        ' use.
        ExportToCsv(tbl_Export)
    End Sub

    Private Sub obj_unit_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_unit_id.DropDown
        obj_unit_id.Enabled = True
        ' Unit choices are reloaded every time the list opens, limited to the department selected
        ' at that moment.
        DataFillFromCache(tbl_Unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", obj_department.SelectedValue), "")
        ComboLink(Me.obj_unit_id, "unit_id", "unit_name", tbl_Unit, True)
    End Sub
End Class
