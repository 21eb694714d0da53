' Builds a salary slip report for the chosen month and year. RetrieveReport turns the division,
' department, unit and NIK selections into a criteria string and runs the data fetch on a
' background thread through clsThreadSlipGajiJt. It waits for that fetch by pumping the message
' loop until ReceiveThread sets finish, then maps each returned row to a clsSlipGajiJt object for
' the report. The Load handler names the report definition, fills the combo boxes from cached
' tables and builds the year list. The DropDown handlers refill each list, narrowing department by
' division and unit by department.
Imports HRDSLIPRPTWS.clsUtil
Imports HRDSLIPRPTWS.Datasource
Imports Microsoft.Reporting.WinForms

Public Class uiRptSlipGajiJt
    Inherits uiRptBase
    Private wsDataset As New HRDSALRPTWS.wsSalsummary.wsSalsummary
    Private WithEvents fLoadingIndicator As New frmLoading
    Private dataset As DataSet
    Private criteria As String
    ''' <summary>
    ''' worker and finish are shared between the wait loop in RetrieveReport and ReceiveThread.
    ''' worker keeps the loop running and finish ends it. Both are reset after the loop so the next
    ''' run starts from True and False.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False

    Private tbl_MstMonth As New DataTable

    Private tbl_MstEmployee_unit As New DataTable
    Private tbl_Division As New DataTable
    Private tbl_Department As New DataTable
    Private tbl_Unit As New DataTable

    Public Overrides Function RetrieveReport() As System.Collections.ArrayList
        Dim lst As New ArrayList
        Dim mdtSet As New DataSet
        Dim mDataView As DataView
        Dim mdtFilter As String
        Dim objRptParameter As New clsSlipGajiJt
        Dim li_cnt As Integer
        Dim rparam1 As New ReportParameter
        Dim rpramt12 As New ReportParameter
        Dim Dt As New DateTime
        Dim dt_temp As New DataTable

        mdtFilter = ""
        ' Dt only supplies the abbreviated month name for start_bulan, so the year 2000 and day 1
        ' are fixed. The selected month must convert to 1 through 12, or the constructor throws
        ' before the loading form is shown.
        Dt = New DateTime(2000, Me.obj_Month.SelectedValue, 1)

        ' The branches are tried in order. A non-empty NIK reaches its own branch only when the
        ' division branches fail, and then it filters by employee alone. All filters at "0" means
        ' an empty criteria, which is no filter. Any other combination filters by whichever of
        ' division, department and unit are set.
        If Me.obj_division_id.SelectedValue <> "0" And Me.obj_department.SelectedValue <> "0" And Me.obj_Unit_id.SelectedValue <> "0" And Me.txt_NIK.Text = "" Then
            criteria = "division_id='" & Me.obj_division_id.SelectedValue & "' and department_id='" & Me.obj_department.SelectedValue & "' and unit_id ='" & Me.obj_Unit_id.SelectedValue & "'"

        ElseIf Me.obj_division_id.SelectedValue <> "0" And Me.obj_department.SelectedValue <> "0" And Me.obj_Unit_id.SelectedValue = "0" And Me.txt_NIK.Text = "" Then
            criteria = "division_id='" & Me.obj_division_id.SelectedValue & "' and department_id='" & Me.obj_department.SelectedValue & "'"


        ElseIf Me.obj_division_id.SelectedValue <> "0" And Me.obj_department.SelectedValue = "0" And Me.obj_Unit_id.SelectedValue = "0" And Me.txt_NIK.Text = "" Then
            criteria = "division_id='" & Me.obj_division_id.SelectedValue & "'"

        ElseIf Me.txt_NIK.Text <> "0" And Me.txt_NIK.Text <> "" Then

            ' Single quotes in the NIK are doubled so the quoted literal stays intact, so O'Neil
            ' becomes 'O''Neil'.
            criteria = "employee_personalid='" & Replace(Me.txt_NIK.Text, "'", "''") & "'"
        ElseIf Me.obj_division_id.SelectedValue = "0" And Me.obj_department.SelectedValue = "0" And Me.obj_Unit_id.SelectedValue = "0" And (Me.txt_NIK.Text <> "0" Or Me.txt_NIK.Text <> "") Then

            criteria = ""

        Else
            ' Reached when a lower level is set without its parent. For example, division "0",
            ' department "5", unit "0" and an empty NIK fail every branch above and give
            ' "department_id='5'".
            criteria = ""
            If Me.obj_division_id.SelectedValue <> "0" Then criteria = "division_id='" & Me.obj_division_id.SelectedValue & "'"
            If Me.obj_department.SelectedValue <> "0" Then
                If criteria <> "" Then criteria &= " and "
                criteria &= "department_id='" & Me.obj_department.SelectedValue & "'"
            End If
            If Me.obj_Unit_id.SelectedValue <> "0" Then
                If criteria <> "" Then criteria &= " and "
                criteria &= "unit_id ='" & Me.obj_Unit_id.SelectedValue & "'"
            End If
        End If


        ' The loading form is refreshed at once so it paints before the blocking wait begins.
        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            Try
                ' Rows from the previous run are cleared before a new fetch replaces the dataset.
                If dataset IsNot Nothing Then dataset.Clear()
                Dim clsThread As New clsThreadSlipGajiJt(mdtSet, wsDataset.Url, Me, criteria, Me.obj_Month.SelectedValue, Me.obj_Year.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim t As New Threading.Thread(AddressOf clsThread.RetrieveReport)
                ' As a background thread, the fetch does not keep the process alive if the
                ' application exits.
                t.IsBackground = True
                t.Start()

                ' The loop spins while calling DoEvents so the form and loading indicator stay
                ' responsive. It exits only after finish becomes True, which in this class happens
                ' through ReceiveThread.
                While worker
                    Application.DoEvents()
                    If finish Then
                        worker = False
                    End If
                End While
                worker = True
                finish = False

                ' If no dataset was delivered, dt_temp stays an empty new table and the method
                ' returns an empty list.
                If dataset IsNot Nothing Then dt_temp = dataset.Tables(0)

                ' mdtFilter is always empty here, so the view keeps every row. Row selection rests
                ' on the criteria given to the thread.
                dt_temp.DefaultView.RowFilter = mdtFilter

                GoTo aa
            Catch ex As Exception
                ' Only the message is kept. The outer Catch shows it, and the method still returns
                ' the list, which is empty in this case.
                Throw New Exception(ex.Message)
            Finally

            End Try
aa:
            mDataView = dt_temp.DefaultView

            ' Each row of the view becomes one clsSlipGajiJt entry. IsDbNull is used here as a
            ' value-or-default helper, so a null column yields the second argument.
            For li_cnt = 0 To mDataView.Count - 1
                objRptParameter = New clsSlipGajiJt
                With objRptParameter
                    .department_name = IsDbNull(mDataView.Item(li_cnt).Item("department_name"), "")
                    .employee_name = IsDbNull(mDataView.Item(li_cnt).Item("employee_name"), "")
                    .component_name = IsDbNull(mDataView.Item(li_cnt).Item("component_name"), "")

                    ' A missing or empty health insurance number is shown as the fixed text "
                    ' Belum Terdaftar ".
                    If IsDbNull(mDataView.Item(li_cnt).Item("bpjs_kesehatan_no"), "") = "" Then
                        .bpjs_kesehatan_no = " Belum Terdaftar "
                    Else
                        .bpjs_kesehatan_no = IsDbNull(mDataView.Item(li_cnt).Item("bpjs_kesehatan_no"), "")
                    End If
                    .employee_jamsostek = IsDbNull(mDataView.Item(li_cnt).Item("employee_jamsostek"), "")
                    .keterangan = IsDbNull(mDataView.Item(li_cnt).Item("keterangan"), "")
                    ' The row's payrollhistory_amount feeds component_amount, with 0 when it is
                    ' null.
                    .component_amount = IsDbNull(mDataView.Item(li_cnt).Item("payrollhistory_amount"), 0)
                    .employee_personalid = IsDbNull(mDataView.Item(li_cnt).Item("employee_personalid"), "")
                    ' bulan and tahun come from the combo boxes, not the row, so every entry
                    ' carries the same period.
                    .bulan = Me.obj_Month.Text
                    .tahun = Me.obj_Year.Text
                    .position_name = IsDbNull(mDataView.Item(li_cnt).Item("position_name"), "")

                    .start_bulan = Dt.ToString("MMM")

                    .division_name = IsDbNull(mDataView.Item(li_cnt).Item("division_name"), "")
                    .rekening_no = IsDbNull(mDataView.Item(li_cnt).Item("employeerekening_no"), "")
                    .unit_name = IsDbNull(mDataView.Item(li_cnt).Item("unit_name"), "")

                End With

                lst.Add(objRptParameter)

            Next

            rparam1 = New ReportParameter("ReportTitle", "Report HRD")
            rpramt12 = New ReportParameter("periode", "Periode")

            ' Each call sets one parameter, and both names must exist in the RDLC.
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rparam1})
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {rpramt12})

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The loading form is hidden whether the report succeeded or failed.
            fLoadingIndicator.Hide()
        End Try

        Return lst
    End Function
    ''' <summary>
    ''' dataset is assigned before finish, so once the wait loop sees finish it can read the new
    ''' data.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        dataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub uiRptSlipGaji_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim li_looping As Integer
        ' The RDLC resource name and DataSourceName tie the report to the list of clsSlipGajiJt
        ' objects returned by RetrieveReport.
        rptRdlcName = "HRDSLIPRPTWS.rptSlipGajiJt.rdlc"
        DataSourceName = "HRDSLIPRPTWS_Datasource_clsSlipGajiJt"

        wsDataset.Url = ServiceUrl

        ' In VB, And binds tighter than Or. The combos are filled either when hosted in a browser
        ' as MainControl or when there is no browser and the product is not TransBrowser.
        If Me.Browser IsNot Nothing And Me.Name = "MainControl" Or Me.Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then

            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")

            Me.ComboLink(Me.obj_Month, "general_code", "general_name", tbl_MstMonth, True)

            DataFillFromCache(tbl_Division, "gcMstDivision_Select", "", "isdisabled='0'")
            DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "isdisabled='0'")
            DataFillFromCache(tbl_Unit, "gcMstUnit_Select", "", "isdisabled='0' ")

            Me.ComboLink(Me.obj_division_id, "division_id", "division_name", tbl_Division, True)

            Me.ComboLink(Me.obj_department, "department_id", "department_name", tbl_Department, True)

            Me.ComboLink(Me.obj_Unit_id, "unit_id", "unit_name", tbl_Unit, True)

        End If

        Me.obj_Year.Items.Clear()
        ' The year list runs from 2010 through the year after the current one.
        For li_looping = 2010 To Date.Now.Year + 1
            Me.obj_Year.Items.Add(li_looping)
        Next
    End Sub

    Private Sub obj_department_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_department.DropDown
        Me.obj_department.Enabled = True
        ' The department list is refetched on every open and limited to the currently selected
        ' division.
        DataFillFromCache(tbl_Department, "gc_MstDepartment_SelectComboDefault", String.Format("division_id='{0}' and isdisabled='0' ", obj_division_id.SelectedValue), "")
        Me.ComboLink(Me.obj_department, "department_id", "department_name", tbl_Department, True)

    End Sub

    Private Sub obj_division_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_division_id.DropDown
        Me.obj_division_id.Enabled = True

        ' The division list is refetched on every open, showing only divisions that are not
        ' disabled.
        DataFillFromCache(tbl_Division, "gc_MstDivision_SelectComboDefault", "isdisabled='0' ", "")
        Me.ComboLink(Me.obj_division_id, "division_id", "division_name", tbl_Division, True)

    End Sub


    Private Sub obj_Unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Unit_id.DropDown
        Me.obj_Unit_id.Enabled = True
        ' Units are loaded into tbl_MstEmployee_unit rather than tbl_Unit and limited to the
        ' selected department.
        DataFillFromCache(tbl_MstEmployee_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}' and isdisabled='0'", obj_department.SelectedValue), "")
        Me.ComboLink(Me.obj_Unit_id, "unit_id", "unit_name", tbl_MstEmployee_unit, True)

    End Sub

End Class
