Imports System.Data.OleDb
Imports System.Threading
''' <summary>
''' Drives a two-tab record screen. Tab 0 lists one page of rows from tbl_MstPkwt in DgvMstPkwt,
''' filtered by the search panel. Tab 1 edits a single record held in tbl_MstPkwt_Temp through bound
''' controls. The base toolbar overrides route each button to a private uiMstPkwt_* routine. Saving
''' and deleting go through the wsDataset web service, and opening a record runs on a worker thread.
''' </summary>
Public Class uiMstPkwt

#Region "  Constanta UIFORM "
    ''' <summary>
    ''' Used as the caption of every message box this form shows.
    ''' </summary>
    Private Const mUiName As String = "Master PKWT"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
#End Region

#Region " Constanta EVENT UIFORM "
    ''' <summary>
    ''' The delegates take the record key ByRef, so a handler can replace it before the caller goes
    ''' on.
    ''' </summary>
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)

    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As FormSaveResult)

    Private Delegate Sub FormBeforeNewEventHandler()

    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)

    ''' <summary>
    ''' These events are Private, so only handlers inside this class can attach to them. The only
    ''' one handled here is FormBeforeSave, in uiMstPkwt_FormBeforeSave.
    ''' </summary>
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Private Event FormBeforeSave As FormBeforeSaveEventHandler
    Private Event FormAfterSave As FormAfterSaveEventHandler
    Private Event FormBeforeNew As FormBeforeNewEventHandler
    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Private Event FormAfterDelete As FormAfterDeleteEventHandler
#End Region

#Region " CONSTANTA SYSTEM "
#End Region

#Region " Variabel Form "
    ''' <summary>
    ''' Mirrors the visibility of the search panel and is toggled by btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the First, Prev, Next and Last routines move on the detail tab without asking to
    ''' save.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' Size of the edit buffer, recorded right after a new or opened record is loaded.
    ''' uiMstPkwt_ConfirmSaveBeforeMove compares the current size against it to detect edits to an
    ''' Added row, whose state never turns Modified.
    ''' </summary>
    Private tbl_MstPkwt_Temp_Size As Long

    ''' <summary>
    ''' Holds the rows of the current list page and is the DataSource of DgvMstPkwt.
    ''' </summary>
    Private tbl_MstPkwt As DataTable = clsDataset.CreateTblMstPkwt
    ''' <summary>
    ''' Single-record edit buffer bound to the detail controls. It is built by the same factory as
    ''' tbl_MstPkwt, so rows can be merged between the two tables.
    ''' </summary>
    Private tbl_MstPkwt_Temp As DataTable = clsDataset.CreateTblMstPkwt
    Private tbl_MstPkwtdetail As DataTable = clsDataset.CreateTblMstPkpdetail

#End Region

#Region " Objek Form "
    ''' <summary>
    ''' Web service proxy. Load sets its Url, and it must be set before any save or delete call.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
#End Region

#Region " LOADING OBJECT "
    ''' <summary>
    ''' Shown while a record is being opened and hidden in a Finally block, so it also closes on
    ''' failure.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
#End Region

#Region " POPULATE LOOKUP "
    ''' <summary>
    ''' Rows per list page, not a page number. Load reads it from the "page" setting, and
    ''' uiMstPkwt_Retrieve rereads it from bnrow each time it runs.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
#End Region

#Region " Copy Property "
    ''' <summary>
    ''' Each press flips the search panel and keeps FILTER_QUERY_MODE and the toolbar button's check
    ''' state in step with it.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' On the list tab, setting SelectedIndex to 1 fires ftabMain_Selecting and then
    ''' ftabMain_SelectedIndexChanged, which may load the current row. uiMstPkwt_NewData then
    ''' replaces that row with a blank one.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Dim iReply As String
        Me.Cursor = Cursors.WaitCursor
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            ' On the detail tab the user is asked to save first. If the user cancels, the method
            ' returns False without calling the base and leaves the record as it is.
            iReply = "Data has been changed. " + vbCrLf + "Save data changes ?"
            Dim bolok As Boolean = uiMstPkwt_ConfirmSaveBeforeMove(iReply)
            If bolok Then
            Else
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        uiMstPkwt_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPkwt_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' uiMstPkwt_FormError returning True stops the save. In that case this method returns True
    ''' without calling the base.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstPkwt_FormError() Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstPkwt_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPkwt_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPkwt_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' The row add and row delete buttons are hidden by InitLayoutUI and disabled in both tab
    ''' states, so these two overrides only reset the cursor and defer to the base.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' Each navigation button hands off to its private mover. On the detail tab the mover may ask
    ''' to save before it reloads the record at the new position.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPkwt_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPkwt_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPKWT_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPkwt_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region

    ''' <summary>
    ''' Rebuilds the list grid from scratch. AutoGenerateColumns is False, so only these 14 columns
    ''' appear, whatever else the result table carries.
    ''' </summary>
    Private Function FormatDgvMstPkwt(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "trainingtype_modifydate", "trainingtype_modifydate", "trainingtype_modifydate", 100)

        ' Clearing first lets the method run again without duplicating columns. The
        ' Cells("employee_id") lookups in uiMstPKWT_OpenRow and uiMstPKWT_DeleteRow depend on that
        ' column being here, and the navigation code targets column index 1.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_id", "ID", "employee_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_name", "Name", "employee_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_periode1", "start Date", "employee_periode1", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_periode2", "end Date", "employee_periode2", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_name", "Division", "division_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_name", "Department", "department_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_name", "Unit", "unit_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_name", "Office", "office_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_name", "Company", "company_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createdate", "Create date", "employee_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifyby", "Modify by", "employee_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_modifydate", "Modify date", "employee_modifydate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_createby", "Create by", "employee_createby", 100) _
        )

        ' A read-only grid with full-row selection makes CurrentRow.Index a reliable way to
        ' identify the chosen record.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    Private Function InitLayoutUI() As Boolean
        ' Adjust ftab panel

        ftabMain.Anchor = AnchorStyles.Bottom
        ' The AnchorStyles values are distinct single-bit flags, so adding them works like Or. The
        ' tab control ends up anchored on all four sides and stretches with the form.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel stays hidden until btnQuery_Click toggles it.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstPkwt.Dock = DockStyle.Fill

        FormatDgvMstPkwt(DgvMstPkwt)

        tbtnRowAdd.Visible = False
        tbtnRowDel.Visible = False

        ToolStripSeparator4.Visible = False

    End Function

    ''' <summary>
    ''' Adding a second binding to the same control property raises an ArgumentException, so this
    ''' runs before BindingStart.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Employee_id.DataBindings.Clear()
        obj_Employee_personalid.DataBindings.Clear()
        obj_pkwt_name.DataBindings.Clear()
        obj_Pkwt_Division.DataBindings.Clear()
        Obj_dept.DataBindings.Clear()
        Obj_unit.DataBindings.Clear()
        obj_Employee_periode1.DataBindings.Clear()
        obj_Employee_periode2.DataBindings.Clear()
        obj_Tipe_mail.DataBindings.Clear()

        obj_Employee_createby.DataBindings.Clear()
        obj_Employee_createdate.DataBindings.Clear()
        obj_Employee_modifyby.DataBindings.Clear()
        obj_Employee_modifydate.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Every control binds its Text to a column of tbl_MstPkwt_Temp through the form's
    ''' BindingContext. That shared CurrencyManager is what EndCurrentEdit flushes to push typed
    ''' text into the buffer row.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Employee_id.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "employee_id"))
        obj_Employee_personalid.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "employee_personalid"))
        obj_pkwt_name.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "employee_name"))
        obj_Pkwt_Division.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "division_name"))
        Obj_dept.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "department_name"))
        Obj_unit.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "unit_name"))
        obj_Employee_periode1.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "employee_periode1"))
        obj_Employee_periode2.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "employee_periode2"))
        obj_Tipe_mail.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "tipe_mail"))
        obj_Employee_createdate.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "employee_createdate"))
        obj_Employee_createby.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "employee_createby"))
        obj_Employee_modifydate.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "employee_modifydate"))
        obj_Employee_modifyby.DataBindings.Add(New Binding("Text", tbl_MstPkwt_Temp, "employee_modifyby"))

        Return True
    End Function

    ''' <summary>
    ''' Leaves the buffer holding exactly one blank row in the Added state and takes a fresh size
    ''' baseline. The untouched blank row therefore does not count as a change.
    ''' </summary>
    Private Function uiMstPkwt_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstPkwt_Temp.Clear()
        ' Ends any edit still pending on the cleared table before the new row is added.
        Me.BindingContext(tbl_MstPkwt_Temp).EndCurrentEdit()

        Try
            ' AddNew creates the row through the CurrencyManager, and EndCurrentEdit commits it
            ' into the table. The bound controls then show an empty record.
            Me.BindingContext(tbl_MstPkwt_Temp).AddNew()

            Me.BindingContext(tbl_MstPkwt_Temp).EndCurrentEdit()

            tbl_MstPkwt_Temp_Size = GetDataTableSize(tbl_MstPkwt_Temp)
        Catch ex As Exception
            ' Only the exception's Source is shown, and the buffer may be left empty.
            MessageBox.Show(ex.Source)
        End Try
    End Function

    ''' <summary>
    ''' Builds a filter string from the search panel and fills tbl_MstPkwt with one page of results.
    ''' Each active condition is wrapped in parentheses and joined with " AND ", starting from
    ''' List_Criteria. For example, an empty List_Criteria plus an ID search and an office filter
    ''' gives " (id condition)  AND  (office condition) ".
    ''' </summary>
    Private Function uiMstPkwt_Retrieve() As Boolean


        Dim mTotalRows As Integer
        Dim rowcount = 0

        Dim tempCriteria As String = ""
        Dim strCriteria As String = ""
        ' RefParser is given txtSearch for the text filters. This scratch TextBox carries the
        ' combo values so they can be passed the same way.
        Dim tbl_MstEmployee_Temp = New TextBox

        Dim str_Categories As String
        Dim tempStr As String = ""

        ' The category is matched against the literal items "ID", "NIK" and "NAME". Any other item
        ' adds no condition.
        str_Categories = cboCategories.SelectedItem
        tempStr = strCriteria
        ' The list is cleared before the Try, so a failed fetch leaves an empty grid rather than
        ' stale rows.
        tbl_MstPkwt.Clear()

        Try
            ' A non-numeric bnrow makes CInt throw, which the Catch below reports. A value of 0 or
            ' less skips the whole fetch.
            Page = CInt(bnrow.Text)
            If Page > 0 Then

                strCriteria = List_Criteria
                If chkCategories.Checked Then
                    If str_Categories = "ID" Then
                        tempCriteria = RefParser("employee_id", txtSearch)
                        If strCriteria = "" Then
                            strCriteria = " (" & tempCriteria & ") "
                        Else
                            strCriteria = strCriteria & " AND  (" & tempCriteria & ") "
                        End If
                    End If
                    If str_Categories = "NIK" Then
                        tempCriteria = RefParser("employee_personalid", txtSearch)
                        If strCriteria = "" Then
                            strCriteria = " (" & tempCriteria & ") "
                        Else
                            strCriteria = strCriteria & " AND  (" & tempCriteria & ") "
                        End If
                    End If

                    If str_Categories = "NAME" Then
                        ' Name searches use RefParserLike, while ID and NIK searches use
                        ' RefParser.
                        tempCriteria = RefParserLike("employee_name", txtSearch)
                        If strCriteria = "" Then
                            strCriteria = " (" & tempCriteria & ") "
                        Else
                            strCriteria = strCriteria & " AND  (" & tempCriteria & ") "
                        End If
                    End If
                End If

                ' The office, division, department and unit filters each test a column with the
                ' "a." prefix against the selected combo value.
                If chkOffice.Checked Then
                    If cboOffice.SelectedValue = "0" Then
                        tbl_MstEmployee_Temp.Text = "0"
                    Else
                        tbl_MstEmployee_Temp.Text = cboOffice.SelectedValue
                    End If
                    tempCriteria = RefParser("a.office_id", tbl_MstEmployee_Temp)
                    If strCriteria = "" Then
                        strCriteria = " (" & tempCriteria & ") "
                    Else
                        strCriteria = strCriteria & " AND  (" & tempCriteria & ") "
                    End If
                End If

                If chkDivision.Checked Then
                    If cboDivision.SelectedValue = "0" Then
                        tbl_MstEmployee_Temp.Text = "0"
                    Else
                        tbl_MstEmployee_Temp.Text = cboDivision.SelectedValue
                    End If
                    tempCriteria = RefParser("a.division_id", tbl_MstEmployee_Temp)
                    If strCriteria = "" Then
                        strCriteria = " (" & tempCriteria & ") "
                    Else
                        strCriteria = strCriteria & " AND  (" & tempCriteria & ") "
                    End If
                End If

                If chkDepartment.Checked Then
                    If cboDepartment.SelectedValue = "0" Then
                        tbl_MstEmployee_Temp.Text = "0"
                    Else
                        tbl_MstEmployee_Temp.Text = cboDepartment.SelectedValue
                    End If
                    tempCriteria = RefParser("a.department_id", tbl_MstEmployee_Temp)
                    If strCriteria = "" Then
                        strCriteria = " (" & tempCriteria & ") "
                    Else
                        strCriteria = strCriteria & " AND  (" & tempCriteria & ") "
                    End If
                End If

                If chkUnit.Checked Then
                    If cboUnit.SelectedValue = "0" Then
                        tbl_MstEmployee_Temp.Text = "0"
                    Else
                        tbl_MstEmployee_Temp.Text = cboUnit.SelectedValue
                    End If
                    tempCriteria = RefParser("a.unit_id", tbl_MstEmployee_Temp)
                    If strCriteria = "" Then
                        strCriteria = " (" & tempCriteria & ") "
                    Else
                        strCriteria = strCriteria & " AND  (" & tempCriteria & ") "
                    End If
                End If

                ' The advanced text is inserted exactly as typed, inside parentheses. It must
                ' therefore be a complete condition expression on its own.
                If chkAdvSearch.Checked Then
                    If Trim(txtAdvSearch.Text) <> "" Then
                        tempCriteria = " " + txtAdvSearch.Text + " "
                        If strCriteria = "" Then
                            strCriteria = " (" & tempCriteria & ") "
                        Else
                            strCriteria = strCriteria & " AND  (" & tempCriteria & ") "
                        End If
                    End If
                End If
                tempStr = strCriteria

                ' Passes the page number from bnpage, the page size Page, the combined criteria
                ' and the channel.
                DataFillPage(tbl_MstPkwt, "empMstEmployee_Selectpkwt", tempStr, CInt(bnpage.Text), Page, _CHANNEL)
                If tbl_MstPkwt.Rows.Count > 0 Then
                    ' The total row count comes from the "rows" column of the first returned row.
                    ' With no rows, mTotalRows stays 0, which gives 0 total pages.
                    mTotalRows = tbl_MstPkwt.Rows(0).Item("rows")
                End If

                DgvMstPkwt.DataSource = tbl_MstPkwt

                ' Rounds the page count up. With 45 rows and Page = 20, 45 Mod 20 = 5 is greater
                ' than 0, so the result is Floor(2.25) + 1 = 3. With 40 rows, 40 Mod 20 = 0, so
                ' the result is 40 / 20 = 2.
                bntotalPages.Text = IIf(mTotalRows Mod Page > 0, Math.Floor(mTotalRows / Page) + 1, mTotalRows / Page)

                ' Refreshes the paging buttons to match the new page count.
                FormatToolbarList()

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Commits pending control edits and collects the buffer's changes. It sends them to the web
    ''' service under the record key and the user name, then reloads the buffer as unchanged and
    ''' updates the list page to match. It returns True only on success.
    ''' </summary>
    Private Function uiMstPkwt_Save() As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction

        Dim MasterKeyFieldID As Object = New Object
        Dim strMasterKeyField As String
        Dim rowStateTMP As DataRowState

        Dim rowAffected As Integer = 0
        Dim eReply As DialogResult
        Dim iReply As uiBase.FormSaveResult
        Dim blRes As Boolean
        Dim dtMstTmpChange As DataTable
        Dim ds As New DataSet


        Me.Cursor = Cursors.WaitCursor
        ' The FormBeforeSave handler writes today's date into employee_periode1 of row 0. This
        ' happens before EndCurrentEdit and GetChanges, so the date is part of the change set sent
        ' below.
        RaiseEvent FormBeforeSave(MasterKeyFieldID)

        Me.BindingContext(tbl_MstPkwt_Temp).EndCurrentEdit()

        ' GetChanges returns Nothing when the buffer has no added, modified or deleted rows, which
        ' leads to the Nochanges branch.
        dtMstTmpChange = tbl_MstPkwt_Temp.GetChanges

        If (Not dtMstTmpChange Is Nothing) Then
            Try
                ' The buffer holds one row. Its state, captured before AcceptChanges resets it,
                ' decides below how the list page is updated.
                rowStateTMP = tbl_MstPkwt_Temp.Rows(0).RowState
                MasterKeyFieldID = tbl_MstPkwt_Temp.Rows(0)("employee_id")

                If Not dtMstTmpChange Is Nothing Then
                    ' The table is renamed so the same name can be used to read it back from ds
                    ' after the service call.
                    ds.Tables.Add(dtMstTmpChange)
                    ds.Tables(ds.Tables.Count - 1).TableName = "tbl_MstEmployeepkwt_Temp"
                End If


                blRes = wsDataset.uiMstEmployeepkwt_Save(ds, CStr(MasterKeyFieldID), UserName)
                ' A False result from the service is turned into an exception so the Catch reports
                ' it the same way as any other failure.
                If Not blRes Then Throw New Exception("Cannot Save Data")

                If Not dtMstTmpChange Is Nothing Then
                    ' Clear, Merge and then AcceptChanges leave the buffer holding the saved row
                    ' as Unchanged. A later GetChanges therefore sees nothing to save.
                    tbl_MstPkwt_Temp.Clear()
                    tbl_MstPkwt_Temp.Merge(ds.Tables("tbl_MstEmployeepkwt_Temp"))
                    tbl_MstPkwt_Temp.AcceptChanges()
                End If

                ' For a new record, the saved row is appended to the list. Setting Position to
                ' Count moves past the end, and the CurrencyManager clamps that to the last row.
                If rowStateTMP = DataRowState.Added Then
                    tbl_MstPkwt.Merge(tbl_MstPkwt_Temp)
                    Me.BindingContext(tbl_MstPkwt).Position = Me.BindingContext(tbl_MstPkwt).Count
                ElseIf rowStateTMP = DataRowState.Modified Then
                    ' For an edited record, the list row at the current BindingContext position is
                    ' removed first, so the merged copy replaces it rather than appearing beside
                    ' it. That position follows the grid, because the grid shows tbl_MstPkwt
                    ' through the same BindingContext.
                    Dim currRowPos As Integer = Me.BindingContext(tbl_MstPkwt).Position
                    tbl_MstPkwt.Rows.Remove(tbl_MstPkwt.DefaultView(currRowPos).Row)
                    tbl_MstPkwt.Merge(tbl_MstPkwt_Temp)
                    Me.BindingContext(tbl_MstPkwt).Position = Me.BindingContext(tbl_MstPkwt).Count
                End If

                iReply = FormSaveResult.SaveSuccess

                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                ' On failure the buffer keeps its pending changes, so the user can correct them
                ' and save again.
                iReply = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" + vbCrLf + ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            iReply = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raise event after save
        RaiseEvent FormAfterSave(MasterKeyFieldID, iReply)
        Me.Cursor = Cursors.Arrow
        Return iReply = FormSaveResult.SaveSuccess
    End Function

    ''' <summary>
    ''' Writes the added and modified rows of objTbl through insert and update stored procedures,
    ''' inside the caller's connection and transaction. It then returns the first row's id through
    ''' trainingtype_id and reloads tbl_MstPkwt_Temp from objTbl. Any failure is rethrown with a
    ''' message naming this method.
    ''' </summary>
    Private Function uiMstTrainingType_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef trainingtype_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim dbCmdInsert As OleDbCommand
        Dim dbCmdUpdate As OleDbCommand
        Dim dbDa As OleDbDataAdapter = New OleDbDataAdapter

        dbCmdInsert = New OleDbCommand("emp_MstTrainingtype_Insert", dbConn)
        dbCmdInsert.CommandType = CommandType.StoredProcedure

        ' Most parameters map to the source column of the same name. The created-by parameter
        ' (insert) and the modified-by parameter (update) have no source column and are set to
        ' UserName.
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_id", OleDb.OleDbType.VarWChar, 100, "trainingtype_id"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_name", OleDb.OleDbType.VarWChar, 100, "trainingtype_name"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_description", OleDb.OleDbType.VarWChar, 400, "trainingtype_description"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_category", OleDb.OleDbType.VarWChar, 100, "trainingtype_category"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_createby", OleDb.OleDbType.VarWChar, 80))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_createdate", OleDb.OleDbType.DBTimeStamp, 4, "trainingtype_createdate"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_modifyby", OleDb.OleDbType.VarWChar, 80, "trainingtype_modifyby"))
        dbCmdInsert.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_modifydate", OleDb.OleDbType.DBTimeStamp, 4, "trainingtype_modifydate"))
        dbCmdInsert.Parameters("@trainingtype_createby").Value = UserName

        dbCmdUpdate = New OleDbCommand("emp_MstTrainingtype_Update", dbConn)
        dbCmdUpdate.CommandType = CommandType.StoredProcedure

        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_id", OleDb.OleDbType.VarWChar, 100, "trainingtype_id"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_name", OleDb.OleDbType.VarWChar, 100, "trainingtype_name"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_description", OleDb.OleDbType.VarWChar, 400, "trainingtype_description"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_category", OleDb.OleDbType.VarWChar, 100, "trainingtype_category"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_createby", OleDb.OleDbType.VarWChar, 80, "trainingtype_createby"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_createdate", OleDb.OleDbType.DBTimeStamp, 4, "trainingtype_createdate"))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_modifyby", OleDb.OleDbType.VarWChar, 80))
        dbCmdUpdate.Parameters.Add(New OleDb.OleDbParameter("@trainingtype_modifydate", OleDb.OleDbType.DBTimeStamp, 4, "trainingtype_modifydate"))
        dbCmdUpdate.Parameters("@trainingtype_modifyby").Value = UserName

        ' OleDb refuses to run a command on a connection with an open transaction unless the
        ' command's Transaction is set, so both commands take dbTrans.
        dbCmdInsert.Transaction = dbTrans
        dbCmdUpdate.Transaction = dbTrans

        ' Only update and insert commands are set. objTbl must therefore contain no Deleted rows,
        ' because DbDataAdapter.Update throws when a row needs a command that is missing.
        dbDa.UpdateCommand = dbCmdUpdate
        dbDa.InsertCommand = dbCmdInsert

        Try
            dbDa.Update(objTbl)

            ' Read after Update, so any value written back into row 0 during the update is what
            ' the caller receives.
            trainingtype_id = objTbl.Rows(0)("trainingtype_id")

            ' Merge table in order to refresh row State and version
            tbl_MstPkwt_Temp.Clear()
            tbl_MstPkwt_Temp.Merge(objTbl)

        Catch DbExc As OleDb.OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstTrainingType_SaveMaster(tbl_MstPkwt_Temp_Changes)" & vbCrLf & _
                                "OLE DB Error: " & DbExc.Message)
        Catch Exc As System.Exception
            Throw New Exception("Error Saving Data at Me.uiMstTrainingType_SaveMaster(tbl_MstPkwt_Temp_Changes)" & vbCrLf & _
                                Exc.Message)
        End Try

        Return True
    End Function

    Private Function uiMstPkwt_Print() As Boolean

    End Function

    ''' <summary>
    ''' Asks for confirmation and deletes the record at the grid's current row. The before and after
    ''' events receive a fresh empty key object.
    ''' </summary>
    Private Function uiMstPkwt_Delete() As Boolean
        Dim iReply As String = ""
        Dim MasterKeyFieldID As Object = New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(MasterKeyFieldID)

        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstPkwt.CurrentRow Is Nothing Then
            ' The DialogResult is stored in a String and compared with MsgBoxResult.Yes. VB
            ' converts both sides to numbers, and DialogResult.Yes and MsgBoxResult.Yes share the
            ' value 6.
            iReply = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If iReply = MsgBoxResult.Yes Then
                uiMstPKWT_DeleteRow(DgvMstPkwt.CurrentRow.Index)
            End If
        End If
        ' Raise event after delete
        RaiseEvent FormAfterDelete(MasterKeyFieldID)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record through the web service using the grid cell's employee_id, removes it
    ''' from the list, and opens a neighbouring row in the buffer. With 3 rows and row 1 deleted,
    ''' row 1 is removed first, the old row 2 moves up to index 1, and that row is opened.
    ''' </summary>
    Private Function uiMstPKWT_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim MasterKeyFieldValue As String = DgvMstPkwt.Rows(rowIndex).Cells("employee_id").Value
        Try
            wsDataset.uiMstPkwt_DeleteRow(MasterKeyFieldValue)

            If DgvMstPkwt.Rows.Count > 1 Then
                Dim tmpRowIndex As Integer

                ' For the first or last row, the neighbour is opened before the removal, while the
                ' indexes still point at the right records.
                If rowIndex = 0 Then
                    tmpRowIndex = rowIndex + 1
                    uiMstPKWT_OpenRow(tmpRowIndex)

                    ' Grid row indexes map onto tbl_MstPkwt.DefaultView because the grid shows the
                    ' table through that view, so the mapping holds even after a column sort.
                    tbl_MstPkwt.Rows.Remove(tbl_MstPkwt.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstPkwt.Rows.Count - 1 Then
                    tmpRowIndex = rowIndex - 1
                    uiMstPKWT_OpenRow(tmpRowIndex)

                    tbl_MstPkwt.Rows.Remove(tbl_MstPkwt.DefaultView(rowIndex).Row)
                Else
                    tbl_MstPkwt.Rows.Remove(tbl_MstPkwt.DefaultView(rowIndex).Row)
                    uiMstPKWT_OpenRow(rowIndex)
                End If
            Else
                ' When this was the only row, the buffer is emptied and nothing is opened.
                tbl_MstPkwt_Temp.Clear()
                tbl_MstPkwt.Rows.Remove(tbl_MstPkwt.DefaultView(rowIndex).Row)
            End If

        Catch dbExc As OleDb.OleDbException
            MessageBox.Show(dbExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Exc As Exception
            MessageBox.Show(Exc.Message)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Reads the key from the grid row, raises the before-open event, and loads the record into the
    ''' buffer while the loading indicator is shown. Load errors are shown rather than thrown, and
    ''' the method always returns True.
    ''' </summary>
    Private Function uiMstPKWT_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim MasterKeyFieldValue As String = DgvMstPkwt.Rows(rowIndex).Cells("employee_id").Value

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(MasterKeyFieldValue)

        fLoadingIndicator.Show()

        Try
            uiMstPKWT_OpenRowMaster(MasterKeyFieldValue, dbConn)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Master PKWT: uiMstPkp_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        ' RaiseEvent
        RaiseEvent FormAfterOpenRow(MasterKeyFieldValue)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiMstPkp_RowDetilAdd() As Boolean

    End Function

    Private Function uiMstPkp_RowDetilDelete() As Boolean

    End Function

    ''' <summary>
    ''' Each mover asks to save only when the detail tab is showing and DATA_ISLOCKED is False. On
    ''' the list tab it moves the selection freely. A Cancel answer leaves the position unchanged.
    ''' </summary>
    Private Function uiMstPkwt_First() As Boolean
        Dim iReply As String = "Data has been changed. " + vbCrLf + "Save data changes before move to first record ?"
        Dim currIndex As Integer = ftabMain.SelectedIndex
        Dim bolmove As Boolean

        If DgvMstPkwt.Rows.Count > 0 Then
            If currIndex = 1 Then
                If DATA_ISLOCKED Then
                    bolmove = True
                Else
                    bolmove = uiMstPkwt_ConfirmSaveBeforeMove(iReply)
                End If
            Else
                bolmove = True
            End If

            If bolmove Then
                ' Selects column 1 of row 0. uiMstPKWT_RefreshPosition then reloads the buffer
                ' only if the detail tab is showing.
                DgvMstPkwt.CurrentCell = DgvMstPkwt.Item(1, 0)
                uiMstPKWT_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstPkwt_Prev() As Boolean
        Dim iReply As String = "Data has been changed. " + vbCrLf + "Save data changes before move to previous record ?"
        Dim currIndex As Integer = ftabMain.SelectedIndex
        Dim bolmove As Boolean

        If DgvMstPkwt.Rows.Count > 0 Then
            If currIndex = 1 Then
                If DATA_ISLOCKED Then
                    bolmove = True
                Else
                    bolmove = uiMstPkwt_ConfirmSaveBeforeMove(iReply)
                End If
            Else
                bolmove = True
            End If

            If bolmove Then
                ' Stops at row 0 instead of wrapping around.
                If DgvMstPkwt.CurrentCell.RowIndex > 0 Then
                    DgvMstPkwt.CurrentCell = DgvMstPkwt.Item(1, DgvMstPkwt.CurrentCell.RowIndex - 1)
                    uiMstPKWT_RefreshPosition()
                End If
            End If
        End If

    End Function

    Private Function uiMstPKWT_Next() As Boolean
        Dim iReply As String = "Data has been changed. " + vbCrLf + "Save data changes before move to next record ?"
        Dim currIndex As Integer = ftabMain.SelectedIndex
        Dim bolmove As Boolean

        If DgvMstPkwt.Rows.Count > 0 Then
            If currIndex = 1 Then
                If DATA_ISLOCKED Then
                    bolmove = True
                Else
                    bolmove = uiMstPkwt_ConfirmSaveBeforeMove(iReply)
                End If
            Else
                bolmove = True
            End If

            If bolmove Then
                ' Stops at the last row instead of wrapping around.
                If DgvMstPkwt.CurrentCell.RowIndex < DgvMstPkwt.Rows.Count - 1 Then
                    DgvMstPkwt.CurrentCell = DgvMstPkwt.Item(1, DgvMstPkwt.CurrentCell.RowIndex + 1)
                    uiMstPKWT_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstPkwt_Last() As Boolean
        Dim iReply As String = "Data has been changed. " + vbCrLf + "Save data changes before move to next record ?"
        Dim currIndex As Integer = ftabMain.SelectedIndex
        Dim bolmove As Boolean

        If DgvMstPkwt.Rows.Count > 0 Then
            If currIndex = 1 Then
                If DATA_ISLOCKED Then
                    bolmove = True
                Else
                    bolmove = uiMstPkwt_ConfirmSaveBeforeMove(iReply)
                End If
            Else
                bolmove = True
            End If

            If bolmove Then
                DgvMstPkwt.CurrentCell = DgvMstPkwt.Item(1, DgvMstPkwt.Rows.Count - 1)
                uiMstPKWT_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' On the list tab only the grid selection moves. The record is loaded later, when
    ''' ftabMain_SelectedIndexChanged switches to tab 1.
    ''' </summary>
    Private Function uiMstPKWT_RefreshPosition() As Boolean
        Dim currIndex As Integer = ftabMain.SelectedIndex

        If currIndex = 1 Then
            uiMstPKWT_OpenRow(DgvMstPkwt.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may go on. It returns True at once if the buffer is unchanged.
    ''' Otherwise it asks Yes, No or Cancel. Yes saves through uiMstPkwt_Save inside a local OleDb
    ''' transaction, No proceeds without saving, and Cancel returns False so the caller aborts.
    ''' </summary>
    Private Function uiMstPkwt_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim MasterKeyFieldID As Object = New Object
        Dim rowStateTMP As DataRowState
        Dim rowAffected As Integer = 0

        Dim strMasterKeyField As String

        Dim rtValue As Boolean = True
        Dim mChanged As Boolean = False

        Me.BindingContext(tbl_MstPkwt_Temp).EndCurrentEdit()

        ' Change detection combines two checks. An opened record becomes Modified once a bound
        ' field is edited, while a new Added row is only caught by a change in size from the
        ' baseline. For example, a blank new row left untouched passes both checks and no prompt
        ' appears.
        If GetDataTableSize(tbl_MstPkwt_Temp) = tbl_MstPkwt_Temp_Size AndAlso tbl_MstPkwt_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            mChanged = False
            Return True
        Else
            mChanged = True
        End If

        If Not DgvMstPkwt.CurrentCell Is Nothing Or mChanged Then

            Dim eReply As DialogResult
            Dim iReply As uiBase.FormSaveResult
            Dim blRes As Boolean

            Me.BindingContext(tbl_MstPkwt_Temp).EndCurrentEdit()

            Dim dtMstTmpChange As DataTable = tbl_MstPkwt_Temp.GetChanges
            ' Commits any cell still being edited in the detail grid before the prompt.
            DgvMstPkpdetail.EndEdit()
            ' If GetChanges finds nothing even though the size changed, the move goes ahead
            ' without a prompt.
            If (Not dtMstTmpChange Is Nothing) Then
                eReply = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case eReply
                    Case Windows.Forms.DialogResult.Yes
                        ' Save changes
                        ' Wire event
                        RaiseEvent FormBeforeSave(MasterKeyFieldID)
                        ' The connection and transaction are opened here. uiMstPkwt_Save raises
                        ' its own before and after save events and shows its own messages, in
                        ' addition to those raised and shown in this branch.
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction
                        Try

                            rowStateTMP = tbl_MstPkwt_Temp.Rows(0).RowState
                            MasterKeyFieldID = tbl_MstPkwt_Temp.Rows(0)("employee_id")

                            If (Not dtMstTmpChange Is Nothing) Then
                                blRes = uiMstPkwt_Save()
                                If Not blRes Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If
                                tbl_MstPkwt_Temp.AcceptChanges()
                            End If

                            dbTrans.Commit()

                            If rowStateTMP = DataRowState.Added Then
                                tbl_MstPkwt.Merge(tbl_MstPkwt_Temp)
                                Me.BindingContext(tbl_MstPkwt).Position = Me.BindingContext(tbl_MstPkwt).Count
                            ElseIf rowStateTMP = DataRowState.Modified Then
                                Dim currRowPos As Integer = Me.BindingContext(tbl_MstPkwt).Position
                                tbl_MstPkwt.Rows.Remove(tbl_MstPkwt.DefaultView(currRowPos).Row)
                                tbl_MstPkwt.Merge(tbl_MstPkwt_Temp)
                                Me.BindingContext(tbl_MstPkwt).Position = Me.BindingContext(tbl_MstPkwt).Count
                            End If

                            iReply = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            rtValue = True
                        Catch ex As Exception
                            ' Any failure rolls the local transaction back and returns False, so
                            ' the caller stays on the record.
                            dbTrans.Rollback()
                            iReply = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" + vbCrLf + ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            rtValue = False
                        Finally
                            ' The connection is closed whether the save succeeded or not.
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(MasterKeyFieldID, iReply)
                    Case Windows.Forms.DialogResult.No
                        ' Do not merge change
                        rtValue = True
                    ' Cancel returns False. btnNew_Click then exits, ftabMain_Selecting cancels
                    ' the tab change, and the movers stay put.
                    Case Windows.Forms.DialogResult.Cancel
                        rtValue = False
                    Case Else
                End Select
            Else
                rtValue = True
            End If
        End If

        Return rtValue

    End Function

    ''' <summary>
    ''' Returns True to block a save. As written, the Try only declares locals, so the result is
    ''' False and btnSave_Click goes ahead.
    ''' </summary>
    Private Function uiMstPkwt_FormError() As Boolean

        Try
            Dim strMessage As String = ""

            Dim bolError As Boolean = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Stamps today's date, with no time part, on employee_periode1 of the buffer's row 0 before
    ''' every save. The buffer must hold a row when FormBeforeSave is raised.
    ''' </summary>
    Private Sub uiMstPkwt_FormBeforeSave(ByRef id As Object) Handles Me.FormBeforeSave
        tbl_MstPkwt_Temp.Rows(0).Item("employee_periode1") = Now.Date
    End Sub

#Region " PnlSearch Criteria Handler "
    ''' <summary>
    ''' Prepares the form in order. It reads the host parameters when a browser is present, binds
    ''' the grid, loads the settings, sets the service URL, takes the page size, lays out the
    ''' controls, rebinds the detail controls, and starts a blank record with the toolbar in its
    ''' list-tab state.
    ''' </summary>
    Private Sub uiMstPkp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim param As New Collection

        ' Set every error each control to Empty string
        objFormError.Clear()

        ' The session, program and company values are overwritten only when a browser host is
        ' present. Otherwise the field defaults stay.
        If Not Browser Is Nothing Then
            param = GetParameterCollection(Parameter)

            _PROGID = GetValueFromParameter(param, "PROGID")
            _SESSIONID = GetValueFromParameter(param, "SESSIONID")
            _Company = GetValueFromParameter(param, "Company")

            ' Extract Parameters
            _Company_CANBE_CHANGED = GetBolValueFromParameter(param, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(param, "Company_CANBE_BROWSED")

        End If

        DgvMstPkwt.DataSource = tbl_MstPkwt

        ' Program settings are merged only when the form is the browser's MainControl, or when it
        ' runs outside the browser host whose product name is checked.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            MergeProgramSetting(_PROGID)
        End If

        wsDataset.Url = ServiceUrl

        FormatToolbarList()
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' When this condition fails, Page stays 0 and bnrow shows "0". uiMstPkwt_Retrieve then
            ' loads nothing until a positive row count is entered.
            Page = CInt(GetSetting("page"))
        End If

        bnrow.Text = CStr(Page)

        ' Layout must come before the bindings are rebuilt. uiMstPkwt_NewData runs after
        ' BindingStart so the blank row appears in the bound controls.
        InitLayoutUI()
        BindingStop()
        BindingStart()

        uiMstPkwt_NewData()

        ' These states match the list-tab case in ftabMain_SelectedIndexChanged, because the form
        ' opens on tab 0.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True


        ' The company search check box follows COMPANY_CANBE_CHANGED and its combo follows
        ' Company_CANBE_BROWSED.
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

        End If
    End Sub
#End Region

#Region " TAB OBJECT HANDLER LIST & DATA "
    ''' <summary>
    ''' Sets the toolbar for the tab now showing. Arriving on the detail tab loads the grid's
    ''' current row, or a blank record when the grid has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Dim currIndex As Integer = ftabMain.SelectedIndex
        Dim iReply As String

        Select Case currIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke


                ' When user moves to the data tab index, then force row opening 
                If DgvMstPkwt.CurrentRow IsNot Nothing Then
                    uiMstPKWT_OpenRow(DgvMstPkwt.CurrentRow.Index)
                Else
                    uiMstPkwt_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' During Selecting, SelectedIndex still holds the tab being left. The save prompt therefore
    ''' runs when leaving tab 0, and a Cancel answer keeps the user on that tab.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim currIndex As Integer = ftabMain.SelectedIndex
        Dim iReply As String

        Select Case currIndex
            Case 0
                iReply = "Data has been changed. " + vbCrLf + "Save data changes ?"
                Dim bolok As Boolean = uiMstPkwt_ConfirmSaveBeforeMove(iReply)
                If bolok Then
                Else
                    e.Cancel = True
                End If
            Case 1
        End Select
    End Sub

    ''' <summary>
    ''' Negative indexes mean a header was clicked, and those clicks are ignored. Switching the tab
    ''' opens the record through the tab events.
    ''' </summary>
    Private Sub DgvMstPkp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstPkwt.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvMstPkwt.CurrentRow Is Nothing Then Exit Sub
        ftabMain.SelectedIndex = 1

    End Sub
#End Region

#Region "Thread Class"
    ''' <summary>
    ''' Recreated on every record open by uiMstPKWT_OpenRowMaster.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowPkwt
    Private objNewThread As Thread
#End Region

#Region "Data Variable"
    ''' <summary>
    ''' These three fields are shared with the worker thread through receiveThread. finish ends the
    ''' wait loop in uiMstPKWT_OpenRowMaster.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Friend, so other code in the assembly can set a base condition that uiMstPkwt_Retrieve
    ''' places ahead of the search panel conditions.
    ''' </summary>
    Friend List_Criteria As String

    ''' <summary>
    ''' Lookup tables for the search combos, refilled each time their drop-down opens.
    ''' </summary>
    Private tbl_MstEmployee_office_search As New DataTable
    Private tbl_MstEmployee_division_search As New DataTable
    Private tbl_MstEmployee_department_search As New DataTable
    Private tbl_MstEmployee_unit_search As New DataTable

#Region " Const Parameter "
    ''' <summary>
    ''' Defaults that stay in effect unless Load reads the values from the browser parameters.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "Demo Company"
    ''' <summary>
    ''' The channel is passed to DataFillPage and to the worker thread class.
    ''' </summary>
    Private _CHANNEL As String = "HR"
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False


#End Region

    ''' <summary>
    ''' This is how the worker's result gets back. uiMstPKWT_OpenRowMaster passes Me to
    ''' clsThread_OpenRowPkwt and polls finish, so the wait loop only ends once this sets finish to
    ''' True.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowPkwt on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstPkwt_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstPKWT_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' A fresh dataset and finish reset to False ensure a result left over from an earlier open
        ' cannot end this wait early.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowPkwt(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' DoEvents keeps the form and the loading indicator painting during the wait, and
        ' Sleep(10) keeps the loop from spinning flat out. Other UI events can still run while the
        ' load is in progress.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' receiveThread may hand back Nothing or an empty dataset. Either case becomes an
        ' exception, which uiMstPKWT_OpenRow shows to the user.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstPkwt_Temp.Clear()
        tbl_MstPkwt_Temp.Merge(mdataset.Tables(0))
        ' AcceptChanges marks the loaded row Unchanged, and the new size baseline means an
        ' untouched record is not treated as edited.
        tbl_MstPkwt_Temp.AcceptChanges()
        tbl_MstPkwt_Temp_Size = clsUtil.GetDataTableSize(tbl_MstPkwt_Temp)
        Return True
    End Function

    'format ToolbarList
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page number of 0 is raised to 1 before the buttons are enabled.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If

        ' On the last page, Next and Last are disabled. For example, with 3 total pages on page 3,
        ' both turn off. When no rows were found, the total is 0 and page 1 does not match it, so
        ' bnMoveNextItem_Click keeps its own bounds check.
        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True

        End If

        ' Previous and First are enabled only past page 1.
        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function

    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button is disabled while the page loads, to absorb repeated clicks. The Finally
        ' re-enables it even after an early Exit Sub, and errors are swallowed here.
        Me.bnMoveNextItem.Enabled = False
        Try
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            End If
            bnpage.Text = CInt(bnpage.Text) + 1
            uiMstPkwt_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMoveNextItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        Me.bnMovePreviousItem.Enabled = False
        Try
            ' Nothing happens on page 1.
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            End If
            bnpage.Text = CInt(bnpage.Text) - 1
            uiMstPkwt_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMovePreviousItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        Me.bnMoveLastItem.Enabled = False
        Try
            ' Jumps straight to the page count last computed by uiMstPkwt_Retrieve.
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstPkwt_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMoveLastItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        Me.bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            uiMstPkwt_Retrieve()
        Catch ex As Exception
        Finally
            Me.bnMoveFirstItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the current page with the current search settings.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstPkwt_Retrieve()
    End Sub

#Region "Combo Enter Event"


    ''' <summary>
    ''' The office list is refilled from the cache each time the drop-down opens, using office_id as
    ''' the value and office_name as the display text.
    ''' </summary>
    Private Sub cboOffice_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOffice.DropDown
        cboOffice.Enabled = True
        DataFillFromCache(tbl_MstEmployee_office_search, "gc_MstOffice_SelectComboDefault", "", "")
        ComboLink(cboOffice, "office_id", "office_name", tbl_MstEmployee_office_search, True)
    End Sub

    ''' <summary>
    ''' A checked box gives an enabled combo with a white background. An unchecked box gives a
    ''' disabled combo with a Gainsboro background.
    ''' </summary>
    Private Sub chkCheckedCmb(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    Private Sub chkOffice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOffice.CheckedChanged
        cboOffice.Enabled = True
        chkCheckedCmb(chkOffice, cboOffice)
    End Sub

    Private Sub chkDivision_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDivision.CheckedChanged
        cboDivision.Enabled = True
        chkCheckedCmb(chkDivision, cboDivision)
    End Sub

    ''' <summary>
    ''' When the office filter is on, the divisions are limited to the selected office. For example,
    ''' office value 7 gives the filter office_id='7'. Without the office filter, all divisions are
    ''' listed.
    ''' </summary>
    Private Sub cboDivision_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDivision.DropDown
        If chkOffice.Checked Then
            cboDivision.Enabled = True
            DataFillFromCache(tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", String.Format("office_id='{0}'", cboOffice.SelectedValue), "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        Else
            cboDivision.Enabled = True
            DataFillFromCache(tbl_MstEmployee_division_search, "gc_Mstdivision_SelectComboDefault", "", "")
            ComboLink(cboDivision, "division_id", "division_name", tbl_MstEmployee_division_search, True)
        End If
    End Sub
    ''' <summary>
    ''' Departments are limited to the selected division only when the division filter is checked.
    ''' </summary>
    Private Sub cboDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartment.DropDown
        If chkDivision.Checked Then
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", String.Format("division_id='{0}'", cboDivision.SelectedValue), "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployee_department_search, True)
        Else
            cboDepartment.Enabled = True
            DataFillFromCache(tbl_MstEmployee_department_search, "gc_Mstdepartment_SelectComboDefault", "", "")
            ComboLink(cboDepartment, "department_id", "department_name", tbl_MstEmployee_department_search, True)
        End If
    End Sub
    ''' <summary>
    ''' Units are limited to the selected department only when the department filter is checked.
    ''' </summary>
    Private Sub cboUnit_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnit.DropDown
        If chkDepartment.Checked Then
            cboUnit.Enabled = True
            DataFillFromCache(tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", String.Format("department_id='{0}'", cboDepartment.SelectedValue), "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
        Else
            cboUnit.Enabled = True
            DataFillFromCache(tbl_MstEmployee_unit_search, "gc_Mstunit_SelectComboDefault", "", "")
            ComboLink(cboUnit, "unit_id", "unit_name", tbl_MstEmployee_unit_search, True)
        End If
    End Sub

    Private Sub chkDepartment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDepartment.CheckedChanged
        cboDepartment.Enabled = True
        chkCheckedCmb(chkDepartment, cboDepartment)
    End Sub
    Private Sub chkUnit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUnit.CheckedChanged
        cboUnit.Enabled = True
        chkCheckedCmb(chkUnit, cboUnit)
    End Sub

#End Region

End Class
