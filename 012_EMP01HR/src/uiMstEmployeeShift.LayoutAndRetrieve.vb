Partial Public Class uiMstEmployeeShift
    Inherits EMP01HR.uiBase

    'kumpulan collection buat nyimpen data temporary
    'dan data yang diload pada DataGridView

    Private Function FormatDgvMstEmployeeShiftDetil(ByRef objDgv As DataGridView) As Boolean

        ' Columns are cleared first, so calling this again rebuilds the grid instead of doubling
        ' every column.
        objDgv.Columns.Clear()
        With objDgv.Columns
            ' Besides the identity and employee columns, the grid has one 50-pixel column for each
            ' day of the month, employeeShift_1 through employeeShift_31, headed " 1" to " 31".
            ' The layout steps below look columns up by these same strings, so a renamed column
            ' must be changed in both places.
            .AddRange(New DataGridViewColumn() { _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_id", "ID", "employeeShift_id", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "Employee ID", "employee_id", 100), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Employee Name", "employee_name", 130), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_year", "Year", "employeeShift_year", 100), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_month", "Month", "employeeShift_month", 100), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_1", " 1", "employeeShift_1", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_2", " 2", "employeeShift_2", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_3", " 3", "employeeShift_3", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_4", " 4", "employeeShift_4", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_5", " 5", "employeeShift_5", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_6", " 6", "employeeShift_6", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_7", " 7", "employeeShift_7", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_8", " 8", "employeeShift_8", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_9", " 9", "employeeShift_9", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_10", " 10", "employeeShift_10", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_11", " 11", "employeeShift_11", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_12", " 12", "employeeShift_12", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_13", " 13", "employeeShift_13", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_14", " 14", "employeeShift_14", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_15", " 15", "employeeShift_15", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_16", " 16", "employeeShift_16", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_17", " 17", "employeeShift_17", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_18", " 18", "employeeShift_18", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_19", " 19", "employeeShift_19", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_20", " 20", "employeeShift_20", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_21", " 21", "employeeShift_21", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_22", " 22", "employeeShift_22", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_23", " 23", "employeeShift_23", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_24", " 24", "employeeShift_24", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_25", " 25", "employeeShift_25", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_26", " 26", "employeeShift_26", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_27", " 27", "employeeShift_27", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_28", " 28", "employeeShift_28", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_29", " 29", "employeeShift_29", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_30", " 30", "employeeShift_30", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_31", " 31", "employeeShift_31", 50), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_createdate", "Create date", "employeeShift_createdate", 100), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_createby", "Create by", "employeeShift_createby", 100), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_modifydate", "Modify date", "employeeShift_modifydate", 100), _
                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employeeShift_modifyby", "Modify by", "employeeShift_modifyby", 100)})
        End With

        '=================== Layout Setting ========================

        objDgv.Columns.Item("employeeShift_month").Visible = False
        ' Month and year are hidden in the grid because they are picked once for the whole sheet
        ' through obj_Month and obj_Year. BindingStart binds those two to the temp table, not to
        ' this grid.
        objDgv.Columns.Item("employeeShift_year").Visible = False

        ' The four audit columns are made read-only, hidden and gray, so they stay closed to
        ' editing even if a later step shows them.
        objDgv.Columns.Item("employeeShift_createdate").ReadOnly = True
        objDgv.Columns.Item("employeeShift_createby").ReadOnly = True
        objDgv.Columns.Item("employeeShift_modifydate").ReadOnly = True
        objDgv.Columns.Item("employeeShift_modifyby").ReadOnly = True

        objDgv.Columns.Item("employeeShift_createdate").Visible = False
        objDgv.Columns.Item("employeeShift_createby").Visible = False
        objDgv.Columns.Item("employeeShift_modifydate").Visible = False
        objDgv.Columns.Item("employeeShift_modifyby").Visible = False

        ' Formating Color ReadOnly Column
        objDgv.Columns.Item("employeeShift_createdate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns.Item("employeeShift_createby").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns.Item("employeeShift_modifydate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns.Item("employeeShift_modifyby").DefaultCellStyle.BackColor = Color.Gainsboro

        ' With both flags off the grid shows no blank new row and ignores the Delete key, so
        ' detail rows are added and removed only from code.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False

    End Function

    ''' <summary>
    ''' Sets the toolbar captions, anchors and docking, and builds the columns of both grids. The
    ''' load handler calls it before BindingStop and BindingStart.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        ' Captions are set in code on every load, so they replace whatever text the toolbar items
        ' had before.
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

        'ftabMain
        ftabMain.Anchor = AnchorStyles.Bottom
        ' Each AnchorStyles side is a separate flag, so adding the four gives Top, Bottom, Left
        ' and Right together and the control stretches with the form on every side. The same
        ' pattern repeats below for the detail tab and for both grids.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        'ftabDataDetil
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        'DgvMstEmployeeShift
        DgvMstEmployeeShift.Anchor = AnchorStyles.Bottom
        ' The list grid is docked to Fill further down in this method, and setting Dock replaces
        ' this anchor setting.
        DgvMstEmployeeShift.Anchor += AnchorStyles.Top
        DgvMstEmployeeShift.Anchor += AnchorStyles.Right
        DgvMstEmployeeShift.Anchor += AnchorStyles.Left

        'DgvMstEmployeeShiftDetil
        DgvMstEmployeeShiftDetil.Anchor = AnchorStyles.Bottom
        DgvMstEmployeeShiftDetil.Anchor += AnchorStyles.Top
        DgvMstEmployeeShiftDetil.Anchor += AnchorStyles.Right
        DgvMstEmployeeShiftDetil.Anchor += AnchorStyles.Left

        'Tab Summary
        'parameter reference tab
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'Visibility, view data control
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel is docked at the top but starts hidden.
        PnlDfSearch.Visible = False

        'Panel Main frame data dimensions
        PnlDfMain.Dock = DockStyle.Fill

        'Layout tampilan grid tabpage1
        DgvMstEmployeeShift.Dock = DockStyle.Fill
        ' The list grid and the detail grid are both formatted here, once per load.
        FormatDgvMstEmployeeShift(DgvMstEmployeeShift)
        FormatDgvMstEmployeeShiftDetil(DgvMstEmployeeShiftDetil)

        'Toolbar Status
        tbtnRowAdd.Visible = True
        ' This only makes the row buttons visible. Whether they are enabled is set by the load
        ' handler and by the tab change handler, which disables them on the list tab and enables
        ' them on the detail tab.
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
        tbtnPrint.Visible = True
    End Function

    ''' <summary>
    ''' Removes every binding that BindingStart adds, for the same controls. It must run before
    ''' BindingStart, because adding a second binding to a property that is already bound makes the
    ''' binding collection's Add throw.
    ''' </summary>
    Private Function BindingStop() As Boolean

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
        obj_Race_id.DataBindings.Clear()
        obj_Employee_photo.DataBindings.Clear()
        obj_Employee_deleted.DataBindings.Clear()
        obj_Employeetype_id.DataBindings.Clear()
        obj_Employeetypedetail_id.DataBindings.Clear()
        obj_Ptkp_id.DataBindings.Clear()
        obj_Employee_jamsostekflag.DataBindings.Clear()
        obj_Employee_createdate.DataBindings.Clear()
        obj_Employee_modifyby.DataBindings.Clear()
        obj_Employee_modifydate.DataBindings.Clear()
        obj_Employee_createby.DataBindings.Clear()
        ' obj_Month and obj_Year are cleared here too, although they bind to a different table
        ' than the controls above.
        obj_Month.DataBindings.Clear()
        obj_Year.DataBindings.Clear()
        Return True
    End Function


    ''' <summary>
    ''' Binds the employee controls to tbl_MstEmployeeshift_ and the month and year selectors to
    ''' tbl_MstEmployeeshift_Temp. Any control added here must also be added to BindingStop, or the
    ''' next run of this method adds a duplicate binding and fails.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Employee_gender.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_gender"))
        obj_Employee_religion.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_religion"))
        obj_Employee_maritalstatus.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_maritalstatus"))
        obj_Employee_bloodtype.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_bloodtype"))
        obj_Employee_citizenship.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_citizenship"))
        ' Height and weight use formatting with the "#,##0.00" pattern, so 1234.5 shows as
        ' 1,234.50 and a DBNull value shows as 0. OnPropertyChanged writes every change back to
        ' the row at once instead of waiting for validation.
        obj_Employee_height.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_height", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_weight.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_weight", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Employee_jamsostek.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_jamsostek"))
        obj_Employee_address1.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_address1"))
        obj_Employee_address2.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_address2"))
        obj_Employee_notelp1.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_notelp1"))
        obj_Employee_notelp2.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_notelp2"))
        obj_Employee_npwp.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_npwp"))
        obj_Race_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "race_id"))
        obj_Employee_photo.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_photo"))
        obj_Employee_deleted.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_deleted"))
        obj_Employeetype_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employeetype_id"))
        obj_Employeetypedetail_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employeetypedetail_id"))
        obj_Ptkp_id.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "ptkp_id"))
        obj_Employee_jamsostekflag.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_jamsostekflag"))
        obj_Employee_createdate.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_createdate"))
        obj_Employee_modifyby.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_modifyby"))
        obj_Employee_modifydate.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_modifydate"))
        obj_Employee_createby.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_, "employee_createby"))
        ' The month combo binds SelectedValue, which holds general_code values because the load
        ' handler links the combo with general_code as its value field. The year combo binds its
        ' Text instead.
        obj_Month.DataBindings.Add(New Binding("SelectedValue", tbl_MstEmployeeshift_Temp, "employeeshift_month"))
        obj_Year.DataBindings.Add(New Binding("Text", tbl_MstEmployeeshift_Temp, "employeeshift_year"))
        Return True

    End Function

    ''' <summary>
    ''' Resets both tables for a new sheet and records their sizes.
    ''' uiMstEmployeeShift_ConfirmSaveBeforeMove compares the tables against these sizes to decide
    ''' whether anything changed.
    ''' </summary>
    Private Function uiMstEmployeeShift_NewData() As Boolean
        ' Handlers of FormBeforeNew run before any table is cleared.
        RaiseEvent FormBeforeNew()

        ' The temp table is cleared in place, so the month and year bindings keep pointing at the
        ' same object.
        tbl_MstEmployeeshift_Temp.Clear()

        tbl_MstEmployeeShiftDetil.Clear()
        ' The detail table is replaced by a new object, not only cleared. For that reason the grid
        ' is pointed at the new table below, or it would keep showing the old one.
        tbl_MstEmployeeShiftDetil = clsDataset.CreateTblMstEmployeeShiftDetil()
        tbl_MstEmployeeShiftDetil.Columns("employee_id").DefaultValue = 0
        tbl_MstEmployeeShiftDetil.Columns("employeeShift_id").DefaultValue = DBNull.Value
        ' New detail rows get ids 10, 20, 30 and so on from the seed and step of 10, and their
        ' employee_id starts at 0.
        tbl_MstEmployeeShiftDetil.Columns("employeeShift_id").AutoIncrement = True
        tbl_MstEmployeeShiftDetil.Columns("employeeShift_id").AutoIncrementSeed = 10
        tbl_MstEmployeeShiftDetil.Columns("employeeShift_id").AutoIncrementStep = 10
        DgvMstEmployeeShiftDetil.DataSource = tbl_MstEmployeeShiftDetil

        ' Any pending edit on the temp table is committed before the table gets its new row.
        BindingContext.Item(tbl_MstEmployeeshift_Temp).EndCurrentEdit()
        Try
            'Insert default Data

            'Selalu tambah 1 Set row data di table temporary 
            'Kenapa Harus di table Temporary
            'Binding table ke UI barengan dengan table
            'Kalo ga ada salah satunya tidak ada proses binding
            BindingContext.Item(tbl_MstEmployeeshift_Temp).AddNew()

            'Baris diatas mentriger proses insert data
            'yang nantinya akan dibinding executed ke database 

            'End process Binding insert default data
            BindingContext.Item(tbl_MstEmployeeshift_Temp).EndCurrentEdit()

            ' The detail table is committed too, so the sizes measured next come from a settled
            ' state and not from an open edit.
            BindingContext.Item(tbl_MstEmployeeShiftDetil).EndCurrentEdit()

            'set real time byte size
            tbl_MstEmployeeshift_Temp_Size = clsUtil.GetDataTableSize(tbl_MstEmployeeshift_Temp)
            ' These sizes are taken after the default row exists. A sheet the user never touches
            ' therefore matches them exactly, and no save prompt appears.
            tbl_MstEmployeeshiftDetil_Size = clsUtil.GetDataTableSize(tbl_MstEmployeeShiftDetil)

        Catch ex As Exception
            ' On failure only the exception Source is shown, and the size baselines are not
            ' updated.
            MessageBox.Show(ex.Source)
        End Try

    End Function

    ''' <summary>
    ''' Builds the filter from the search controls and fills the list with one page. It returns True
    ''' only when the fill completes. The paging buttons use a False result to put the previous page
    ''' number back.
    ''' </summary>
    Private Function uiMstEmployeeShift_Retrieve() As Boolean

        ' Holds the total row count reported with the data, not the number of rows on this page.
        Dim tblRows As Integer = 0 'Menyimpan total row
        ' Receives the finished filter once every clause has been appended to GenVar.
        Dim ListCriteria As String = ""
        Dim i As Integer = 0
        Dim Criteria As String
        Dim RefParser As String = ""

        Dim GenVar As String = ""

        ' RefParser takes a TextBox, so each combo value is copied into this TextBox, which is
        ' never added to the form, before the call.
        Dim TxtBox As New TextBox

        'Load Data Criteria Retrieve
        Criteria = cboCategories.SelectedItem
        ListCriteria = GenVar

        'Clear table MstEmployeeShift
        tbl_MstEmployeeShift.Clear()

        Try
            ' bnrow holds the page size. A value of 0 or less leaves through Exit Function, which
            ' returns False with the list already cleared above.
            Page = bnrow.Text
            'Test checking passing paramater
            If Page <= 0 Then Exit Function

            'Concat advanced search criteria
            GenVar = List_Criteria

            'User dikontrol pada set check CheckBox Search BY 

            'If check criteria ID...
            If chkCategories.Checked Then
                ' Criteria holds the chosen category text. Only "ID", "NIK" and "NAME" add a
                ' clause: ID and NIK go through RefParser, and NAME goes through RefParserLike on
                ' employee_name. Any other item adds nothing.
                If Criteria = "ID" Then
                    RefParser = clsUtil.RefParser("employee_id", txtSearch)
                    ' Each clause is wrapped in parentheses and joined to earlier ones with AND.
                    ' For example, with ID search and office both ticked the filter reads " (<ID
                    ' clause>)  AND  (<office clause>) ".
                    If GenVar = "" Then
                        GenVar = " (" & RefParser & ") "
                    Else
                        GenVar = GenVar & " AND  (" & RefParser & ") "
                    End If
                End If

                If Criteria = "NIK" Then
                    RefParser = clsUtil.RefParser("employee_personalid", txtSearch)
                    If GenVar = "" Then
                        GenVar = " (" & RefParser & ") "
                    Else
                        GenVar = GenVar & " AND  (" & RefParser & ") "
                    End If
                End If

                If Criteria = "NAME" Then
                    RefParser = clsUtil.RefParserLike("employee_name", txtSearch)
                    If GenVar = "" Then
                        GenVar = " (" & RefParser & ") "
                    Else
                        GenVar = GenVar & " AND  (" & RefParser & ") "
                    End If
                End If
            End If

            ' Office, division, department and unit each add a clause when their own check box is
            ' ticked. Choosing an office ticks the division box, so the division clause is added
            ' as well, using whatever value the division combo holds.
            If chkOffice.Checked Then
                If cboOffice.SelectedValue = "0" Then
                    TxtBox.Text = "0"
                Else
                    TxtBox.Text = cboOffice.SelectedValue
                End If
                RefParser = clsUtil.RefParser("office_id", TxtBox)
                If GenVar = "" Then
                    GenVar = " (" & RefParser & ") "
                Else
                    GenVar = GenVar & " AND  (" & RefParser & ") "
                End If
            End If

            If chkDivision.Checked Then
                If cboDivision.SelectedValue = "0" Then
                    TxtBox.Text = "0"
                Else
                    TxtBox.Text = cboDivision.SelectedValue
                End If
                RefParser = clsUtil.RefParser("division_id", TxtBox)
                If GenVar = "" Then
                    GenVar = " (" & RefParser & ") "
                Else
                    GenVar = GenVar & " AND  (" & RefParser & ") "
                End If
            End If

            If chkDepartment.Checked Then
                If cboDepartment.SelectedValue = "0" Then
                    TxtBox.Text = "0"
                Else
                    TxtBox.Text = cboDepartment.SelectedValue
                End If
                RefParser = clsUtil.RefParser("department_id", TxtBox)
                If GenVar = "" Then
                    GenVar = " (" & RefParser & ") "
                Else
                    GenVar = GenVar & " AND  (" & RefParser & ") "
                End If
            End If

            ' The unit clause is the last level of the cascade. Choosing a department is what
            ' ticks its box.
            If chkUnit.Checked Then
                If cboUnit.SelectedValue = "0" Then
                    TxtBox.Text = "0"
                Else
                    TxtBox.Text = cboUnit.SelectedValue
                End If
                RefParser = clsUtil.RefParser("unit_id", TxtBox)
                If GenVar = "" Then
                    GenVar = " (" & RefParser & ") "
                Else
                    GenVar = GenVar & " AND  (" & RefParser & ") "
                End If
            End If

            If chkAdvSearch.Checked Then
                If Trim(txtAdvSearch.Text) <> "" Then
                    ' Advanced search text goes in as typed, wrapped only in spaces and
                    ' parentheses. Blank or whitespace-only text adds nothing.
                    RefParser = " " & txtAdvSearch.Text & " "
                    If GenVar = "" Then
                        GenVar = " (" & RefParser & ") "
                    Else
                        GenVar = GenVar & " AND  (" & RefParser & ") "
                    End If
                End If
            End If

            'Passing query criteria pemakaian variable global
            ListCriteria = GenVar

            ' bnpage.Text is passed as the page number and Page as the page size, with the
            ' finished criteria as the filter.
            DataFillPage(tbl_MstEmployeeShift, "empMstEmployeeShift_SelectWS", ListCriteria, bnpage.Text, Page, _CHANNEL)

            'Kalo dapet nilainya, berti datanya ada
            If tbl_MstEmployeeShift.Rows.Count > 0 Then
                ' The total row count is read from the rows column of the first row. With an empty
                ' result tblRows stays 0.
                tblRows = tbl_MstEmployeeShift.Rows(0).Item("rows")
            End If

            ' The list grid is pointed at the refilled table.
            DgvMstEmployeeShift.DataSource = tbl_MstEmployeeShift

            'Set countpege total

            bntotalPages.Text = IIf(tblRows Mod Page > 0, Math.Floor(tblRows / Page) + 1, tblRows / Page)

            ' The total page count set just above is rounded up from the row count. With 45 rows
            ' and a page size of 20, 45 Mod 20 = 5, so the total is Floor(2.25) + 1 = 3. With 40
            ' rows it is exactly 2. The toolbar then enables or disables the move buttons against
            ' that total.
            FormatToolbarList()
            Return True

        Catch ex As Exception

            ' Errors are shown in a message box and the function returns its default False, so the
            ' caller treats the page as not loaded.
            MsgBox(ex.Message)
        End Try

    End Function

End Class
