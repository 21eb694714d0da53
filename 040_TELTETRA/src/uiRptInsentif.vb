' Builds the rows and the month parameter for an incentive report shown through the inherited
' report viewer. RetrieveReport turns the company, office, division, department and unit combo
' choices into a filter string. It hands that filter, the month, the year and the connection
' settings to a clsThreadinsentif object run on a background thread, then pumps the UI loop until
' ReceiveThread delivers a DataSet and flags the run as done. Each row then becomes a numbered
' ClsInsentif in the returned list. The Load handler fills the combos and the year list, and the
' dropdown handlers reload child combos filtered by their parent choices.
#Region " Imports "

Imports Microsoft.Reporting.WinForms
Imports TELTETRA.Datasource
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports TELTETRA.ClsMain

#End Region

Public Class uiRptInsentif
    Inherits uiRptBase

    ''' <summary>
    ''' Only its Url is used: Load sets it from ServiceUrl and RetrieveReport passes it to the
    ''' thread object.
    ''' </summary>
    Dim wsDataset As New TELTETRA.wsDalvoRio.wsDalvoRio
    ''' <summary>
    ''' Shown before the background run starts and hidden in RetrieveReport's Finally, so it closes
    ''' on both success and error.
    ''' </summary>
    Private WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Set only through ReceiveThread. If it is still Nothing after the wait, oDatatable stays a
    ''' new empty table and the report gets no rows.
    ''' </summary>
    Private dataset As DataSet
    Private criteria As String


    ''' <summary>
    ''' worker and finish form the handshake with the wait loop: the loop runs while worker is True
    ''' and stops once finish is True.
    ''' </summary>
    Public worker As Boolean = True
    Public finish As Boolean = False
    ''' <summary>
    ''' These tables are filled from cache and bound to the combos; the dropdown handlers refill
    ''' some of them with filters.
    ''' </summary>
    Private tbl_MstMonth As New DataTable
    Private tbl_Department As New DataTable
    Private tbl_company As New DataTable
    Private tbl_office As New DataTable
    Private tbl_division As New DataTable
    Private tbl_unit As New DataTable
    Public Overrides Function RetrieveReport() As ArrayList
        Dim dcolViewDepartment, dcolViewCompanyY, dcolViewOfficeY, dcolViewDivisionY, dcolViewUnitY As DataColumn
        Dim oDataTColComTypeChildY As DataTable
        Dim oReportParameter, oReportParameterID, oReportParameterDept As ReportParameter
        Dim oParametersArrayList As New ArrayList

        Dim oDatasource As New ClsInsentif
        Dim dsReportAbsensi As New DataSet
        Dim dvwViewDT As DataView
        Dim row_total, i As Integer
        Dim dataTitle, strYear As String

        Dim strOfficeId As String = ""
        Dim sqlCriteria As String = ""

        Dim Count As Integer
        Dim strMonth As String
        Dim oDatatable As New DataTable
        Dim oDataView As DataView
        Dim strSortExpresion As String = ""
        Count = 1
        ' Each branch filters on one more level only when every level above it is chosen; "0"
        ' means not chosen. Any other combination filters on each level that is chosen.
        If cboCompany.SelectedValue <> "0" And cboOffice.SelectedValue <> "0" And cboDivision.SelectedValue <> "0" And obj_department.SelectedValue <> "0" And cboUnit.SelectedValue <> "0" Then
            criteria = "company_id='" & cboCompany.SelectedValue & "' and office_id ='" & cboOffice.SelectedValue & "' and division_id ='" & cboDivision.SelectedValue & " ' and department_id ='" & obj_department.SelectedValue & "' and unit_id ='" & cboUnit.SelectedValue & "'"
      
        ElseIf cboCompany.SelectedValue <> "0" And cboOffice.SelectedValue <> "0" And cboDivision.SelectedValue <> "0" And obj_department.SelectedValue <> "0" And cboUnit.SelectedValue = "0" Then
            criteria = "company_id='" & cboCompany.SelectedValue & "' and office_id ='" & cboOffice.SelectedValue & "' and division_id ='" & cboDivision.SelectedValue & " ' and department_id ='" & obj_department.SelectedValue & "'"
      
        ElseIf cboCompany.SelectedValue <> "0" And cboOffice.SelectedValue <> "0" And cboDivision.SelectedValue <> "0" And obj_department.SelectedValue = "0" And cboUnit.SelectedValue = "0" Then
            criteria = "company_id='" & cboCompany.SelectedValue & "' and office_id ='" & cboOffice.SelectedValue & "' and division_id ='" & cboDivision.SelectedValue & "'"


        ElseIf cboCompany.SelectedValue <> "0" And cboOffice.SelectedValue <> "0" And cboDivision.SelectedValue = "0" And obj_department.SelectedValue = "0" And cboUnit.SelectedValue = "0" Then
            criteria = "company_id='" & cboCompany.SelectedValue & "' and office_id ='" & cboOffice.SelectedValue & "'"


        ElseIf cboCompany.SelectedValue <> "0" And cboOffice.SelectedValue = "0" And cboDivision.SelectedValue = "0" And obj_department.SelectedValue = "0" And cboUnit.SelectedValue = "0" Then
            criteria = "company_id='" & cboCompany.SelectedValue & "'"

        ElseIf cboCompany.SelectedValue = "0" And cboOffice.SelectedValue = "0" And cboDivision.SelectedValue = "0" And obj_department.SelectedValue = "0" Then
            criteria = ""
        Else
            criteria = ""
            ' The Else branch is reached only when at least one of company, office, division or
            ' department is chosen, so criteria is never empty here. For example, office X and
            ' department Y give " and office_id ='X' and department_id ='Y'".
            If cboCompany.SelectedValue <> "0" Then criteria &= " and company_id='" & cboCompany.SelectedValue & "'"
            If cboOffice.SelectedValue <> "0" Then criteria &= " and office_id ='" & cboOffice.SelectedValue & "'"
            If cboDivision.SelectedValue <> "0" Then criteria &= " and division_id ='" & cboDivision.SelectedValue & "'"
            If obj_department.SelectedValue <> "0" Then criteria &= " and department_id ='" & obj_department.SelectedValue & "'"
            If cboUnit.SelectedValue <> "0" Then criteria &= " and unit_id ='" & cboUnit.SelectedValue & "'"
            ' Drops the leading " and " (five characters) so the string starts with the first
            ' condition.
            criteria = criteria.Substring(5)
        End If
        

        ' Refresh paints the indicator at once, because the UI thread then stays inside the wait
        ' loop below.
        Me.fLoadingIndicator.Show()
        Me.fLoadingIndicator.SetMessage("")
        Me.fLoadingIndicator.Refresh()
        Try
            ' NOTE :  SOLUSI 1 : BY THREADING (OK)
            Try
                ' Clears rows from a previous run before the new thread can deliver a fresh
                ' DataSet.
                If dataset IsNot Nothing Then
                    dataset.Clear()
                End If

                Dim newThread As System.Threading.Thread
                Dim objClass As clsThreadinsentif
                objClass = New clsThreadinsentif(dsReportAbsensi, wsDataset.Url, Me, CStr(criteria), Me.obj_Month.SelectedValue, Me.obj_Year.Text, _CHANNEL, 0, _
                                            proxy, proxyip, proxyport, UserNameweb, UserPassword)


                ' IsBackground keeps this thread from holding the process open if the form closes
                ' mid-run.
                newThread = New System.Threading.Thread(AddressOf objClass.RetrieveReport) '// bikin thread baru
                newThread.IsBackground = True   '// biar thread nya jalan di background
                newThread.Start()

                ' NOTE :  SOLUSI 1 : BY THREADING (OK)
                While Me.worker = True
                    ' DoEvents keeps the form and the loading indicator responsive while this loop
                    ' spins until the flags change.
                    Application.DoEvents()

                    If Me.finish = True Then '// kalo di class udah beres, return ke form, set var ini jadi false
                        ' jangan terusin loopingnya
                        Me.worker = False
                    End If
                End While


                ' Resets the flags so the next call waits again instead of leaving the loop at
                ' once.
                Me.worker = True
                Me.finish = False
                If dataset IsNot Nothing Then
                    oDatatable = dataset.Tables(0)
                End If
                ' strSortExpresion is empty here, so every row stays visible.
                oDatatable.DefaultView.RowFilter = strSortExpresion




            Catch ex As Exception
                ' Only the message is kept. The outer Catch shows it, so the caller gets whatever
                ' rows were built before the error.
                Throw New Exception(ex.Message)
            End Try

            ' Maps each visible row to a ClsInsentif. DBNull text columns become "" and DBNull
            ' numbers become 0.
            oDataView = oDatatable.DefaultView
            For i = 0 To oDataView.Count - 1

                oDatasource = New ClsInsentif
                With oDatasource
                    .employee_personalid = clsUtil.IsDbNull(oDataView(i).Item("employee_personalid"), "")
                    .employee_name = clsUtil.IsDbNull(oDataView(i).Item("employee_name"), "")
                    .division_name = clsUtil.IsDbNull(oDataView(i).Item("division_name"), "")
                    .unit_name = clsUtil.IsDbNull(oDataView(i).Item("unit_name"), "")
                    ' A null position is stored as Nothing rather than an empty string.
                    If oDataView(i).Item("position_name") IsNot DBNull.Value Then
                        .position_name = clsUtil.IsDbNull(oDataView(i).Item("position_name"), "")

                    Else
                        .position_name = Nothing
                    End If
                    .jml_tugas = clsUtil.IsDbNull(oDataView(i).Item("jml_tugas"), 0)
                    .insentif = clsUtil.IsDbNull(oDataView(i).Item("insentif"), 0)

                    If oDataView(i).Item("position_name") IsNot DBNull.Value Then
                        .position_name = clsUtil.IsDbNull(oDataView(i).Item("position_name"), "")
                    Else
                        .position_name = Nothing
                    End If
                    ' no is a running number starting at 1 in view order, e.g. the third row gets
                    ' 3.
                    .no = Count
                End With
                Count = Count + 1
                oParametersArrayList.Add(oDatasource)

            Next

            ' Uses the displayed texts rather than the selected values, so the report shows the
            ' month name followed by the year.
            oReportParameter = New ReportParameter("bulan", Me.obj_Month.Text & " " & Me.obj_Year.Text)
            objReportViewer.LocalReport.SetParameters(New ReportParameter() {oReportParameter})

        Catch ex As Exception
            ' Any error, including ones rethrown from the inner block, is shown here and the list
            ' built so far is still returned.
            MessageBox.Show(ex.Message)
        Finally

            Me.fLoadingIndicator.Hide()

        End Try


        Return oParametersArrayList

    End Function
    ''' <summary>
    ''' Stores a result set and the two flags the wait loop in RetrieveReport polls. Passing mfinish
    ''' True or mworker False ends that loop.
    ''' </summary>
    Public Sub ReceiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        Me.dataset = mds
        Me.finish = mfinish
        Me.worker = mworker
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Names the embedded report definition and its data source, fills the combos, and builds the
    ''' year list.
    ''' </summary>
    Private Sub uiRptSlipGaji_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.rptRdlcName = "TELTETRA.rptinsentif.rdlc"
        DataSourceName = "TELTETRA_Datasource_ClsInsentif"

       

        wsDataset.Url = ServiceUrl

        ' The combos are filled only when the form is hosted in a Browser as "MainControl", or
        ' when there is no Browser and the application is not TransBrowser. Otherwise they stay
        ' unbound.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
            (Browser Is Nothing And Application.ProductName <> "TransBrowser") Then

            DataFillFromCache(tbl_MstMonth, "gcMstGeneral_Select", "general_type = 'Month_name'", "")
            DataFillFromCache(tbl_company, "gc_Mstcompany_SelectComboDefault", "", "")
            DataFillFromCache(tbl_division, "gc_Mstdivision_SelectComboDefault", "", "")
            DataFillFromCache(tbl_Department, "gcMstDepartment_Select", "", "")
            DataFillFromCache(tbl_office, "gc_MstOffice_SelectComboDefault", "", "")
            DataFillFromCache(tbl_unit, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(Me.obj_Month, "general_code", "general_name", tbl_MstMonth, True)
            ComboLink(Me.cboCompany, "company_id", "company_name", tbl_company, True)
            ComboLink(Me.cboOffice, "office_id", "office_name", tbl_office, True)
            ComboLink(Me.cboDivision, "division_id", "division_name", tbl_division, True)
            ComboLink(Me.obj_department, "department_id", "department_name", tbl_Department, True)
            ComboLink(Me.cboUnit, "unit_id", "unit_name", tbl_unit, True)
        End If

        Me.obj_Year.Items.Clear()
        ' The upper bound is the current year plus one, so next year can always be picked.
        For i As Integer = 2010 To DateTime.Now.Year + 1

            Me.obj_Year.Items.Add(i)


        Next
    End Sub
    ''' <summary>
    ''' Reloads the units for the chosen department each time the list opens. With no department
    ''' chosen, the filter is department_id='0'.
    ''' </summary>
    Private Sub obj_unit_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        
        Me.cboUnit.Enabled = True

        DataFillFromCache(tbl_unit, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", Me.obj_department.SelectedValue), "")
        ComboLink(Me.cboUnit, "unit_id", "unit_name", tbl_unit, True)

    End Sub
    ''' <summary>
    ''' Reloads the divisions filtered by both the chosen company and the chosen office.
    ''' </summary>
    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        DataFillFromCache(tbl_division, "gc_MstDivision_SelectComboDefault", String.Format("company_id='{0}' and  office_id='{1}'", cboCompany.SelectedValue, cboOffice.SelectedValue), "")
        ComboLink(Me.cboDivision, "division_id", "division_name", tbl_division, True)
    End Sub
    Private Sub obj_department_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_department.DropDown


        ' The department list is filtered by company and division only; the office choice is not
        ' part of this filter.
        DataFillFromCache(tbl_Department, "gc_Mstdepartment_SelectComboDefault", String.Format("company_id='{0}' and division_id ='{1}'", cboCompany.SelectedValue, cboDivision.SelectedValue), "")
        ComboLink(Me.obj_department, "department_id", "department_name", tbl_Department, True)

    End Sub

End Class
