Imports System.Threading
Imports Microsoft.Reporting.WinForms
Imports HRDSLIPRPTWS.Datasource

''' <summary>
''' Form that collects month, year and filter choices, fetches payroll rows on a background thread
''' and turns them into report rows for the rptRekapComplete layout.
''' </summary>
Public Class uiRptRekapComplete
#Region "Member"

    ''' <summary>
    ''' Web service proxy; its Url is set from ServiceUrl on load and handed to the worker thread
    ''' object in RetrieveReport.
    ''' </summary>
    Private wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Public dataset As DataSet
    ''' <summary>
    ''' Filled by ReceiveThread; RetrieveReport reads its first table once the wait loop ends.
    ''' </summary>
    Private mdataset As DataSet
    ''' <summary>
    ''' The wait loop in RetrieveReport spins while worker is True and stops on the pass after
    ''' finish becomes True; both flags are reset to their start values afterwards.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

#End Region

    ''' <summary>
    ''' Filter text built in RetrieveReport from the form's selections and passed to the worker
    ''' thread.
    ''' </summary>
    Dim criteria, procedure As String
    Private WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Lookup tables filled from cache on load and bound to the month, department and unit combos.
    ''' </summary>
    Dim tbl_MstMonth As New DataTable
    Dim tbl_department As New DataTable
    Dim tbl_unit As New DataTable

    ''' <summary>
    ''' Builds the filter, runs the fetch on a thread while pumping UI messages, then maps each row
    ''' of the first returned table to a clsRekapComplete entity and sets the title, period and
    ''' department report parameters; on error it shows a message and returns whatever rows were
    ''' added.
    ''' </summary>
    Public Overrides Function RetrieveReport() As System.Collections.ArrayList

        Dim objAY As New ArrayList
        Dim mobjs As New DataSet
        Dim criteria2 As String
        Dim objEntity As New Datasource.clsRekapComplete
        Dim objtRmtOldAsli As New ReportParameter
        Dim objtRmtOld As New ReportParameter
        Dim objDep As New ReportParameter
        Dim objRptTitle As New ReportParameter
        Dim objPeriod As New ReportParameter
        Dim objDepartment As New ReportParameter

        Dim DepName As String
        Dim dvData As DataView
        Dim i As Integer

        Dim dt As New DataTable
        criteria2 = ""

        ' Branches are tested in order. For example, department "D01", unit "0" and the box
        ' unchecked give criteria "b.department_id='D01'", and DepName is the department's text.
        If obj_department.SelectedValue <> "0" And obj_unit.SelectedValue = "0" And chk_category.Checked = False Then
            criteria = "b.department_id='" & obj_department.SelectedValue & "'"
            DepName = obj_department.Text.ToString
        ElseIf obj_unit.SelectedValue <> "0" And chk_category.Checked = False Then
            criteria = "b.department_id='" & obj_department.SelectedValue & "' and b.unit_id='" & obj_unit.SelectedValue & "'"
            DepName = obj_unit.Text.ToString
        ElseIf chk_category.Checked = True And (obj_department.SelectedValue = "0" Or obj_department.SelectedValue <> "0") Then

            criteria = ""
            If obj_category.SelectedItem = "NIK" Then
                ' Quotes are doubled so typed text stays inside the SQL literal, e.g. O'Neil
                ' becomes O''Neil.
                criteria = "b.employee_personalid='" & Replace(txt_category.Text, "'", "''") & "'"
            ElseIf obj_category.SelectedItem = "Nama" Then
                ' The surrounding % signs make this a substring match on the name.
                criteria = "b.employee_name like '%" & Replace(txt_category.Text, "'", "''") & "%'"
            ElseIf obj_category.SelectedItem = "Posisi" Then
                criteria = "i.position_name like '%" & Replace(txt_category.Text, "'", "''") & "%'"
            End If
            ' Category searches leave the department parameter blank on the report.
            DepName = ""

        Else
            criteria = ""
            DepName = "All Department"
        End If

        ' The indicator is shown and repainted before the blocking wait so it is visible during
        ' the fetch.
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            Try
                Try

                    If Not dataset Is Nothing Then
                        dataset.Clear()
                    End If

                    ' Me is passed so the thread object holds a reference back to this form; CInt
                    ' throws on non-numeric year text, which ends in the outer message box.
                    Dim objThread As New clsThreadRekapComplete(mobjs, wsDataset.Url, obj_bulan.SelectedValue, CInt(obj_tahun.Text), criteria, Me, "", "", 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                    Dim threadRetrieve As New Thread(AddressOf objThread.RetrieveReport)
                    ' A background thread does not keep the process alive if the form closes.
                    threadRetrieve.IsBackground = True

                    threadRetrieve.Start()

                    ' DoEvents keeps the UI responsive while the thread runs.
                    While worker = True
                        System.Windows.Forms.Application.DoEvents()
                        If finish = True Then
                            worker = False
                        End If
                    End While
                    worker = True
                    finish = False

                    ' If no dataset arrived, dt stays the empty new table and no report rows are
                    ' produced.
                    If Not mdataset Is Nothing Then
                        dt = mdataset.Tables(0)
                    End If

                    ' criteria2 is empty here, so the view shows every row.
                    dt.DefaultView.RowFilter = criteria2

                Catch ex As Exception
                    ' Only the message is kept; the ex2 handler below displays it.
                    Throw New Exception(ex.Message)
                Finally
                End Try

                dvData = dt.DefaultView

                ' Entities are numbered from 1 in view order.
                For i = 0 To dvData.Count - 1
                    objEntity = New Datasource.clsRekapComplete

                    With objEntity
                        .no = i + 1
                        .division_name = clsUtil.IsDbNull(dvData.Item(i)("division_name"), "")
                        .division_id = clsUtil.IsDbNull(dvData.Item(i)("division_id"), "")
                        .department_name = clsUtil.IsDbNull(dvData.Item(i)("department_name"), "")
                        .department_id = clsUtil.IsDbNull(dvData.Item(i)("department_id"), "")
                        .unit_name = clsUtil.IsDbNull(dvData.Item(i)("unit_name"), "")
                        .unit_id = clsUtil.IsDbNull(dvData.Item(i)("unit_id"), "")
                        .position_id = clsUtil.IsDbNull(dvData.Item(i)("position_id"), "")
                        .position_name = clsUtil.IsDbNull(dvData.Item(i)("position_name"), "")
                        .employee_name = clsUtil.IsDbNull(dvData.Item(i)("employee_name"), "")
                        .nik = clsUtil.IsDbNull(dvData.Item(i)("employee_personalid"), "")
                        .position_name = clsUtil.IsDbNull(dvData.Item(i)("position_name"), "")
                        ' Null dates are checked explicitly so they become Nothing instead of the
                        ' "" default.
                        If Not dvData.Item(i)("employee_entrydate") Is System.DBNull.Value Then
                            .entrydate = clsUtil.IsDbNull(dvData.Item(i)("employee_entrydate"), "")
                        Else
                            .entrydate = Nothing
                        End If

                        If Not dvData.Item(i)("employee_outdate") Is System.DBNull.Value Then
                            .outdate = clsUtil.IsDbNull(dvData.Item(i)("employee_outdate"), "")
                        Else
                            .outdate = Nothing
                        End If
                        .employee_rekeningno = clsUtil.IsDbNull(dvData.Item(i)("employeerekening_no"), "")
                        .component_name = clsUtil.IsDbNull(dvData.Item(i)("component_name"), "")
                        ' A null amount becomes 0.
                        .payroll_amount = clsUtil.IsDbNull(dvData.Item(i)("payrollhistory_amount"), 0)
                        .component_id = clsUtil.IsDbNull(dvData.Item(i)("component_id"), "")
                        .payroll_id = clsUtil.IsDbNull(dvData.Item(i)("payroll_id"), "")

                    End With

                    objAY.Add(objEntity)

                Next

                ' Parameter names must match those declared in the rdlc layout for SetParameters
                ' to accept them.
                objRptTitle = New ReportParameter("ReportTitle", "LAPORAN DATA GAJI KARYAWAN")
                objPeriod = New ReportParameter("periode", "Periode : " + obj_bulan.Text + " " + obj_tahun.Text)
                objDepartment = New ReportParameter("department", DepName)

                objReportViewer.LocalReport.SetParameters(New ReportParameter() {objRptTitle, objPeriod, objDepartment})

            Catch ex2 As Exception
                MessageBox.Show(ex2.Message)
            End Try
        Finally
            ' Runs on success and failure, so the indicator never stays open.
            fLoadingIndicator.Hide()
        End Try

        Return objAY
    End Function

    ''' <summary>
    ''' Stores the fetched dataset and flags; setting finish True lets the wait loop in
    ''' RetrieveReport exit.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)

        mdataset = mds
        finish = mfinish
        worker = mworker

    End Sub

    ''' <summary>
    ''' Same as ReceiveThread but stores into the public dataset, which RetrieveReport clears before
    ''' each fetch rather than reading rows from it.
    ''' </summary>
    Public Sub ReceiveThreadByte(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub Condition()
    End Sub

    ''' <summary>
    ''' Adds years in descending order from current+years to current-years; with years 2 and current
    ''' year Y that is Y+2 down to Y-2, five entries.
    ''' </summary>
    Private Sub LoadYears(ByVal years As Integer, ByVal cmb As ComboBox)
        Dim thn As DateTime = DateTime.Now

        For i As Integer = Year(DateTime.Now) + years To Year(DateTime.Now) - years Step -1

            cmb.Items.Add(i)
        Next

    End Sub

    ''' <summary>
    ''' Sets the rdlc resource and data source names, points the service at ServiceUrl, fills the
    ''' year combo, then loads lookups when the Browser/product condition holds.
    ''' </summary>
    Private Sub uiRptRekapComplete_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        rptRdlcName = "HRDSLIPRPTWS.rptRekapComplete.rdlc"
        DataSourceName = "HRDSLIPRPTWS_Datasource_clsRekapComplete"
        wsDataset.Url = ServiceUrl

        '---- pengisian combo tahun
        LoadYears(2, obj_tahun)

        '================= lookup data ================================================================
        '1. wajib untuk form maintenance 
        '2. wajib untuk browse browse kecil (yang dipanggil di transaksi)
        '3. bukan browse besar baik form namaprogram atau form transbrowser (inherit dari form browse besar))

        If Not Browser Is Nothing And Me.Name = "MainControl" Or _
           Browser Is Nothing And Application.ProductName <> "TransBrowser" Then
            '--- general_type = Month_Name

            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            ComboLink(obj_bulan, "general_code", "general_name", tbl_MstMonth, True)


            ' All departments and all units are loaded; the unit list is not narrowed by the
            ' selected department here.
            DataFillFromCache(tbl_department, "gcMstDepartment_Select", "", "")
            DataFillFromCache(tbl_unit, "gcMstUnit_Select", "", "")

            ComboLink(obj_department, "department_id", "department_name", tbl_department, True)
            ComboLink(obj_unit, "unit_id", "unit_name", tbl_unit, True)
        End If
    End Sub

End Class
