' Lays out an employee attendance form: toolbar captions, control anchoring and docking, the
' column sets of two grids, and a routine that detaches the employee detail controls from their
' data. InitLayoutUI is the entry point: it sets captions and sizing, docks the panels, then calls
' FormatDgvMstEmployee and FormatDgvMstAbsen to build the employee browse grid and the attendance
' entry grid. The employee grid is a read-only list with whole-row selection. The attendance grid
' is editable, except for a group of columns that are locked and shaded grey. BindingStop clears
' the DataBindings of each employee field control so they can be bound again without conflicts.
Partial Public Class uiMstEmployeeabsen
    Inherits RALNETRO.uiBase

    ''' <summary>
    ''' Turns the given grid into a browse-only employee list; the column set is rebuilt from
    ''' scratch on each call, so calling it again leaves one copy of each column rather than
    ''' stacking duplicates.
    ''' </summary>
    Private Function FormatDgvMstEmployee(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "employee_createby", "employee_createby", 100)
        ' Clearing before AddRange is what keeps repeated calls idempotent; without it a second
        ' call would append a second full set of same-named columns.
        objDgv.Columns.Clear()
        ' Display order is the order of this list, so employee_id appears first and
        ' employee_createby last; each call pairs a lowercase field name with a readable caption
        ' such as "ID" or "NIK" and a pixel width.
        objDgv.Columns.AddRange( _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_entrydate", "Entry Date", "employee_entrydate", 125), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_outdate", "Out date", "employee_outdate", 125), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_placeofbirthid", "Place of Birth ID", "employee_placeofbirthid", 200), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_dateofbirth", "Date of birth", "employee_dateofbirth", 200), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_gender", "Gender", "employee_gender", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_religion", "Religion", "employee_religion", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_maritalstatus", "Marital Status", "employee_maritalstatus", 150), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_bloodtype", "Blood type", "employee_bloodtype", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_citizenship", "Citizenship", "employee_citizenship", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_height", "Height", "employee_height", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_weight", "Weight", "employee_weight", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_jamsostek", "No Jamsostek", "employee_jamsostek", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address1", "Address 1", "employee_address1", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_address2", "Address 2", "employee_address2", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp1", "Notelp 1", "employee_notelp1", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_notelp2", "Notelp 2", "employee_notelp2", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_npwp", "Npwp", "employee_npwp", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "grade_id", "Grade", "grade_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_id", "Race ID", "race_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_photo", "Photo", "employee_photo", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_deleted", "Deleted", "employee_deleted", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetype_id", "Status", "employeetype_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeetypedetail_id", "Status Detail", "employeetypedetail_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ptkp_id", "Ptkp", "ptkp_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_jamsostekflag", "Jamsostek", "employee_jamsostekflag", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createdate", "Create date", "employee_createdate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifyby", "Modify by", "employee_modifyby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifydate", "Modify date", "employee_modifydate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "Create by", "employee_createby", 100) _
          )
        ' The grid is a viewer only: no new-row placeholder, no row deletion, no row resizing, and
        ' no cell editing.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With AutoGenerateColumns off, binding a data source adds no columns of its own, so
        ' fields not listed above stay out of the grid.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        ' Clicking any cell selects the whole row, so the current selection always maps to one
        ' employee record.
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function

    ''' <summary>
    ''' Builds the attendance grid, where users edit counts per employee and period; year, month and
    ''' salary_id use combo box columns and the rest are text cells with numeric formatting set
    ''' below.
    ''' </summary>
    Private Function FormatDgvMstAbsen(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absen_createdate", "absen_createdate", "absen_createdate", 100)

        ' As in the employee grid, clearing first lets the function run more than once without
        ' doubling the columns.
        objDgv.Columns.Clear()
        ' The names given here are the keys used by the Columns("...") lookups further down;
        ' renaming one without updating its lookup makes that lookup return Nothing, and the next
        ' property access on it throws.
        objDgv.Columns.AddRange( _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
        CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "tahun", "Tahun", "tahun", 60), _
        CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "bulan", "Bulan", "bulan", 100), _
        CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "salary_id", "Wilayah", "salary_id", 150), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "dinas", "Dinas", "dinas", 40), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "q", "Q", "q", 40), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "menit", "Menit", "menit", 40), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "sakit", "sakit", "sakit", 50), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "izin", "Izin", "izin", 40), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "tk", "TK", "tk", 40), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "hdr", "Hadir", "hdr", 50), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "hakcuti", "Hak Cuti", "hakcuti", 50), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "dipakai", "Dipakai", "dipakai", 50), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "sisacuti", "Sisa Cuti", "sisacuti", 80), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "cuti_tahunan", "Cuti Tahunan", "cuti_tahunan", 80), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "cuti_bersama", "Cuti Bersama", "cuti_bersama", 80), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "cuti_extra", "Cuti Extra", "cuti_extra", 80), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "shift", "Shift", "shift", 50), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "uangshift", "Uang shift", "uangshift", 70), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "hkx1", "HKX1", "hkx1", 70), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "hkx2", "HKX2", "hkx2", 70), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "hlx2", "HLX2", "hlx2", 70), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "hlx3", "HLX3", "hlx3", 70), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "hlx4", "HLX4", "hlx4", 70), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "jmljamlembur", "Jam lembur", "jmljamlembur", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "jamuml", "Data UML", "jamuml", 70), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "uangmknlembur", "UML", "uangmknlembur", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absen_createby", "absen_createby", "absen_createby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absen_createdate", "absen_createdate", "absen_createdate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absen_modifyby", "absen_modifyby", "absen_modifyby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "absen_modifydate", "absen_modifydate", "absen_modifydate", 100) _
          )

        ' Rows cannot be added or removed through the grid itself, but unlike the employee grid it
        ' is not set read-only, so cells stay editable unless a column is locked below.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False

        ' These columns stay in the grid and keep their cell values; they are only hidden from
        ' view, so the employee key and audit fields can still be read from each row.
        objDgv.Columns("employee_personalid").Visible = False
        objDgv.Columns("absen_createby").Visible = False
        objDgv.Columns("absen_createdate").Visible = False
        objDgv.Columns("absen_modifyby").Visible = False
        objDgv.Columns("absen_modifydate").Visible = False

        ' salary_id is locked and shaded Gainsboro; the same read-only plus grey pattern marks
        ' hakcuti, dipakai, sisacuti, uangshift, jmljamlembur and uangmknlembur, so grey tells the
        ' user a cell cannot be typed into.
        With objDgv.Columns("salary_id")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        ' "#,##0.00" shows a numeric value with group separators and two decimals, e.g. 1234.5
        ' shows as 1,234.50 under a culture using comma and period; a value stored as a string is
        ' shown as is, without this format.
        With objDgv.Columns("dinas")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("q")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("menit")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("sakit")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("izin")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("tk")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("hdr")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        ' hakcuti, dipakai and sisacuti form a locked group: they are formatted like the editable
        ' counts but cannot be typed into.
        With objDgv.Columns("hakcuti")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("dipakai")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("sisacuti")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        ' cuti_tahunan, cuti_bersama and cuti_extra stay editable, unlike the grey hakcuti,
        ' dipakai and sisacuti columns above.
        With objDgv.Columns("cuti_tahunan")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("cuti_bersama")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("cuti_extra")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        ' shift is editable while the next column, uangshift, is locked.
        With objDgv.Columns("shift")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("uangshift")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        ' The hkx and hlx columns are plain editable numeric fields with the shared right-aligned
        ' two-decimal style.
        With objDgv.Columns("hkx1")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("hkx2")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("hlx2")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("hlx3")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("hlx4")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        ' jmljamlembur is locked and grey, while the hkx and hlx inputs above it stay editable.
        With objDgv.Columns("jmljamlembur")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        ' jamuml is editable, while uangmknlembur next to it is locked.
        With objDgv.Columns("jamuml")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        ' The last column set up here; any column added to the AddRange list above gets only the
        ' base text-cell look until a block like this is added for it.
        With objDgv.Columns("uangmknlembur")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
    End Function

    ''' <summary>
    ''' Sets up the form once: toolbar captions, stretching of the tab controls and attendance grid,
    ''' panel docking, both grid layouts, and which toolbar buttons show.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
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

        ' AnchorStyles is a flags enum, so adding four distinct flags one by one gives the same
        ' value as combining Top, Bottom, Left and Right; the control then stretches in both
        ' directions as the form resizes.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        ' Only the attendance grid is anchored; the employee grid is sized by docking below
        ' instead.
        DgvMstabsen.Anchor = AnchorStyles.Bottom
        DgvMstabsen.Anchor += AnchorStyles.Top
        DgvMstabsen.Anchor += AnchorStyles.Right
        DgvMstabsen.Anchor += AnchorStyles.Left

        ' TabPages(1) is the second tab page, so the tab control must have at least two pages or
        ' this line throws.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel is docked to the top but starts hidden; the main panel fills the rest,
        ' and the employee grid fills the main panel.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstEmployee.Dock = DockStyle.Fill

        ' The grids are formatted after the docking is set, so each grid is already placed and
        ' sized when its columns are built.
        FormatDgvMstEmployee(DgvMstEmployee)
        FormatDgvMstAbsen(DgvMstabsen)

        ' Of the row and delete buttons only Add Row is shown; Del Row and Delete stay hidden
        ' whatever captions were set above.
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = False
        tbtnDel.Visible = False
        ToolStripSeparator4.Visible = True
        tbtnPrint.Visible = True
    End Function

    ''' <summary>
    ''' Removes every data binding from the employee detail controls listed here so they stop
    ''' following the current source; rebinding a property that is still bound raises an
    ''' ArgumentException in Windows Forms, so this has to run before those controls are bound
    ''' again.
    ''' </summary>
    Private Function BindingStop() As Boolean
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
        ' Returns True unconditionally; no check is made on whether any control actually had
        ' bindings.
        Return True
    End Function

End Class
