Imports System.Data.SqlClient

Partial Public Class uiMstEmployeeinsentif
    Inherits RALNETRO.uiBase

    ''' <summary>
    ''' Sets up the employee list grid. Columns.Clear runs first, then a fixed set of text columns
    ''' is added in display order. In each call the same string is given first and fourth, with the
    ''' header text between them. The method has no Return statement, so its Boolean result is
    ''' always False, and InitLayoutUI ignores it.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As System.Windows.Forms.DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "employee_createby", "employee_createby", 100)

        With objDgv
            ' The grid is cleared before adding, so calling this again rebuilds the same column
            ' set instead of appending duplicates.
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
                    {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Entry Date", "employee_entrydate", 125) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_outdate", "Out date", "employee_outdate", 125) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_placeofbirthid", "Place of Birth ID", "employee_placeofbirthid", 200) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_dateofbirth", "Date of birth", "employee_dateofbirth", 200) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_gender", "Gender", "employee_gender", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_religion", "Religion", "employee_religion", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_maritalstatus", "Marital Status", "employee_maritalstatus", 150) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_bloodtype", "Blood type", "employee_bloodtype", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_citizenship", "Citizenship", "employee_citizenship", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_height", "Height", "employee_height", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_weight", "Weight", "employee_weight", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_jamsostek", "No Jamsostek", "employee_jamsostek", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address1", "Address 1", "employee_address1", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address2", "Address 2", "employee_address2", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp1", "Notelp 1", "employee_notelp1", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp2", "Notelp 2", "employee_notelp2", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_npwp", "Npwp", "employee_npwp", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "grade_id", "Grade", "grade_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_id", "Race ID", "race_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_photo", "Photo", "employee_photo", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_deleted", "Deleted", "employee_deleted", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_id", "Status", "employeetype_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetypedetail_id", "Status Detail", "employeetypedetail_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_id", "Ptkp", "ptkp_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_jamsostekflag", "Jamsostek", "employee_jamsostekflag", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createdate", "Create date", "employee_createdate", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifyby", "Modify by", "employee_modifyby", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifydate", "Modify date", "employee_modifydate", 100) _
                    , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "Create by", "employee_createby", 100) _
                    })
            ' The grid is a read-only browse list with whole-row selection. AutoGenerateColumns
            ' False matters because tbl_MstEmployee also carries a "rows" column, which
            ' uiMstinsentif_Retrieve reads for paging. Without this setting, that column and any
            ' other unlisted field would appear as extra grid columns once DataSource is set.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False
            .ReadOnly = True
            .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        End With

    End Function


    ''' <summary>
    ''' Sets up the incentive detail grid. bulan and tahun are combo-box columns, and no items or
    ''' data source are assigned to them here. The grid itself is not made ReadOnly, so only the
    ''' columns marked read-only below block typing. The key columns stay in the grid but are
    ''' hidden. Like the employee grid method, this has no Return and yields False.
    ''' </summary>
    Private Function FormatDgvInsentif(ByRef objDgv As System.Windows.Forms.DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "insentif_modifydate", "insentif_modifydate", "insentif_modifydate", 100)

        With objDgv
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
                    {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "employee_id", "employee_id", 100) _
                    , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "bulan", "bulan", "bulan", 50) _
                     , CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "tahun", "tahun", "tahun", 50) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "jml_tugas", "Jumlah Tugas", "jml_tugas", 100) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "insentif", "Insentif", "insentif", 100) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "keterangan", "keterangan", "keterangan", 150) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "division_id", "division_id", 100) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "unit_id", "unit_id", 100) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "position_id", "position_id", 100) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "insentif_createby", "Createby", "insentif_createby", 100) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "insentif_createdate", "Createdate", "insentif_createdate", 100) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "insentif_modifyby", "Modifyby", "insentif_modifyby", 100) _
                     , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "insentif_modifydate", "Modifydate", "insentif_modifydate", 100) _
                    })
            ' Users cannot add rows through the grid's blank last row or delete rows with the
            ' Delete key. Any new rows have to be added to the bound table by code.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' Hidden columns stay in the grid and their values stay in the bound rows. They are
            ' just not shown, so the ids travel with each incentive row without cluttering the
            ' view.
            .Columns("employee_id").Visible = False
            .Columns("division_id").Visible = False
            .Columns("unit_id").Visible = False
            .Columns("position_id").Visible = False
            .Columns("employee_id").Visible = False

            ' jml_tugas stays editable. It is right-aligned with a thousands separator and two
            ' decimals, so a stored 1234.5 displays as "1,234.50". The format affects display
            ' only, not the stored value.
            With .Columns("jml_tugas")
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.00"
            End With

            ' The audit columns (create/modify by and date) cannot be typed into. The Gainsboro
            ' background marks them visually as non-editable, matching the second tab's color set
            ' in InitLayoutUI.
            With .Columns("insentif_createby")
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Gainsboro
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            With .Columns("insentif_createdate")
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Gainsboro
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            With .Columns("insentif_modifyby")
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Gainsboro
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            With .Columns("insentif_modifydate")
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Gainsboro
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            ' insentif gets the same read-only grey style as the audit columns, plus the
            ' two-decimal numeric format used for jml_tugas. Users see its value but cannot type
            ' into it.
            With .Columns("insentif")
                .ReadOnly = True
                .DefaultCellStyle.BackColor = Color.Gainsboro
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "#,##0.00"
            End With
        End With

    End Function

    ''' <summary>
    ''' Prepares the form once. It sets the toolbar captions and makes the tab controls and
    ''' incentive grid stretch with the form. It docks the search and main panels and builds both
    ''' grids' columns, then chooses which toolbar buttons show. The grid setup has to run before
    ''' uiMstinsentif_Retrieve or uiMstinsentif_NewData assign a DataSource, or the grids would
    ''' auto-generate their own columns.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        '===================================================================================
        'SET YOUR TOOLBAR LAYOUT
        '===================================================================================

        tbtnNew.Text = "New Data"
        tbtnSave.Text = "Save"
        tbtnPrint.Text = "Print"
        tbtnPrintPreview.Text = "Preview"
        tbtnDel.Text = "Delete"
        tbtnLoad.Text = "Load Data"
        tbtnQuery.Text = "Query"
        tbtnRefresh.Text = "Refresh"
        tbtnRowAdd.Text = "Add Row"
        tbtnRowDel.Text = "Del Row"
        tbtnFirst.Text = "First"
        tbtnLast.Text = "Last"
        tbtnNext.Text = "Next"
        tbtnPrev.Text = "Previous"

        '===================================================================================
        'SET YOUR LAYOUT UI
        '===================================================================================

        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles values are separate bit flags, so adding each one once combines them like
        ' Or. Anchoring all four sides makes the control resize with its parent. Adding any flag a
        ' second time would produce a wrong value, because += is arithmetic.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        DgvMstabsen.Anchor = AnchorStyles.Bottom
        DgvMstabsen.Anchor += AnchorStyles.Top
        DgvMstabsen.Anchor += AnchorStyles.Right
        DgvMstabsen.Anchor += AnchorStyles.Left

        ' Item(1) is the second tab page, since the index is zero-based. The tab control must have
        ' at least two pages, or this line throws.
        ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro
        ' The search panel is docked at the top but starts hidden. Other code has to make it
        ' visible before the filter controls read by uiMstinsentif_Retrieve can be seen.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill
        DgvMstEmployee.Dock = DockStyle.Fill

        ' Columns are built here, before any DataSource is bound, so the AutoGenerateColumns False
        ' setting is in place when data arrives.
        FormatDgvMstEmployee(DgvMstEmployee)
        FormatDgvInsentif(DgvMstabsen)

        ' Only Add Row, the separator and Print are shown. Row delete and record delete are hidden
        ' on this form.
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = False
        tbtnDel.Visible = False
        ToolStripSeparator4.Visible = True
        tbtnPrint.Visible = True

    End Function

    ''' <summary>
    ''' Removes every data binding from the employee detail controls. It should run before
    ''' BindingStart whenever bindings are rebuilt. WinForms throws an ArgumentException if a second
    ''' binding is added for the same control property. The control list here must stay in step with
    ''' the one in BindingStart.
    ''' </summary>
    Private Function BindingStop() As Boolean

        '===================================================================================
        'Using for binding control to datatable
        '===================================================================================

        obj_Employee_id.DataBindings.Clear()
        obj_Employee_name.DataBindings.Clear()
        obj_Employee_personalid.DataBindings.Clear()
        obj_Employee_entrydate.DataBindings.Clear()
        obj_Employee_gender.DataBindings.Clear()
        obj_Employee_religion.DataBindings.Clear()
        obj_Employee_maritalstatus.DataBindings.Clear()
        obj_Employee_bloodtype.DataBindings.Clear()
        obj_Employee_citizenship.DataBindings.Clear()
        obj_Employee_height.DataBindings.Clear()
        obj_Employee_weight.DataBindings.Clear()
        obj_Employee_jamsostek.DataBindings.Clear()
        obj_Employee_address1.DataBindings.Clear()
        obj_Employee_address2.DataBindings.Clear()
        obj_Employee_notelp1.DataBindings.Clear()
        obj_Employee_notelp2.DataBindings.Clear()
        obj_Employee_npwp.DataBindings.Clear()
        obj_Division_id.DataBindings.Clear()
        obj_Department_id.DataBindings.Clear()
        obj_Unit_id.DataBindings.Clear()
        obj_Grade_id.DataBindings.Clear()
        obj_Race_id.DataBindings.Clear()
        obj_Employee_photo.DataBindings.Clear()
        obj_Position_id.DataBindings.Clear()
        obj_Employee_deleted.DataBindings.Clear()
        obj_Employeetype_id.DataBindings.Clear()
        obj_Employeetypedetail_id.DataBindings.Clear()
        obj_Ptkp_id.DataBindings.Clear()
        obj_Office_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Employee_jamsostekflag.DataBindings.Clear()
        obj_Employee_createdate.DataBindings.Clear()
        obj_Employee_modifyby.DataBindings.Clear()
        obj_Employee_modifydate.DataBindings.Clear()
        obj_Employee_createby.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each detail control's Text to a column of tbl_MstEmployee_Temp. All of these bindings
    ''' share the form's BindingContext(tbl_MstEmployee_Temp) position. Moving or adding a row
    ''' through that context, as uiMstinsentif_NewData does, refreshes every control together.
    ''' Calling this twice without BindingStop throws on the first duplicate.
    ''' </summary>
    Private Function BindingStart() As Boolean

        '===================================================================================
        'Using for binding control to datatable
        '===================================================================================

        obj_Employee_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_id"))
        obj_Employee_name.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_name"))
        obj_Employee_personalid.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_personalid"))
        obj_Employee_entrydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_entrydate"))
        obj_Employee_gender.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_gender"))
        obj_Employee_religion.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_religion"))
        obj_Employee_maritalstatus.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_maritalstatus"))
        obj_Employee_bloodtype.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_bloodtype"))
        obj_Employee_citizenship.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_citizenship"))
        ' Height and weight use formatting with OnPropertyChanged. Each edit to the text is parsed
        ' and written back to the row immediately, rather than on leaving the control. A DBNull
        ' value shows as 0, and a value of 172.5 shows as "172.50".
        obj_Employee_height.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_height", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_weight.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_weight", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_jamsostek.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostek"))
        obj_Employee_address1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address1"))
        obj_Employee_address2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_address2"))
        obj_Employee_notelp1.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp1"))
        obj_Employee_notelp2.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_notelp2"))
        obj_Employee_npwp.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_npwp"))
        obj_Division_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "division_id"))
        obj_Department_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "department_id"))
        obj_Unit_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "unit_id"))
        obj_Grade_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "grade_id"))
        obj_Race_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "race_id"))
        obj_Employee_photo.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_photo"))
        obj_Position_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "position_id"))
        obj_Employee_deleted.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_deleted"))
        obj_Employeetype_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employeetype_id"))
        obj_Employeetypedetail_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employeetypedetail_id"))
        obj_Ptkp_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "ptkp_id"))
        obj_Office_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "office_id"))
        obj_Company_id.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "company_id"))
        obj_Employee_jamsostekflag.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_jamsostekflag"))
        obj_Employee_createdate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createdate"))
        obj_Employee_modifyby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifyby"))
        obj_Employee_modifydate.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_modifydate"))
        obj_Employee_createby.DataBindings.Add(New Binding("Text", tbl_MstEmployee_Temp, "employee_createby"))
        Return True

    End Function


    ''' <summary>
    ''' Resets the form to an empty new record. It raises FormBeforeNew, empties the temporary
    ''' employee table and swaps in a fresh incentive table bound to the detail grid. It then adds
    ''' and commits one blank employee row through the BindingContext, so the controls bound in
    ''' BindingStart show that row. Table sizes are recorded last. There is no Return, so the result
    ''' is False.
    ''' </summary>
    Private Function uiMstinsentif_NewData() As Boolean

        RaiseEvent FormBeforeNew()

        tbl_MstEmployee_Temp.Clear()
        tbl_Insentif.Clear()
        ' The old incentive table is replaced by a new instance from clsDataset.CreateTblInsentif.
        ' The grid has to be pointed at the new object below, or it would keep showing the cleared
        ' old one.
        tbl_Insentif = clsDataset.CreateTblInsentif()
        ' Rows added to the new incentive table get employee_id 0 instead of DBNull when no id has
        ' been set yet.
        tbl_Insentif.Columns("employee_id").DefaultValue = 0
        DgvMstabsen.DataSource = tbl_Insentif

        ' Ends any pending edit on the employee table's current row before the new row is added.
        ' This way a half-typed value from the previous record is not left open.
        BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()

        Try

            ' AddNew appends a blank row and moves the shared position to it, so every bound
            ' detail control now shows the empty row. EndCurrentEdit commits that row into the
            ' table so it is counted as a real row.
            BindingContext(tbl_MstEmployee_Temp).AddNew()
            BindingContext(tbl_MstEmployee_Temp).EndCurrentEdit()

            BindingContext(tbl_Insentif).EndCurrentEdit()

            ' The sizes are taken after the blank row is committed, so they describe the state of
            ' a freshly started record rather than an empty table.
            tbl_MstEmployee_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployee_Temp)
            tbl_Insentif_Size = clsUtil.GetDataTableSize(tbl_Insentif)

        Catch ex As Exception
            ' Any failure in adding the row or measuring the tables is only shown as a message.
            ' Execution then leaves the method normally.
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Loads one page of employees into the list grid. It starts from List_Criteria and appends
    ''' each enabled filter as a parenthesized condition joined with AND. The criteria go to
    ''' DataFillPage with the page number from bnpage and a page size of 20. It then reads the total
    ''' match count from the first row's "rows" column to set the page count. Without a Return it
    ''' yields False.
    ''' </summary>
    Private Function uiMstinsentif_Retrieve() As Boolean
        Dim total_rows As Integer
        Dim _RefQuery As String = ""
        Dim _Refstatus As Integer = 0
        Dim _CriteriaType As String
        Dim _Temp As TextBox
        Dim _qryTemp As String = ""
        Dim strCriteria As String = ""

        ' RefParser is passed txtSearch in the ID and NIK filters, and this temporary TextBox
        ' serves the same role for the combo filters. It is never added to the form. Its Text is
        ' overwritten before each RefParser call, so one filter's value does not carry into the
        ' next.
        _Temp = New TextBox

        ' If no category is selected, _CriteriaType is Nothing and none of the ID, NIK or NAME
        ' branches match.
        _CriteriaType = cboCategories.SelectedItem
        _RefQuery = strCriteria

        Try
            ' The page size is reset to 20 on every retrieve, overriding whatever bnrow held. Page
            ' is then read back from that text, so Page is 20 and the Page > 0 branch runs.
            bnrow.Text = 20
            Page = bnrow.Text
            If (Page > 0) Then
                ' Example of the joining below. With List_Criteria empty, ID filtering gives " (a)
                ' ". An office filter then makes it " (a)  AND  (b) ", where a and b are the
                ' RefParser results.
                strCriteria = List_Criteria
                If chkCategories.Checked Then
                    ' Only one category string can be selected, so at most one of these three
                    ' blocks adds a condition. NAME differs in going through clsUtil.RefParserLike
                    ' instead of clsUtil.RefParser.
                    If _CriteriaType = "ID" Then
                        _qryTemp = clsUtil.RefParser("employee_id", txtSearch)
                        If strCriteria = "" Then
                            strCriteria = " (" & _qryTemp & ") "
                        Else
                            strCriteria = strCriteria & " AND  (" & _qryTemp & ") "
                        End If
                    End If
                    If _CriteriaType = "NIK" Then
                        _qryTemp = clsUtil.RefParser("employee_personalid", txtSearch)
                        If strCriteria = "" Then
                            strCriteria = " (" & _qryTemp & ") "
                        Else
                            strCriteria = strCriteria & " AND  (" & _qryTemp & ") "
                        End If
                    End If
                    If _CriteriaType = "NAME" Then
                        _qryTemp = clsUtil.RefParserLike("employee_name", txtSearch)
                        If strCriteria = "" Then
                            strCriteria = " (" & _qryTemp & ") "
                        Else
                            strCriteria = strCriteria & " AND  (" & _qryTemp & ") "
                        End If
                    End If
                End If

                If chkOffice.Checked Then
                    ' Both branches copy the selected value into _Temp as text. The same pattern
                    ' repeats for division, department and unit, each with its own column name.
                    If cboOffice.SelectedValue = "0" Then
                        _Temp.Text = "0"
                    Else
                        _Temp.Text = cboOffice.SelectedValue
                    End If
                    _qryTemp = clsUtil.RefParser("office_id", _Temp)
                    If strCriteria = "" Then
                        strCriteria = " (" & _qryTemp & ") "
                    Else
                        strCriteria = strCriteria & " AND  (" & _qryTemp & ") "
                    End If
                End If

                If chkDivision.Checked Then
                    If cboDivision.SelectedValue = "0" Then
                        _Temp.Text = "0"
                    Else
                        _Temp.Text = cboDivision.SelectedValue
                    End If
                    _qryTemp = clsUtil.RefParser("division_id", _Temp)
                    If strCriteria = "" Then
                        strCriteria = " (" & _qryTemp & ") "
                    Else
                        strCriteria = strCriteria & " AND  (" & _qryTemp & ") "
                    End If
                End If

                If chkDepartment.Checked Then
                    If cboDepartment.SelectedValue = "0" Then
                        _Temp.Text = "0"
                    Else
                        _Temp.Text = cboDepartment.SelectedValue
                    End If
                    _qryTemp = clsUtil.RefParser("department_id", _Temp)
                    If strCriteria = "" Then
                        strCriteria = " (" & _qryTemp & ") "
                    Else
                        strCriteria = strCriteria & " AND  (" & _qryTemp & ") "
                    End If
                End If

                If chkUnit.Checked Then
                    If cboUnit.SelectedValue = "0" Then
                        _Temp.Text = "0"
                    Else
                        _Temp.Text = cboUnit.SelectedValue
                    End If
                    _qryTemp = clsUtil.RefParser("unit_id", _Temp)
                    If strCriteria = "" Then
                        strCriteria = " (" & _qryTemp & ") "
                    Else
                        strCriteria = strCriteria & " AND  (" & _qryTemp & ") "
                    End If
                End If

                ' The typed text is inserted as-is between spaces and parentheses. It must already
                ' be a valid condition in the syntax the stored procedure's criteria expect. Blank
                ' or whitespace-only text adds nothing.
                If chkAdvSearch.Checked Then
                    If Trim(txtAdvSearch.Text) <> "" Then
                        _qryTemp = " " & txtAdvSearch.Text & " "
                        If strCriteria = "" Then
                            strCriteria = " (" & _qryTemp & ") "
                        Else
                            strCriteria = strCriteria & " AND  (" & _qryTemp & ") "
                        End If
                    End If
                End If

                _RefQuery = strCriteria

                ' Fills tbl_MstEmployee through the empMstEmployee_SelectWS procedure. It passes
                ' the combined criteria, the current page number text from bnpage, the page size
                ' and _CHANNEL. An empty criteria string is passed through unchanged when no
                ' filter is enabled.
                DataFillPage(tbl_MstEmployee, "empMstEmployee_SelectWS", _RefQuery, bnpage.Text, Page, _CHANNEL)

                ' total_rows stays 0 when the page comes back empty. Otherwise the total count is
                ' taken from the "rows" column of the first row, not from the number of rows on
                ' this page.
                If tbl_MstEmployee.Rows.Count > 0 Then
                    total_rows = tbl_MstEmployee.Rows(0)("rows")
                End If
                DgvMstEmployee.DataSource = tbl_MstEmployee
                ' The page count is the row total divided by the page size, rounded up. With 45
                ' rows and Page 20, 45 Mod 20 = 5, so the result is Floor(2.25) + 1 = 3. With 40
                ' rows the remainder is 0, giving 40 / 20 = 2. With 0 rows the result is 0.
                bntotalPages.Text = IIf((total_rows Mod Page > 0), Math.Floor(total_rows / Page) + 1, total_rows / Page)

                ' The toolbar list state is refreshed only after a successful fill. An exception
                ' earlier in the block skips this call.
                FormatToolbarList()
            End If
        Catch ex As Exception
            ' Errors from building the criteria, filling the table or computing pages are shown in
            ' a message box. If the failure happens before the grid is rebound, it keeps its
            ' previous data.
            MsgBox(ex.Message)
        End Try

    End Function

End Class
