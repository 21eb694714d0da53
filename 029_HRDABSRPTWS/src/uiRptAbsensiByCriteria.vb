' Builds an attendance report for employees picked by division, department, unit or personal ID.
' RetrieveReport turns the selections into a filter string and a heading, then runs
' clsThreadAbsensiByCriteria on a background thread. It pumps UI messages until ReceiveThread
' stores the returned dataset and sets finish. The first table's rows are then copied into
' clsAbsensiByCriteria objects for the local report, and the title, period and heading parameters
' are set. The Load and DropDown handlers fill the division, department and unit combos from
' cache, with department and unit lists narrowed by the parent selection.
#Region " Imports.. "

Imports System
Imports System.Web.UI

Imports System.Collections
Imports System.Data


Imports System.EventArgs

Imports System.Threading

Imports C1.C1Excel
Imports C1.C1Zip

Imports HRDABSRPTWS.clsGeneralL

Imports Microsoft.Reporting.WinForms
Imports HRDABSRPTWS.wsReportAbs

#End Region 'imports

Public Class uiRptAbsensiByCriteria
    Inherits uiRptBase

    ''' <summary>
    ''' Its Url is set from ServiceUrl on load and passed to the worker thread.
    ''' </summary>
    Dim wsDataset As New wsReportAbs.wsAbsensi
    Private WithEvents fLoadingIndicator As New frmLoading
    Dim dataset As DataSet
    Dim criteria As String
    ''' <summary>
    ''' These flags are shared between the polling loop in RetrieveReport and ReceiveThread; the
    ''' loop ends only after finish becomes True.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    Dim tbl_Division As New DataTable
    Dim tbl_Department As New DataTable
    Dim tbl_Unit As New DataTable
    Public Overrides Function RetrieveReport() As ArrayList
        Dim retList As ArrayList = New ArrayList()
        Dim ls_unit As String
        Dim ds As New DataSet
        Dim dv As DataView
        Dim dt As DataTable
        Dim ls_department As String
        Dim ls_Filter As String = ""
        Dim i As Integer

        Dim datasource As Datasource.clsAbsensiByCriteria = New Datasource.clsAbsensiByCriteria
        Dim ParamReportTitle As New ReportParameter
        Dim ParamPeriode As New ReportParameter
        Dim Paramdept As New ReportParameter
        Dim dtgroup As New DataTable
        ''set filter
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        ' A combo value of "0" means nothing is selected; the first matching branch wins, and
        ' ls_department becomes the report heading. For example, division D1 with department 0,
        ' unit 0 and an empty NIK falls through to the division branch, giving criteria
        ' division_id='D1'.
        If obj_division.SelectedValue = "0" And obj_department.SelectedValue = "0" And obj_nik.Text = "" And obj_unit.SelectedValue = "0" Then
            criteria = ""
            ls_department = "All Employee"
        ElseIf obj_nik.Text <> "" And (obj_division.SelectedValue <> "0" Or obj_department.SelectedValue <> "0" Or obj_unit.SelectedValue <> "0") Then
            ' Quotes are doubled so a NIK containing an apostrophe stays inside the string
            ' literal.
            criteria = "employee_personalid='" + obj_nik.Text.Replace("'", "''") + "'"
            ls_department = obj_nik.Text
        ElseIf obj_division.SelectedValue <> "0" And obj_department.SelectedValue <> "0" And obj_unit.SelectedValue = "0" Then
            criteria = "division_id='" & obj_division.SelectedValue & "' and department_id='" & obj_department.SelectedValue & "'"
            ls_department = obj_department.Text
        ElseIf obj_unit.SelectedValue <> "0" And obj_nik.Text = "" Then
            ' Division and department values are added as they stand, even when they are still
            ' "0".
            criteria = "division_id='" & obj_division.SelectedValue & "' and department_id='" & obj_department.SelectedValue & "' and unit_id='" & obj_unit.SelectedValue & "'"
            ls_department = obj_unit.Text
        ElseIf obj_division.SelectedValue <> "0" And obj_nik.Text = "" Then
            criteria = "division_id='" & obj_division.SelectedValue & "'"
            ls_department = obj_division.Text
        Else
            criteria = "employee_personalid='" + obj_nik.Text.Replace("'", "''") + "'"
            ls_department = obj_nik.Text
        End If

        Try
            Try

                ' Rows from the previous run are emptied before the new request starts.
                If Not (dataset Is Nothing) Then
                    dataset.Clear()
                End If

                ' Me is passed so the thread class has this form to report back to, along with the
                ' date range, criteria, channel and proxy settings.
                Dim oClass As New clsThreadAbsensiByCriteria(ds, wsDataset.Url, Me, obj_datefrom.Value, obj_dateto.Value, criteria, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim ThreadProcess As System.Threading.Thread = New System.Threading.Thread(AddressOf oClass.RetrieveReport)
                ThreadProcess.IsBackground = True
                ThreadProcess.Start()

                ' DoEvents keeps the form responsive while the loop busy-waits for finish.
                While worker
                    Application.DoEvents()
                    If (finish) Then
                        worker = False
                    End If
                End While

                ' The flags are reset so the next call waits again instead of leaving at once.
                worker = True
                finish = False

                ' When no dataset has been received, dtgroup stays an empty new table and the
                ' report list comes back empty.
                If Not (dataset Is Nothing) Then
                    dtgroup = dataset.Tables(0)
                End If
                ' ls_Filter is never changed from empty, so this row filter keeps every row.
                dtgroup.DefaultView.RowFilter = ls_Filter

            Catch ex As Exception
                ' Only the message is kept; the outer Catch shows it in a message box, and the
                ' list built so far is returned.
                Throw New Exception(ex.Message)
            Finally

            End Try

            dv = dtgroup.DefaultView

            ' Each view row becomes one report object, and a DBNull column becomes an empty
            ' string.
            For i = 0 To dv.Count - 1
                datasource = New Datasource.clsAbsensiByCriteria
                With datasource

                    .department_name = clsUtil.IsDbNull(dv(i)("department_name"), "")
                    .division_name = clsUtil.IsDbNull(dv(i)("division_name"), "")

                    .personalid = clsUtil.IsDbNull(dv(i)("employee_personalid"), "")
                    .employee_name = clsUtil.IsDbNull(dv(i)("employee_name"), "")
                    .position_name = clsUtil.IsDbNull(dv(i)("position_name"), "")
                    .absence_date = clsUtil.IsDbNull(dv(i)("absence_date"), "")
                    .absence_tin = clsUtil.IsDbNull(dv(i)("absence_tin"), "")
                    .absence_tout = clsUtil.IsDbNull(dv(i)("absence_tout"), "")
                    .telat = clsUtil.IsDbNull(dv(i)("telat"), "")
                    .absence_code = clsUtil.IsDbNull(dv(i)("absence_code"), "")
                    .status_absen = clsUtil.IsDbNull(dv(i)("status_absen"), "")
                    .shift_starttime = clsUtil.IsDbNull(dv(i)("shift_starttime"), "")
                    .shift_endtime = clsUtil.IsDbNull(dv(i)("shift_endtime"), "")
                    .unit_name = clsUtil.IsDbNull(dv(i)("unit_name"), "")
                    .reason = clsUtil.IsDbNull(dv(i)("absence_reason"), "")

                End With
                retList.Add(datasource)
            Next
            ParamReportTitle = New ReportParameter("ReportTitle", "Laporan Absen Per Karyawan")
            ' The period is printed as both dates in day-month-year form, for example "Periode :
            ' 01-03-2024 s/d 31-03-2024".
            ParamPeriode = New ReportParameter("periode", "Periode : " + obj_datefrom.Value.ToString("dd-MM-yyyy") + " s/d " + obj_dateto.Value.ToString("dd-MM-yyyy"))
            Paramdept = New ReportParameter("department", ls_department)

            ' Each parameter is set by its own call.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {ParamReportTitle})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {ParamPeriode})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {Paramdept})

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The loading form is hidden whether the retrieval succeeded or failed.
            fLoadingIndicator.Hide()
        End Try
        Return retList
    End Function
    ''' <summary>
    ''' Stores the dataset and both flags; passing mfinish True is what releases the wait loop in
    ''' RetrieveReport.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    ''' <summary>
    ''' The division list is reloaded from cache each time it opens.
    ''' </summary>
    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_division.DropDown
        DataFillFromCache(tbl_Division, "gc_Mstdivision_SelectComboDefault", "")
        ComboLink(obj_division, "division_id", "division_name", tbl_Division, True)
    End Sub
    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_department.DropDown
        ' Only departments of the currently selected division are listed.
        DataFillFromCache(tbl_Department, "gc_Mstdepartment_SelectComboDefault", _
                          String.Format("division_id='{0}'", obj_division.SelectedValue))
        ComboLink(obj_department, "department_id", "department_name", tbl_Department, True)
    End Sub
    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_unit.DropDown
        ' Only units of the currently selected department are listed.
        DataFillFromCache(tbl_Unit, "gc_Mstunit_SelectComboDefault", _
                          String.Format("department_id='{0}'", obj_department.SelectedValue))
        ComboLink(obj_unit, "unit_id", "unit_name", tbl_Unit, True)
    End Sub

    ''' <summary>
    ''' Sets the embedded report name and data source name that the report viewer uses.
    ''' </summary>
    Private Sub uiRptAbsensi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rptRdlcName = "HRDABSRPTWS.RptAbsensiByCriteria.rdlc"
        DataSourceName = "HRDABSRPTWS_Datasource_clsAbsensiByCriteria"
        wsDataset.Url = ServiceUrl
        ' Not and Is bind before And, and And binds before Or. The combos are filled at load
        ' either when a browser is present and the control is named MainControl, or when no
        ' browser is present and the host product is not TransBrowser.
        If Not Browser Is Nothing And Me.Name = "MainControl" _
           Or (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then
            DataFillFromCache(tbl_Division, "gcMstDivision_Select", "")
            DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "")
            DataFillFromCache(tbl_Unit, "gcMstUnit_Select", "")
            ComboLink(obj_division, "division_id", "division_name", tbl_Division, True)
            ComboLink(obj_department, "department_id", "department_name", tbl_Department, True)
            ComboLink(obj_unit, "unit_id", "unit_name", tbl_Unit, True)
        End If
    End Sub
End Class
