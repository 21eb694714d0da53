' Previews payroll slip rows in the report viewer, writes one PDF per employee into a fixed temp
' folder with a heading stamp and access restrictions, and emails each employee their PDF over
' SMTP. Each of the three actions builds the same filter from the division, department and unit
' combos and the personal-id textbox. It then starts a background thread object with that filter,
' month and year, and pumps the message loop until ReceiveThread sets finish and hands over the
' result DataSet. The PDF action groups consecutive rows by personal id and calls savepdf once per
' group. The email action attaches files by personal id, so the PDF action must run before it, and
' Load must run before either because it sets the report resource and data source names.
Imports System.Text
Imports Microsoft.Reporting.WinForms
Imports HRDEMAILRPTWS.Datasource

Imports System.IO
Imports HRDEMAILRPTWS.clsUtil
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports PdfSharp.Drawing

Imports PdfSharp.Pdf.Security
Imports System.Reflection
Imports EASendMail
Public Class uiRptSlipGajiJt
    Inherits uiRptBase


    ''' <summary>
    ''' Only its Url is used: Load sets it from ServiceUrl, and each action passes it to the thread
    ''' object.
    ''' </summary>
    Private wsDataset As New HRDEMAILRPTWS.wsSlipGaji02.wsSlipGaji02
    ''' <summary>
    ''' Shown before each fetch and hidden in a Finally block, so it also closes when the fetch or
    ''' the row loop fails.
    ''' </summary>
    Private WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' The result set from the last fetch, stored by ReceiveThread. It is cleared before each new
    ''' fetch, and only its first table is read.
    ''' </summary>
    Private dataset As DataSet
    '----------------------------------------------------------------------------------------'
    Dim criteria As String
    ''' <summary>
    ''' The wait loops run while this is True. They are reset to True afterwards, so the next action
    ''' waits again instead of falling straight through.
    ''' </summary>
    Public worker As Boolean = True
    ''' <summary>
    ''' Set True through ReceiveThread when the fetch ends. The wait loop ends on the pass after it
    ''' sees this, and the action then resets it to False.
    ''' </summary>
    Public finish As Boolean = False
    ''' <summary>
    ''' The tables behind the month, division, department and unit combos. The DropDown handlers
    ''' refill the last three.
    ''' </summary>
    Dim tbl_MstMonth As New DataTable
    Dim tbl_Division As New DataTable
    Dim tbl_Department As New DataTable
    Dim tbl_Unit As New DataTable
    ''' <summary>
    ''' The first table of the last PDF or email fetch, read through dp in both handlers.
    ''' </summary>
    Dim tbl As New DataTable
    Dim employee As New DataTable
    Dim dp As DataView
    ''' <summary>
    ''' Replaced by a new instance for every row. If one instance were reused, every entry in the
    ''' list would be the same object holding the last row's values.
    ''' </summary>
    Private obj_clspdf As New clsSlipGaji
    ''' <summary>
    ''' The filter of whichever of division, department and unit are chosen, for the combinations
    ''' that the actions' own branches don't name.
    ''' </summary>
    Private Function CriteriaOfChosenUnits() As String
        ' Example: division "0", department "D2", unit "U5" gives "department_id='D2' and unit_id
        ' ='U5'". With all three set to "0" the result stays empty, which means no filter.
        Dim filter As String = ""
        If obj_division_id.SelectedValue <> "0" Then filter = "division_id='" & obj_division_id.SelectedValue & "'"
        If obj_department.SelectedValue <> "0" Then
            ' The joining " and " is added only when a condition already precedes it, so the
            ' filter never starts with a conjunction.
            If filter <> "" Then filter &= " and "
            filter &= "department_id='" & obj_department.SelectedValue & "'"
        End If
        If obj_Unit_id.SelectedValue <> "0" Then
            If filter <> "" Then filter &= " and "
            filter &= "unit_id ='" & obj_Unit_id.SelectedValue & "'"
        End If
        Return filter
    End Function
    ''' <summary>
    ''' Builds the preview rows for the selected period and filter. A failure inside is shown in a
    ''' message.
    ''' </summary>
    Public Overrides Function RetrieveReport() As ArrayList
        Dim DataList As New ArrayList

        Dim dtx As New System.Data.DataTable

        Dim ds As New DataSet

        Dim objds As DataView

        Dim obj_clsJt As New clsSlipGajiJt
        Dim criteria2 As String = ""

        Dim objRdsOCSummary2 As New Microsoft.Reporting.WinForms.ReportParameter
        Dim objRdsOCSummary3 As New Microsoft.Reporting.WinForms.ReportParameter
        ' Year 2000 is only a carrier for the month abbreviation in start_bulan, and the preview
        ' uses the selected month itself. A SelectedValue outside 1–12 makes the DateTime
        ' constructor throw before the Try block.
        Dim d1 As New System.DateTime(2000, obj_Month.SelectedValue, 1)
        criteria2 = ""

        ' The branches are tested in order. Example: division "D1", department "0", unit "0" and
        ' an empty textbox take the third branch and give "division_id='D1'". Any personal id
        ' other than "0" takes the fourth branch, and single quotes in it are doubled.
        If obj_division_id.SelectedValue <> "0" And obj_department.SelectedValue <> "0" And obj_Unit_id.SelectedValue <> "0" And txt_NIK.Text = "" Then
            criteria = "division_id='" & obj_division_id.SelectedValue & "' and department_id='" & obj_department.SelectedValue & "' and unit_id ='" & obj_Unit_id.SelectedValue & "'"
        ElseIf obj_division_id.SelectedValue <> "0" And obj_department.SelectedValue <> "0" And obj_Unit_id.SelectedValue = "0" And txt_NIK.Text = "" Then
            criteria = "division_id='" & obj_division_id.SelectedValue & "' and department_id='" & obj_department.SelectedValue & "'"
        ElseIf obj_division_id.SelectedValue <> "0" And obj_department.SelectedValue = "0" And obj_Unit_id.SelectedValue = "0" And txt_NIK.Text = "" Then
            criteria = "division_id='" & obj_division_id.SelectedValue & "'"
        ElseIf txt_NIK.Text <> "0" And txt_NIK.Text <> "" Then
            criteria = "employee_personalid='" & txt_NIK.Text.Replace("'", "''") & "'"
        ElseIf obj_division_id.SelectedValue = "0" And obj_department.SelectedValue = "0" And obj_Unit_id.SelectedValue = "0" And (txt_NIK.Text <> "0" Or txt_NIK.Text <> "") Then
            criteria = ""
        Else
            ' This covers the combinations above that no branch names. Example: the textbox holds
            ' "0" and only a division is chosen, which gives "division_id='…'".
            criteria = CriteriaOfChosenUnits()
        End If

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        ' Refresh paints the indicator before the wait loop starts, since the UI thread only
        ' services messages through DoEvents from then on.
        fLoadingIndicator.Refresh()
        Try
            Try
                ' Clear removes the rows of every table in the previous result, so leftover rows
                ' cannot show up if no new DataSet arrives.
                If Not dataset Is Nothing Then dataset.Clear()
                'Create thread
                Dim m2 As New clsThreadSlipGajiJt(ds, wsDataset.Url, Me, criteria, obj_Month.SelectedValue, obj_Year.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim t2 As New System.Threading.Thread(AddressOf m2.RetrieveReport)
                ' A background thread does not keep the process alive if the form closes while the
                ' fetch is still running.
                t2.IsBackground = True
                t2.Start()
                ' A busy wait that keeps the window responsive through DoEvents. The fetch thread
                ' is never joined, so only the finish flag ends the wait.
                While worker
                    System.Windows.Forms.Application.DoEvents()
                    If finish Then worker = False

                End While
                worker = True
                finish = False
                ' If no DataSet was delivered, dtx stays the empty table created above, and the
                ' method returns an empty list.
                If Not dataset Is Nothing Then dtx = dataset.Tables(0) 'Copy reference resultset into datatable

                ' criteria2 is always empty here, so the view shows every row the service
                ' returned.
                dtx.DefaultView.RowFilter = criteria2
            Catch ex As Exception
                ' Only the message is kept when the exception is rethrown, and the outer Catch
                ' shows it.
                Throw New Exception(ex.Message)
            Finally
            End Try

            objds = dtx.DefaultView

            ' One list entry per view row. The rows are payroll components, so one employee
            ' usually produces several entries.
            For iCounter As Integer = 0 To objds.Count - 1



                obj_clsJt = New clsSlipGajiJt

                With obj_clsJt
                    .department_name = IsDbNull(objds.Item(iCounter).Item("department_name"), "")
                    .employee_name = IsDbNull(objds.Item(iCounter).Item("employee_name"), "")
                    .component_name = IsDbNull(objds.Item(iCounter).Item("component_name"), "")
                    .keterangan = IsDbNull(objds.Item(iCounter).Item("keterangan"), "")
                    ' An empty or missing health-insurance number is replaced by a fixed
                    ' placeholder text so the slip never shows a blank.
                    If IsDbNull(objds.Item(iCounter).Item("bpjs_kesehatan_no"), "") Is Nothing Or IsDbNull(objds.Item(iCounter).Item("bpjs_kesehatan_no"), "") = "" Then
                        .bpjs_kesehatan_no = " Belum Terdaftar "
                    Else
                        .bpjs_kesehatan_no = IsDbNull(objds.Item(iCounter).Item("bpjs_kesehatan_no"), "")
                    End If
                    .employee_jamsostek = IsDbNull(objds.Item(iCounter).Item("employee_jamsostek"), "")
                    ' The amount falls back to 0, so an employee with a null amount still shows
                    ' the component row.
                    .component_amount = IsDbNull(objds.Item(iCounter).Item("payrollhistory_amount"), 0)
                    .employee_personalid = IsDbNull(objds.Item(iCounter).Item("employee_personalid"), "")
                    ' Month and year come from the combo text and are the same for every row.
                    .bulan = obj_Month.Text
                    .tahun = obj_Year.Text
                    .position_name = IsDbNull(objds.Item(iCounter).Item("position_name"), "")
                    .start_bulan = d1.ToString("MMM")
                    .division_name = IsDbNull(objds.Item(iCounter).Item("division_name"), "")
                    .rekening_no = IsDbNull(objds.Item(iCounter).Item("employeerekening_no"), "")
                    .unit_name = IsDbNull(objds.Item(iCounter).Item("unit_name"), "")

                    .rowid = IsDbNull(objds.Item(iCounter).Item("rowid"), 0)

                End With


                DataList.Add(obj_clsJt)

            Next

            objRdsOCSummary2 = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle", "Report HRD")
            objRdsOCSummary3 = New Microsoft.Reporting.WinForms.ReportParameter("periode", "Periode")
            ' The two parameters are set in separate calls, and each call sets only the parameter
            ' it names.
            Me.objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {objRdsOCSummary2})
            Me.objReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {objRdsOCSummary3})

        Catch ex As Exception
            ' The error is reported here, and the list built so far is still returned.
            MessageBox.Show(ex.Message)
        Finally

            fLoadingIndicator.Hide()
        End Try

        Return DataList

    End Function
    ''' <summary>
    ''' Writes the fields that the wait loops poll. dataset is assigned before finish, so by the
    ''' time a loop sees finish, the result is already in place.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)

        dataset = mds

        finish = mfinish
        worker = mworker
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub uiRptSlipGajiJt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both names are read later: savepdf loads this embedded report definition and binds its
        ' data under DataSourceName.
        rptRdlcName = "HRDEMAILRPTWS.rptSlipGajiJt.rdlc"
        DataSourceName = "HRDEMAILRPTWS_Datasource_clsSlipGajiJt"
        wsDataset.Url = ServiceUrl
        ' And binds tighter than Or. The lists are filled either when hosted with a browser and
        ' named MainControl, or when there is no browser and the product name differs from the one
        ' given.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And System.Windows.Forms.Application.ProductName <> "TransBrowser" Then
            ' The mail settings (mail_address, smtp_client, password_mail) that obj_mail_Click reads.
            MergeProgramSetting(GetValueFromParameter(GetParameterCollection(Parameter), "PROGID"))
            ' Months come from general rows of type Month_name. The other three lists keep only
            ' rows with isdisabled='0'.
            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            DataFillFromCache(tbl_Division, "gcMstDivision_Select", "", "isdisabled='0'")
            DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "isdisabled='0'")
            DataFillFromCache(tbl_Unit, "gcMstUnit_Select", "", "isdisabled='0'")

            ComboLink(obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            ComboLink(obj_division_id, "division_id", "division_name", tbl_Division, True)
            ComboLink(obj_department, "department_id", "department_name", tbl_Department, True)
            ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_Unit, True)

        End If

        obj_Year.Items.Clear()

        ' Running in year Y, the list holds 2010 through Y+1, which is Y−2008 entries.
        For iCounter As Integer = 2010 To Date.Now.Year + 1

            obj_Year.Items.Add(iCounter)
        Next
    End Sub
    Private Sub obj_Unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Unit_id.DropDown
        obj_Unit_id.Enabled = True
        ' The list is rebuilt every time it opens, using the currently selected department, so it
        ' follows any change of department since the last opening.
        DataFillFromCache(tbl_Unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}' and isdisabled='0' ", obj_department.SelectedValue), "")
        ComboLink(obj_Unit_id, "unit_id", "unit_name", tbl_Unit, True)
    End Sub

    Private Sub obj_department_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_department.DropDown
        obj_department.Enabled = True
        ' The list is rebuilt from the currently selected division each time it opens, so the
        ' departments always match that division.
        DataFillFromCache(tbl_Department, "gc_MstDepartment_SelectComboDefault", String.Format("division_id='{0}' and isdisabled='0' ", obj_division_id.SelectedValue), "")
        ComboLink(obj_department, "department_id", "department_name", tbl_Department, True)
    End Sub

    Private Sub obj_pdf_Click(sender As Object, e As EventArgs) Handles obj_pdf.Click
        Dim oldnik As String = ""
        Dim criteria2 As String = ""
        Dim assembly1 As Assembly = Me.GetType().Assembly
        Dim fullName1 As String = assembly1.GetName().Name.ToString()
        Dim reportDatasource2 As New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim newDataList As New ArrayList
        Dim dsteks As New System.Data.DataSet
        Dim objSlip As New clsSlipGaji
        Dim unitleng As String = ""
        Dim nikleng As String = ""

        Dim objRdsOCSummary2 As New Microsoft.Reporting.WinForms.ReportParameter

        Dim nikterj As String = ""
        Dim email As String = ""
        Dim trimmed As String = ""
        Dim nyimpen As String = ""

        Dim p As String = ""

        Dim laskomalagi As String = ""
        Dim iterasi As Integer
        Dim tgl_masuk As String = ""
        Dim nik_fix2 As String = ""
        Dim tgl_fix As String = ""
        Dim d1 As System.DateTime



        If obj_division_id.SelectedValue <> "0" And obj_department.SelectedValue <> "0" And obj_Unit_id.SelectedValue <> "0" And txt_NIK.Text = "" Then
            criteria = "division_id='" & obj_division_id.SelectedValue & "' and department_id='" & obj_department.SelectedValue & "' and unit_id ='" & obj_Unit_id.SelectedValue & "'"
        ElseIf obj_division_id.SelectedValue <> "0" And obj_department.SelectedValue <> "0" And obj_Unit_id.SelectedValue = "0" And txt_NIK.Text = "" Then
            criteria = "division_id='" & obj_division_id.SelectedValue & "' and department_id='" & obj_department.SelectedValue & "'"
        ElseIf obj_division_id.SelectedValue <> "0" And obj_department.SelectedValue = "0" And obj_Unit_id.SelectedValue = "0" And txt_NIK.Text = "" Then
            criteria = "division_id='" & obj_division_id.SelectedValue & "'"
        ElseIf txt_NIK.Text <> "0" And txt_NIK.Text <> "" Then
            criteria = "employee_personalid='" & txt_NIK.Text.Replace("'", "''") & "'"
        ElseIf obj_division_id.SelectedValue = "0" And obj_department.SelectedValue = "0" And obj_Unit_id.SelectedValue = "0" And (txt_NIK.Text <> "0" Or txt_NIK.Text <> "") Then
            criteria = ""
        Else
            criteria = CriteriaOfChosenUnits()
        End If

        ' The slip labels start_bulan with the month before the selected one. Example: March (3)
        ' gives a February date, so "MMM" gives February's abbreviation in the current culture.
        ' January stays January rather than wrapping to December.
        If obj_Month.SelectedValue = 1 Then
            d1 = New System.DateTime(2000, obj_Month.SelectedValue, 1)
        Else
            d1 = New System.DateTime(2000, obj_Month.SelectedValue - 1, 1)
        End If

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            Try
                If Not dataset Is Nothing Then dataset.Clear()
                'Create thread
                Dim m2 As New clsThreadSlipGajipdf(dsteks, wsDataset.Url, Me, criteria, obj_Month.SelectedValue, obj_Year.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim t2 As New System.Threading.Thread(AddressOf m2.RetrieveReport)
                t2.IsBackground = True
                t2.Start()
                While worker
                    System.Windows.Forms.Application.DoEvents()
                    If finish Then worker = False

                End While
                worker = True
                finish = False
                If Not dataset Is Nothing Then tbl = dataset.Tables(0) 'Copy reference resultset into datatable

                ' criteria2 is empty, so no rows are filtered out locally.
                tbl.DefaultView.RowFilter = criteria2
                employee.DefaultView.RowFilter = criteria2

            Catch ex As Exception
                Throw New Exception(ex.Message)
            Finally
            End Try

            ' The grouping below compares each row with the previous one. It relies on one
            ' employee's rows arriving next to each other, because the code does not sort.
            dp = tbl.DefaultView
            For iCounter As Integer = 0 To dp.Count - 1
                ' A new object per row, so the list for one employee holds distinct entries.
                obj_clspdf = New clsSlipGaji

                With obj_clspdf
                    .department_name = IsDbNull(dp.Item(iCounter).Item("department_name"), "")
                    .employee_name = IsDbNull(dp.Item(iCounter).Item("employee_name"), "")
                    .component_id = IsDbNull(dp.Item(iCounter).Item("component_id"), "")
                    .component_name = IsDbNull(dp.Item(iCounter).Item("component_name"), "")
                    ' The same placeholder rule as the preview: a missing or empty number gets the
                    ' fixed text.
                    If IsDbNull(dp.Item(iCounter).Item("bpjs_kesehatan_no"), "") Is Nothing Or IsDbNull(dp.Item(iCounter).Item("bpjs_kesehatan_no"), "") = "" Then
                        .bpjs_kesehatan_no = " Belum Terdaftar "
                    Else
                        .bpjs_kesehatan_no = IsDbNull(dp.Item(iCounter).Item("bpjs_kesehatan_no"), "")
                    End If

                    .employee_jamsostek = IsDbNull(dp.Item(iCounter).Item("employee_jamsostek"), "")
                    .keterangan = IsDbNull(dp.Item(iCounter).Item("keterangan"), "")
                    .component_amount = IsDbNull(dp.Item(iCounter).Item("payrollhistory_amount"), 0)
                    .employee_personalid = IsDbNull(dp.Item(iCounter).Item("employee_personalid"), "")
                    .bulan = obj_Month.Text
                    .tahun = obj_Year.Text
                    .position_name = IsDbNull(dp.Item(iCounter).Item("position_name"), "")
                    .start_bulan = d1.ToString("MMM")
                    .division_name = IsDbNull(dp.Item(iCounter).Item("division_name"), "")
                    .rekening_no = IsDbNull(dp.Item(iCounter).Item("employeerekening_no"), "")
                    .unit_name = IsDbNull(dp.Item(iCounter).Item("unit_name"), "")

                    .employee_mail = IsDbNull(dp.Item(iCounter).Item("employee_mail"), "")
                    email = .employee_mail


                End With
                '======================================================================================================================================
                oldnik = IsDbNull(dp.Item(iCounter).Item("employee_personalid"), "")

                nyimpen = nikleng
                nikterj = nikleng

                p = oldnik
                If oldnik Is Nothing Or oldnik = "" Then
                    oldnik = ""
                End If

                ' This is the same-employee case. When the group runs to the last row, it is saved
                ' under nikleng, which equals the current id here.
                If nikleng = oldnik Then
                    newDataList.Add(obj_clspdf)
                    If iCounter = dp.Count - 1 Then
                        'SAVE BATH PERDIVISION
                        savepdf(reportDatasource2, newDataList, nikleng, tgl_masuk)
                    End If
                Else
                    ' And binds tighter than Or. The previous group is saved when the id changes
                    ' after a non-empty one, or whenever this is the last row.
                    If nikleng <> oldnik And nikleng <> "" Or iCounter = dp.Count - 1 Then
                        savepdf(reportDatasource2, newDataList, nikleng, tgl_masuk)
                    End If
                    ' A fresh data source and list are needed for the new group, because savepdf
                    ' binds both by reference into its report.
                    reportDatasource2 = New Microsoft.Reporting.WinForms.ReportDataSource()
                    newDataList = New ArrayList
                    newDataList.Add(obj_clspdf)
                    ' A last employee with a single row is saved here too.
                    If iCounter = dp.Count - 1 Then savepdf(reportDatasource2, newDataList, oldnik, tgl_masuk)
                End If
                ' The id is updated only after the comparison, so on the next pass it still names
                ' the row just handled.
                nikleng = IsDbNull(dp.Item(iCounter).Item("employee_personalid"), "")

                email = IsDbNull(dp.Item(iCounter).Item("employee_mail"), "")
                trimmed = RTrim(LTrim(email))

                ' The value joins the entry date and birth date with "/". A missing part becomes
                ' eight zeros, and when both are missing the result is sixteen zeros with no
                ' slash. It is computed after the save, so a finished group is saved with the
                ' value from its own last row.
                If dp.Item(iCounter).Item("employee_entrydate") Is DBNull.Value And dp.Item(iCounter).Item("employee_dateofbirth") Is DBNull.Value Then
                    tgl_masuk = "0000000000000000"
                ElseIf dp.Item(iCounter).Item("employee_entrydate") IsNot DBNull.Value And dp.Item(iCounter).Item("employee_dateofbirth") Is DBNull.Value Then
                    tgl_masuk = IsDbNull(dp.Item(iCounter).Item("employee_entrydate"), "") + "00000000"
                ElseIf dp.Item(iCounter).Item("employee_entrydate") Is DBNull.Value And dp.Item(iCounter).Item("employee_dateofbirth") IsNot DBNull.Value Then
                    tgl_masuk = "00000000/" + IsDbNull(dp.Item(iCounter).Item("employee_dateofbirth"), "")
                ElseIf dp.Item(iCounter).Item("employee_entrydate") IsNot DBNull.Value And dp.Item(iCounter).Item("employee_dateofbirth") IsNot DBNull.Value Then
                    tgl_masuk = IsDbNull(dp.Item(iCounter).Item("employee_entrydate"), "") + "/" + IsDbNull(dp.Item(iCounter).Item("employee_dateofbirth"), "")
                End If

                '======================================================================================================================================

            Next

        Finally

            fLoadingIndicator.Hide()
            MessageBox.Show("PDF Success Create", "Information", MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' Renders one employee's rows through a new viewer and writes them to the temp folder as
    ''' &lt;nik2&gt;.pdf. It then reopens that file, stamps the first page and sets permissions. It
    ''' returns True in every path, including when the Catch below runs.
    ''' </summary>
    Private Function savepdf(ByRef objRdsOCSummary As Microsoft.Reporting.WinForms.ReportDataSource, ByRef DataListpdf As ArrayList, ByRef nik2 As String, ByRef tgl_masuk As String) As Boolean
        Dim objRdsOCSummary1 As Microsoft.Reporting.WinForms.ReportParameter
        Dim assembly1 As Assembly = Me.GetType().Assembly
        Dim fullName1 As String = assembly1.GetName().Name.ToString()
        '----------------------------------------------------------------------------------------------------------------'
        Dim LocalReport As New Microsoft.Reporting.WebForms.LocalReport
        Dim renderedBytes As Byte()
        Dim o As String = ""
        Dim objRdsOCSummary2 As Microsoft.Reporting.WinForms.ReportParameter
        Dim newValue As StringBuilder = New StringBuilder()
        Dim objRdsOCSummary3 As Microsoft.Reporting.WinForms.ReportParameter
        Dim trimmed As String = ""
        Dim objRdsOCSummary4 As Microsoft.Reporting.WinForms.ReportParameter
        Dim objRdsOCSummary5 As Microsoft.Reporting.WinForms.ReportParameter

        ' The channel name and address are looked up in tbl_MstChannel by _CHANNEL. The logo URL
        ' is built from SptServer and the channel id.
        objRdsOCSummary2 = New Microsoft.Reporting.WinForms.ReportParameter("channel_name", GetDataFromDatatable(tbl_MstChannel, "channel_id", "channel_namereport", _CHANNEL))
        objRdsOCSummary1 = New Microsoft.Reporting.WinForms.ReportParameter("channel_address", GetDataFromDatatable(tbl_MstChannel, "channel_id", "channel_address", _CHANNEL))
        objRdsOCSummary3 = New Microsoft.Reporting.WinForms.ReportParameter("imageURL", SptServer & "/Solutions/images/" & _CHANNEL & ".jpg")
        objRdsOCSummary4 = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle")
        objRdsOCSummary5 = New Microsoft.Reporting.WinForms.ReportParameter("periode")

        Dim objRdsOCSummary6 As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
        Dim sampe As New Microsoft.Reporting.WinForms.ReportViewer

        sampe.Reset()

        sampe.LocalReport.DataSources.Clear()
        sampe.LocalReport.EnableExternalImages = True
        sampe.Name = "ReportViewer1"
        ' The definition must be loaded before SetParameters, or the viewer has no parameters to
        ' match the names against.
        sampe.LocalReport.LoadReportDefinition(assembly1.GetManifestResourceStream(rptRdlcName))
        ' ReportTitle and periode go in here without values, and the next call gives them their
        ' values.
        sampe.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {objRdsOCSummary2, objRdsOCSummary1, objRdsOCSummary3, objRdsOCSummary4, objRdsOCSummary5})
        objRdsOCSummary4 = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle", "Report HRD")
        objRdsOCSummary6 = New Microsoft.Reporting.WinForms.ReportParameter("periode", "Periode")
        sampe.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {objRdsOCSummary4, objRdsOCSummary6})
        ' The caller's data source is renamed to the name the report definition expects, and then
        ' bound to this employee's list.
        objRdsOCSummary.Name = DataSourceName
        objRdsOCSummary.Value = DataListpdf
        sampe.LocalReport.DataSources.Add(objRdsOCSummary)
        sampe.RefreshReport()

        Try
            ' The output is PDF bytes with the report's default device settings. The six Nothing
            ' arguments leave the out values unread.
            renderedBytes = sampe.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Dim dialogo As New SaveFileDialog()

            dialogo.Filter = "*PDF files (*.pdf)|*.pdf"
            dialogo.FilterIndex = 2
            dialogo.RestoreDirectory = True

            ' FileMode.Create overwrites an earlier file for the same personal id, so running the
            ' action again replaces the files.
            Dim fs As New FileStream("D:\temp\" & nik2 & ".pdf", FileMode.Create)

            fs.Write(renderedBytes, 0, renderedBytes.Length)


            ' The stream is closed before PdfReader opens the same path. The file would still be
            ' locked if it stayed open.
            fs.Close()
            '####################################################################################################################################

            Dim textparse As String = "Confidential"
            ' A Times New Roman 18-point bold font for the heading stamp.
            Dim font As XFont = New XFont("Times New Roman", 18, XFontStyleEx.Bold)

            ' Open an existing PDF.

            Dim DocumentPDF As PdfDocument = PdfReader.Open("D:\temp" & "\" & nik2 & ".pdf", "ok")

            ' This is the document's own settings object, so the permission changes below take
            ' effect when the document is saved.
            Dim sourceSecurity As PdfSecuritySettings = DocumentPDF.SecuritySettings

            ' Get first page from document.

            Dim firstPage As PdfPage = DocumentPDF.Pages(0)

            'create drawingcontext object for the firstpage.

            Dim graphics As XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(firstPage, XGraphicsPdfPageOptions.Prepend)

            ' Get the size (in point) of the text.

            Dim Originalsizey As XSize = graphics.MeasureString(textparse, font)

            ' The text is centred in a box from x 270 to 720 and y 30 to 52, in points, on the
            ' first page only. Prepend places the drawing beneath the page's existing content.
            graphics.DrawString("Confidential", font, XBrushes.Black, New XRect(270, 30, 450, 22), XStringFormats.Center)

            Dim path As XGraphicsPath = New XGraphicsPath()

            'Draw the path with a gray pen with a line width of 2 points.

            Dim pen As XPen = New XPen(XColor.FromArgb(128, 128, 128, 0), 2)
            graphics.DrawPath(pen, path)

            ' Access restrictions. You can set what the user can do with the document.

            ' PDFsharp 6 has no PermitAccessibilityExtractContent any more.
            sourceSecurity.PermitAnnotations = False
            sourceSecurity.PermitAssembleDocument = False
            sourceSecurity.PermitExtractContent = False
            ' Of these flags, only form filling and modifying the document stay allowed.
            ' Annotations, assembly, extraction and printing are denied.
            sourceSecurity.PermitFormsFill = True
            sourceSecurity.PermitFullQualityPrint = False

            sourceSecurity.PermitModifyDocument = True

            sourceSecurity.PermitPrint = False 'cannot print documents

            ' Saves over the file written above, so only the stamped, restricted version remains.
            DocumentPDF.Save("D:\temp" & "\" & nik2 & ".pdf")


        Catch
        End Try


        Return True
    End Function
    ''' <summary>
    ''' Fetches the rows again with the same filter and period. For each row it sends one email with
    ''' the PDF named after that row's personal id, then deletes that file.
    ''' </summary>
    Private Sub obj_mail_Click(sender As Object, e As EventArgs) Handles obj_mail.Click

        Dim nik_send As String = ""
        Dim nik_tahun As String = ""

        Dim loop1 As Integer

        Dim assembly1 As Assembly = Me.GetType().Assembly
        Dim fullName1 As String = assembly1.GetName().Name.ToString()
        Dim reportDatasource2 As New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim newDataList As New ArrayList
        Dim dsteks As New System.Data.DataSet
        Dim objSlip As New clsSlipGaji
        Dim namaleng As String = ""
        Dim unitleng As String = ""
        Dim nikleng As String = ""

        Dim tgl As String = ""

        Dim nikterj As String = ""
        Dim email As String = ""
        Dim trimmed As String = ""

        Dim criteria2 As String = ""
        Dim tbl_trx As String = ""
        Dim from_address As String = ""
        Dim smtp_client As String = ""
        Dim pass_mail As String = ""
        Dim d1 As System.DateTime


        Dim objRdsOCSummary As New Microsoft.Reporting.WinForms.ReportParameter
        Dim objRdsOCSummary1 As Microsoft.Reporting.WinForms.ReportParameter
        Dim objRdsOCSummary2 As Microsoft.Reporting.WinForms.ReportParameter
        Dim objRdsOCSummary3 As Microsoft.Reporting.WinForms.ReportParameter
        Dim objRdsOCSummary4 As Microsoft.Reporting.WinForms.ReportParameter
        Dim objRdsOCSummary5 As Microsoft.Reporting.WinForms.ReportParameter

        objRdsOCSummary2 = New Microsoft.Reporting.WinForms.ReportParameter("channel_name", GetDataFromDatatable(tbl_MstChannel, "channel_id", "channel_namereport", _CHANNEL))
        objRdsOCSummary1 = New Microsoft.Reporting.WinForms.ReportParameter("channel_address", GetDataFromDatatable(tbl_MstChannel, "channel_id", "channel_address", _CHANNEL))
        objRdsOCSummary3 = New Microsoft.Reporting.WinForms.ReportParameter("imageURL", SptServer & "/Solutions/images/" & _CHANNEL & ".jpg")
        objRdsOCSummary4 = New Microsoft.Reporting.WinForms.ReportParameter("ReportTitle")
        objRdsOCSummary5 = New Microsoft.Reporting.WinForms.ReportParameter("periode")

        If obj_Month.SelectedValue = 1 Then
            d1 = New System.DateTime(2000, obj_Month.SelectedValue, 1)
        Else
            d1 = New System.DateTime(2000, obj_Month.SelectedValue - 1, 1)
        End If

        ' The same branch order and filter rules as the preview and PDF actions.
        If obj_division_id.SelectedValue <> "0" And obj_department.SelectedValue <> "0" And obj_Unit_id.SelectedValue <> "0" And txt_NIK.Text = "" Then
            criteria = "division_id='" & obj_division_id.SelectedValue & "' and department_id='" & obj_department.SelectedValue & "' and unit_id ='" & obj_Unit_id.SelectedValue & "'"
        ElseIf obj_division_id.SelectedValue <> "0" And obj_department.SelectedValue <> "0" And obj_Unit_id.SelectedValue = "0" And txt_NIK.Text = "" Then
            criteria = "division_id='" & obj_division_id.SelectedValue & "' and department_id='" & obj_department.SelectedValue & "'"
        ElseIf obj_division_id.SelectedValue <> "0" And obj_department.SelectedValue = "0" And obj_Unit_id.SelectedValue = "0" And txt_NIK.Text = "" Then
            criteria = "division_id='" & obj_division_id.SelectedValue & "'"
        ElseIf txt_NIK.Text <> "0" And txt_NIK.Text <> "" Then
            criteria = "employee_personalid='" & txt_NIK.Text.Replace("'", "''") & "'"
        ElseIf obj_division_id.SelectedValue = "0" And obj_department.SelectedValue = "0" And obj_Unit_id.SelectedValue = "0" And (txt_NIK.Text <> "0" Or txt_NIK.Text <> "") Then
            criteria = ""
        Else
            criteria = CriteriaOfChosenUnits()
        End If

        fLoadingIndicator.Show()
        fLoadingIndicator.SetMessage("")
        fLoadingIndicator.Refresh()
        Try
            Try
                If Not dataset Is Nothing Then dataset.Clear()
                'Create thread
                Dim m2 As New clsThreadSlipGajiemail(dsteks, wsDataset.Url, Me, criteria, obj_Month.SelectedValue, obj_Year.Text, txt_NIK.Text, _CHANNEL, 0, proxy, proxyip, proxyport, UserNameweb, UserPassword)
                Dim t2 As New System.Threading.Thread(AddressOf m2.RetrieveReport)
                t2.IsBackground = True
                t2.Start()
                While worker
                    System.Windows.Forms.Application.DoEvents()
                    If finish Then worker = False

                End While
                worker = True
                finish = False
                If Not dataset Is Nothing Then tbl = dataset.Tables(0) 'Copy reference resultset into datatable

                tbl.DefaultView.RowFilter = criteria2
                employee.DefaultView.RowFilter = criteria2
            Catch ex As Exception
                Throw New Exception(ex.Message)
            Finally
            End Try

            ' One email is sent for each view row, not for each employee group.
            dp = tbl.DefaultView
            For iCounter As Integer = 0 To dp.Count - 1
                obj_clspdf = New clsSlipGaji
                With obj_clspdf

                    nik_send = IsDbNull(dp.Item(iCounter).Item("employee_personalid"), "")
                    .department_name = IsDbNull(dp.Item(iCounter).Item("department_name"), "")
                    .employee_name = IsDbNull(dp.Item(iCounter).Item("employee_name"), "")
                    .employee_personalid = IsDbNull(dp.Item(iCounter).Item("employee_personalid"), "")
                    .employee_mail = IsDbNull(dp.Item(iCounter).Item("employee_mail"), "")
                    email = .employee_mail
                End With

                ' The selected month value, used in the subject text and the mail body.
                tbl_trx = obj_Month.SelectedValue

                Try
                    Dim mailReport As New Microsoft.Reporting.WebForms.LocalReport
                    Dim mailText As String = ""
                    Dim newValue As StringBuilder = New StringBuilder()
                    Dim settingText As String = ""

                    ' If several rows match, the last one wins. If none match, the address stays
                    ' empty.
                    Dim rowsAddress() As DataRow = tbl_MstSetting.Select("setting_id= 'mail_address'")
                    For loop1 = 0 To rowsAddress.GetUpperBound(0)
                        from_address = rowsAddress(loop1).Item("setting_value").ToString()
                    Next
                    loop1 = 0
                    Dim rowsSmtp() As DataRow = tbl_MstSetting.Select("setting_id= 'smtp_client'")
                    For loop1 = 0 To rowsAddress.GetUpperBound(0)
                        smtp_client = rowsSmtp(loop1).Item("setting_value").ToString()
                    Next
                    loop1 = 0
                    Dim rowsPassword() As DataRow = tbl_MstSetting.Select("setting_id= 'password_mail'")
                    For loop1 = 0 To rowsAddress.GetUpperBound(0)
                        pass_mail = rowsPassword(loop1).Item("setting_value").ToString()
                    Next
                    loop1 = 0

                    ' Line-feed characters are removed from the address before it is added as a
                    ' recipient.
                    email = email.Replace(vbLf, String.Empty)

                    Dim mail As New EASendMail.SmtpMail("TryIt")
                    Dim smtp As New EASendMail.SmtpClient

                    mail.From = from_address
                    mail.To.Add(email)
                    mail.Subject = "Automatisasi Payslip  " & month2bulan(tbl_trx) & "  " & obj_Year.Text
                    ' The attachment is looked up by personal id in the temp folder, so the PDF
                    ' action must already have written it.
                    mail.AddAttachment("D:\temp\" & nik_send & ".pdf")
                    newValue.AppendLine("Karyawan Yth. ")
                    newValue.AppendLine("")
                    newValue.AppendLine("Berikut disampaikan automatisasi payslip karyawan Obbetec untuk periode " & month2bulan(tbl_trx) & "  " & obj_Year.Text)
                    newValue.AppendLine("Apabila terdapat hal-hal yang perlu dikoordinasikan, dapat menghubungi ")
                    newValue.AppendLine("Staff payroll kami Sdr Budi 0800.0000.0001 (payroll.staff@mail.example) / Andi 0800.0000.0002")
                    newValue.AppendLine("Untuk layanan aktivasi BPJS Kesehatan 0800.0000.0003 Siti Rahma")
                    newValue.AppendLine("")
                    newValue.AppendLine("Salam ")
                    newValue.AppendLine("HRD")
                    newValue.AppendLine("")
                    newValue.AppendLine("Noted :")
                    newValue.AppendLine("* Informasi dan keluhan payroll harap mencantumkan Nik dan nama di kirim ke email payroll.staff@mail.example")

                    mail.TextBody = newValue.ToString()

                    Dim server As New EASendMail.SmtpServer(smtp_client)
                    ' Port 465 with direct SSL, so the connection is encrypted from the start
                    ' rather than upgraded afterwards.
                    server.Port = 465
                    server.ConnectType = EASendMail.SmtpConnectType.ConnectDirectSSL
                    server.User = "adm.payroll@company.example"
                    ' The password comes from the password_mail setting.
                    server.Password = pass_mail

                    ' A send failure is only written to the console, and the loop moves on to the
                    ' next row.
                    Try
                        Console.WriteLine("start to send email ...")
                        smtp.SendMail(server, mail)
                        Console.WriteLine("email was sent successfully!")
                    Catch ep As Exception
                        Console.WriteLine("failed to send email with the following error:")
                        Console.WriteLine(ep.Message)
                    End Try

                Catch ex As Exception
                End Try

                ' The file is deleted after the send attempt, whether the attempt succeeded or
                ' not.
                Dim usulFolder As String = "D:\temp\" & nik_send & ".pdf"
                If System.IO.File.Exists(usulFolder) = True Then
                    System.IO.File.Delete(usulFolder)
                End If

                nik_tahun = IsDbNull(dp.Item(iCounter).Item("employee_personalid"), "")
                email = IsDbNull(dp.Item(iCounter).Item("employee_mail"), "")
                trimmed = RTrim(LTrim(email))

            Next
        Finally
            ' This runs in every case, so the success box appears even if an exception leaves the
            ' loop.
            fLoadingIndicator.Hide()
            MessageBox.Show("Send Email Success", "Information", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub obj_division_id_DropDown(sender As Object, e As EventArgs) Handles obj_division_id.DropDown
        obj_division_id.Enabled = True
        ' Rebuilt on every opening, and only divisions with isdisabled='0' are listed.
        DataFillFromCache(tbl_Division, "gc_MstDivision_SelectComboDefault", "isdisabled='0' ", "")
        ComboLink(obj_division_id, "division_id", "division_name", tbl_Division, True)
    End Sub
End Class
