' Maintains insurance master records on a two-tab screen: a paged, read-only list grid on tab 0
' and bound edit controls on tab 1. Retrieve fills tbl_MstAsuransi with one page from DataFillPage
' for the grid. Opening a row starts a worker thread that fetches the record into mdataset; the
' record is then merged into the single-row table tbl_MstAsuransi_Temp, which every edit control
' is bound to. Saving sends that table's changes through wsDataset, rebuilds the temp table and
' copies the row back into the list. Navigation, New and tab switches first call
' ConfirmSaveBeforeMove, which uses the size snapshot in tbl_MstAsuransi_Temp_Size to decide
' whether the user edited anything.
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Threading
Imports System.Runtime.InteropServices
Partial Public Class uiMstAsuransi
    Inherits uiBase
    ''' <summary>
    ''' Caption for every message box this screen shows.
    ''' </summary>
    Private Const mUiName As String = "Master Asuransi"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Private events raised around each open, save, new and delete step. The id is passed ByRef,
    ''' so a handler can replace the variable that the raising routine holds.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Kept in step with the search panel's visibility by btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the record navigation routines skip the save prompt and move at once.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Size of tbl_MstAsuransi_Temp measured right after a blank or freshly opened record is
    ''' loaded. ConfirmSaveBeforeMove compares against it to detect edits.
    ''' </summary>
    Private tbl_MstAsuransi_Temp_Size As Long
    ''' <summary>
    ''' The page of rows shown in the list grid. Because both tables come from the same factory they
    ''' share a schema, so Merge can move rows between them.
    ''' </summary>
    Private tbl_MstAsuransi As DataTable = clsDataset.CreateTblMstAsuransi
    ''' <summary>
    ''' Holds the one record on the data tab and is the data source of every edit-control binding.
    ''' It is replaced, not edited in place, whenever a record is opened, created or saved.
    ''' </summary>
    Private tbl_MstAsuransi_Temp As DataTable = clsDataset.CreateTblMstAsuransi
    ''' <summary>
    ''' Lookup tables for the combos. Grade and PTKP are each filled twice from the same cached
    ''' query: one copy feeds the edit combo and the other feeds the grid column.
    ''' </summary>
    Private tbl_MstEmployee_grade As New DataTable
    Private tbl_MstEmployee_gender As New DataTable
    Private tbl_grade As New DataTable()
    Private tbl_MstEmployee_ptkp As New DataTable
    Private tbl_ptkp As New DataTable()
    ''' <summary>
    ''' Service object that saves and deletes records. Its Url is set from ServiceUrl during Load.
    ''' </summary>
    Friend wsDataset As New wsDalvoRio.wsDalvoRio
    ''' <summary>
    ''' Shown while a record is being fetched and hidden again in OpenRow's Finally block.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page. It comes from the "page" setting, is shown in bnrow and is read back from
    ''' bnrow by Retrieve.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Fields shared with the open-row worker: mdataset receives the fetched data, finish ends the
    ''' wait loop in OpenRowMaster, and worker set to False means the fetch failed. receiveThread
    ''' writes all three.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowasuransi
    Private objNewThread As Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
    ''' <summary>
    ''' Host parameters read in Load when a Browser is present. The initial values stay in force
    ''' otherwise.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "ObbeTec"
    Private _CHANNEL As String = "HR"
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' Toggles the search panel and keeps the toolbar button's check state and FILTER_QUERY_MODE
    ''' matching its visibility before handing off to the base class.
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
    ''' Starts a new record. From the list tab it just switches to the data tab; from the data tab
    ''' it first offers to save. A Cancel or a failed save leaves through Exit Function, which
    ''' returns False.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Dim strConfirmSaveBeforeMove As String
        Dim ConfirmSaveBeforeMove As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' The switch fires SelectedIndexChanged, which opens the current grid row or a blank one.
        ' uiMstAsuransi_NewData then replaces that with a fresh blank record.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            strConfirmSaveBeforeMove = "Data has been changed. " & vbCrLf & _
                                       "Save data changes ?"
            ConfirmSaveBeforeMove = uiMstAsuransi_ConfirmSaveBeforeMove(strConfirmSaveBeforeMove)
            If ConfirmSaveBeforeMove = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        ' Runs on both paths, so the data tab always ends up showing an empty Added row.
        uiMstAsuransi_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAsuransi_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' A True from uiMstAsuransi_FormError stops the save and the base handler is not called.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstAsuransi_FormError() = True Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstAsuransi_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAsuransi_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAsuransi_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' There is no detail grid on this screen. InitLayoutUI hides the row buttons, and this
    ''' override only hands off to the base btnFirst_Click.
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

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAsuransi_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAsuransi_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAsuransi_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstAsuransi_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Builds the fourteen grid columns in a fixed order, each named after its table column. Later
    ''' lookups such as Columns("asuransi_pokok") and the combo bindings made in Load rely on those
    ''' names. Column index 1 is the Grade column that the navigation routines use to move the
    ''' current cell.
    ''' </summary>
    Private Function FormatDgvMstAsuransi(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "asuransi_modifydate", "asuransi_modifydate", "asuransi_modifydate", 100)

        ' Clearing first means a repeat call rebuilds the columns instead of adding duplicates.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "asuransi_id", "ID", "asuransi_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "grade_id", "Grade", "grade_id", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "employee_gender", "Gender", "employee_gender", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "ptkp_id", "PTKP", "ptkp_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "asuransi_pokok", "Asuransi Pokok", "asuransi_pokok", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "asuransi_bln", "Asuransi Bln", "asuransi_bln", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pa_pokok", "PA Thn", "pa_pokok", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pa_bln", "PA Bln", "pa_bln", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "tl_pokok", "TL Pokok", "tl_pokok", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "tl_bln", "TL Bln", "tl_bln", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "asuransi_createby", "asuransi_createby", "asuransi_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "asuransi_createdate", "asuransi_createdate", "asuransi_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "asuransi_modifyby", "asuransi_modifyby", "asuransi_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "asuransi_modifydate", "asuransi_modifydate", "asuransi_modifydate", 100))
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, binding tbl_MstAsuransi to the grid adds no columns beyond the
        ' ones built here.
        objDgv.AutoGenerateColumns = False
        ' The grid is only for choosing a row; editing happens in the bound controls on the data
        ' tab.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Amount columns are right-aligned with two decimals and group separators, so 1234.5 shows
        ' as 1,234.50.
        With objDgv.Columns("asuransi_pokok")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("asuransi_bln")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("pa_pokok")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("pa_bln")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("tl_pokok")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With
        With objDgv.Columns("tl_bln")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "#,##0.00"
        End With

    End Function

    ''' <summary>
    ''' Lays out the form once during Load: the tab control stretches with the form, the search
    ''' panel docks on top and starts hidden, and the grid fills its panel.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ' The anchor flags are distinct bits, so adding them gives the same result as combining
        ' them with Or.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill
        DgvMstAsuransi.Dock = DockStyle.Fill
        FormatDgvMstAsuransi(DgvMstAsuransi)

        ' Hides the row add and delete buttons and their separator, because this screen has no
        ' detail rows.
        tbtnRowAdd.Visible = False
        tbtnRowDel.Visible = False
        ToolStripSeparator4.Visible = False
    End Function

    ''' <summary>
    ''' Removes every control binding. Called before BindingStart because adding a second binding
    ''' for a property that is already bound throws.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Asuransi_id.DataBindings.Clear()
        obj_Grade_id.DataBindings.Clear()
        obj_Employee_gender.DataBindings.Clear()
        obj_Ptkp_id.DataBindings.Clear()
        obj_Asuransi_pokok.DataBindings.Clear()
        obj_Asuransi_bln.DataBindings.Clear()
        obj_Pa_pokok.DataBindings.Clear()
        obj_Pa_bln.DataBindings.Clear()
        obj_Tl_pokok.DataBindings.Clear()
        obj_Tl_bln.DataBindings.Clear()
        obj_Asuransi_createby.DataBindings.Clear()
        obj_Asuransi_createdate.DataBindings.Clear()
        obj_Asuransi_modifyby.DataBindings.Clear()
        obj_Asuransi_modifydate.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds every edit control to tbl_MstAsuransi_Temp. The grade and PTKP combos bind
    ''' SelectedValue, so the table stores the id rather than the display name. Gender binds Text,
    ''' so the visible general_name string is stored, matching the grid column that uses
    ''' general_name as both value and display.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Asuransi_id.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "asuransi_id"))
        obj_Grade_id.DataBindings.Add(New Binding("selectedvalue", tbl_MstAsuransi_Temp, "grade_id"))
        obj_Employee_gender.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "employee_gender"))
        obj_Ptkp_id.DataBindings.Add(New Binding("selectedvalue", tbl_MstAsuransi_Temp, "ptkp_id"))
        ' Amount bindings format as "#,##0.00", push each change to the table as the text changes,
        ' and display 0 when the column holds DBNull.
        obj_Asuransi_pokok.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "asuransi_pokok", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Asuransi_bln.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "asuransi_bln", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Pa_pokok.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "pa_pokok", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Pa_bln.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "pa_bln", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Tl_pokok.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "tl_pokok", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Tl_bln.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "tl_bln", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Asuransi_createby.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "asuransi_createby"))
        obj_Asuransi_createdate.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "asuransi_createdate"))
        obj_Asuransi_modifyby.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "asuransi_modifyby"))
        obj_Asuransi_modifydate.DataBindings.Add(New Binding("Text", tbl_MstAsuransi_Temp, "asuransi_modifydate"))
        Return True
    End Function

    ''' <summary>
    ''' Replaces the edit record with a blank one. AddNew on the currency manager creates the row
    ''' the bindings show, and EndCurrentEdit commits it as an Added row so GetChanges will include
    ''' it. The size snapshot is taken afterwards, so leaving the blank row untouched raises no save
    ''' prompt. Any error only shows its Source in a message box.
    ''' </summary>
    Private Function uiMstAsuransi_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstAsuransi_Temp.Clear()
        ' Closes any edit the currency manager still has open on the row that Clear just removed.
        Me.BindingContext(tbl_MstAsuransi_Temp).EndCurrentEdit()

        Try
            Me.BindingContext(tbl_MstAsuransi_Temp).AddNew()
            Me.BindingContext(tbl_MstAsuransi_Temp).EndCurrentEdit()
            tbl_MstAsuransi_Temp_Size = clsUtil.GetDataTableSize(tbl_MstAsuransi_Temp)
        Catch ex As Exception
            MessageBox.Show(ex.Source)
        End Try

    End Function

    ''' <summary>
    ''' Loads one page into the list grid. The page size comes from bnrow and the page number from
    ''' bnpage. When bnrow is not numeric, CInt throws and the message is shown. A page size of zero
    ''' or less leaves the list empty.
    ''' </summary>
    Private Function uiMstAsuransi_Retrieve() As Boolean
        ' Declaration
        Dim myRowCount As Integer
        Dim searchValue As String = ""
        Dim searchFrom As Integer = 0
        Dim dateFormat As String = ""
        Dim dateValue As String = ""
        Dim strCategories As String

        'initialization
        strCategories = CStr(cboCategories.SelectedItem())
        searchValue = dateValue
        tbl_MstAsuransi.Clear()
        Try
            Page = CInt(bnrow.Text)
            If Page > 0 Then
                searchValue = dateValue
                DataFillPage(tbl_MstAsuransi, "adm03MstAsuransi_Select", searchValue, CInt(bnpage.Text), Page, _CHANNEL)
                If tbl_MstAsuransi.Rows.Count > 0 Then
                    ' Every returned row carries the total match count in its "rows" column, so
                    ' reading it from the first row is enough. An empty page leaves the count at
                    ' 0.
                    myRowCount = CInt(tbl_MstAsuransi.Rows(0).Item("rows"))
                End If
                DgvMstAsuransi.DataSource = tbl_MstAsuransi
                ' Total pages is the count divided by the page size, rounded up. For example, 45
                ' rows with 10 per page gives a remainder of 5, so Floor(4.5)+1 = 5 pages, while
                ' 40 rows gives exactly 4.
                bntotalPages.Text = CStr(IIf(myRowCount Mod Page > 0, Math.Floor(myRowCount / Page) + 1, myRowCount / Page))
                FormatToolbarList()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves the edit record. Pending control values are committed first. If the table holds no
    ''' changes, only a message is shown. Otherwise the changed rows go to
    ''' wsDataset.uiMstAsuransi_Save, the temp table is rebuilt from the returned DataSet, and the
    ''' list table is updated to match. FormAfterSave receives SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Function uiMstAsuransi_Save() As Boolean
        Dim dbConn As New OleDbConnection(DSN) 'From Module
        Dim myMstAsuransiId As Object = New Object
        Dim filesize As Integer = 0
        Dim rowsaffected As Int32
        Dim objImage As Image
        Dim DataSet As New DataSet
        Dim R As DataRow
        Dim FormSaveResult As uiBase.FormSaveResult
        Dim FlagStatus As Int16
        Dim deMstAsuransiStat As DataRowState
        Dim delId As String
        Dim rowSucceed As Integer
        Dim strId As String
        Dim response As DialogResult
        Dim bolsave As Boolean
        Dim dtChangeMaster As DataTable
        Dim NewstrId As String
        Dim dbTrans As OleDbTransaction
        Dim dbComm As OleDbCommand
        Dim ID1 As Integer
        Dim bolstatserial As Boolean

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(myMstAsuransiId)

        Me.BindingContext(tbl_MstAsuransi_Temp).EndCurrentEdit()
        dtChangeMaster = tbl_MstAsuransi_Temp.GetChanges
        If dtChangeMaster IsNot Nothing Then
            Try
                ' The row state must be read before the table is cleared and merged, because
                ' AcceptChanges leaves the rebuilt row Unchanged and the Added-or-Modified choice
                ' below depends on it.
                deMstAsuransiStat = tbl_MstAsuransi_Temp.Rows(0).RowState
                myMstAsuransiId = tbl_MstAsuransi_Temp.Rows(0).Item("asuransi_id")
                If Not dtChangeMaster Is Nothing Then
                    DataSet.Tables.Add(dtChangeMaster)
                    ' The changes table is renamed so that the lookup by this name after the call
                    ' finds it.
                    DataSet.Tables(DataSet.Tables.Count - 1).TableName = "tbl_MstAsuransi_Temp"
                End If
                bolsave = wsDataset.uiMstAsuransi_Save(DataSet, CStr(myMstAsuransiId), UserName)
                If Not dtChangeMaster Is Nothing Then
                    tbl_MstAsuransi_Temp.Clear()
                    tbl_MstAsuransi_Temp.Merge(DataSet.Tables("tbl_MstAsuransi_Temp"))
                    ' Accepting makes the rebuilt record read as unchanged, so the next GetChanges
                    ' is Nothing until the user edits again.
                    tbl_MstAsuransi_Temp.AcceptChanges()
                End If
                If deMstAsuransiStat = DataRowState.Added Then
                    ' A new record is appended to the list and the list position is pushed to
                    ' Count, which the currency manager limits to the last row.
                    tbl_MstAsuransi.Merge(tbl_MstAsuransi_Temp)
                    Me.BindingContext(tbl_MstAsuransi).Position = Me.BindingContext(tbl_MstAsuransi).Count
                Else
                    If deMstAsuransiStat = DataRowState.Modified Then
                        ID1 = Me.BindingContext(tbl_MstAsuransi).Position
                        ' For an edited record, the old list row at the current binding position
                        ' is removed through DefaultView and the saved copy is merged in. The list
                        ' then points at its last row.
                        tbl_MstAsuransi.Rows.Remove(tbl_MstAsuransi.DefaultView(ID1).Row)
                        tbl_MstAsuransi.Merge(tbl_MstAsuransi_Temp)
                        Me.BindingContext(tbl_MstAsuransi).Position = Me.BindingContext(tbl_MstAsuransi).Count
                    End If
                End If

                FormSaveResult = uiBase.FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ' Any failure, including from the service call, is reported and FormAfterSave gets
                ' SaveError. The temp table keeps its unsaved changes.
                FormSaveResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            FormSaveResult = uiBase.FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        RaiseEvent FormAfterSave(myMstAsuransiId, FormSaveResult)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes objTbl through stored procedures inside the caller's transaction. Added rows go to
    ''' the insert command and Modified rows to the update command; there is no delete command.
    ''' Afterwards the first row's id is returned in trainingtype_id and the temp table is rebuilt
    ''' from objTbl.
    ''' </summary>
    Private Function uiMstAsuransi_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef trainingtype_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim dbCommIns As New OleDbCommand("emp_Mstgaji_Insert", dbConn)
        dbCommIns.CommandType = CommandType.StoredProcedure
        dbCommIns.Parameters.Add(New OleDbParameter("@trainingtype_id", OleDbType.VarWChar, 100, "trainingtype_id"))
        dbCommIns.Parameters.Add(New OleDbParameter("@trainingtype_name", OleDbType.VarWChar, 100, "trainingtype_name"))
        dbCommIns.Parameters.Add(New OleDbParameter("@trainingtype_description", OleDbType.VarWChar, 400, "trainingtype_description"))
        dbCommIns.Parameters.Add(New OleDbParameter("@trainingtype_category", OleDbType.VarWChar, 100, "trainingtype_category"))
        ' The create-by parameter has no source column; it is filled from UserName for every
        ' inserted row.
        dbCommIns.Parameters.Add(New OleDbParameter("@trainingtype_createby", OleDbType.VarWChar, 80))
        dbCommIns.Parameters.Add(New OleDbParameter("@trainingtype_createdate", OleDbType.DBTimeStamp, 4, "trainingtype_createdate"))
        dbCommIns.Parameters.Add(New OleDbParameter("@trainingtype_modifyby", OleDbType.VarWChar, 80, "trainingtype_modifyby"))
        dbCommIns.Parameters.Add(New OleDbParameter("@trainingtype_modifydate", OleDbType.DBTimeStamp, 4, "trainingtype_modifydate"))

        dbCommIns.Parameters("@trainingtype_createby").Value = UserName

        Dim dbCommUpd As New OleDbCommand("emp_Mstgaji_Update", dbConn)
        dbCommUpd.CommandType = CommandType.StoredProcedure
        dbCommUpd.Parameters.Add(New OleDbParameter("@trainingtype_id", OleDbType.VarWChar, 100, "trainingtype_id"))
        dbCommUpd.Parameters.Add(New OleDbParameter("@trainingtype_name", OleDbType.VarWChar, 100, "trainingtype_name"))
        dbCommUpd.Parameters.Add(New OleDbParameter("@trainingtype_description", OleDbType.VarWChar, 400, "trainingtype_description"))
        dbCommUpd.Parameters.Add(New OleDbParameter("@trainingtype_category", OleDbType.VarWChar, 100, "trainingtype_category"))
        dbCommUpd.Parameters.Add(New OleDbParameter("@trainingtype_createby", OleDbType.VarWChar, 80, "trainingtype_createby"))
        dbCommUpd.Parameters.Add(New OleDbParameter("@trainingtype_createdate", OleDbType.DBTimeStamp, 4, "trainingtype_createdate"))
        ' Likewise, modify-by on update always takes the current UserName instead of a row value.
        dbCommUpd.Parameters.Add(New OleDbParameter("@trainingtype_modifyby", OleDbType.VarWChar, 80))
        dbCommUpd.Parameters.Add(New OleDbParameter("@trainingtype_modifydate", OleDbType.DBTimeStamp, 4, "trainingtype_modifydate"))

        dbCommUpd.Parameters("@trainingtype_modifyby").Value = UserName

        dbCommIns.Transaction = dbTrans
        dbCommUpd.Transaction = dbTrans

        Dim da As New OleDbDataAdapter()
        da.UpdateCommand = dbCommUpd
        da.InsertCommand = dbCommIns

        Try
            da.Update(objTbl)
            trainingtype_id = objTbl.Rows(0).Item("trainingtype_id")
            tbl_MstAsuransi_Temp.Clear()
            tbl_MstAsuransi_Temp.Merge(objTbl)
        Catch ex As OleDbException
            ' Both catch blocks rethrow with this routine's name added, so the caller's message
            ' box shows where the save failed.
            Throw New Exception("Error Saving Data at Me.uiMstAsuransi_SaveMaster(tbl_MstAsuransi_Temp_Changes)" & vbCrLf & "OLE DB Error: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstAsuransi_SaveMaster(tbl_MstAsuransi_Temp_Changes)" & vbCrLf & ex.Message)
        End Try
        Return (True)
    End Function


    Private Function uiMstAsuransi_Print() As Boolean

    End Function

    ''' <summary>
    ''' Deletes the current grid row after a Yes/No confirmation. Nothing happens when the grid has
    ''' no current row. The before and after events are raised whether or not the row was deleted,
    ''' with an id object that is never filled.
    ''' </summary>
    Private Function uiMstAsuransi_Delete() As Boolean
        Dim response As String = ""
        Dim id As Object = New Object

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(id)

        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstAsuransi.CurrentRow Is Nothing Then
            response = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If response = vbYes Then
                uiMstAsuransi_DeleteRow(DgvMstAsuransi.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(id)
        Me.Cursor = Cursors.Arrow
    End Function


    ''' <summary>
    ''' Deletes the record on the server and then picks which row to show next. The grid row index
    ''' matches the DefaultView index, because the grid is bound to tbl_MstAsuransi. If the service
    ''' call throws, the error is shown and the list is left unchanged.
    ''' </summary>
    Private Function uiMstAsuransi_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim delId As String
        Dim rowToBeOpen As Integer
        delId = DgvMstAsuransi.Rows(rowIndex).Cells("asuransi_id").Value
        Try
            wsDataset.uiMstAsuransi_DeleteRow(delId)
            ' The first and last rows open their neighbour before removal, while the neighbour's
            ' grid index is still valid. A middle row is removed first, so the next row slides
            ' into the same index: deleting index 2 of 5 opens the row that was index 3.
            If DgvMstAsuransi.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    rowToBeOpen = rowIndex + 1
                    uiMstAsuransi_OpenRow(rowToBeOpen)
                    tbl_MstAsuransi.Rows.Remove(tbl_MstAsuransi.DefaultView(rowIndex).Row)
                Else
                    If rowIndex = DgvMstAsuransi.Rows.Count - 1 Then
                        rowToBeOpen = rowIndex - 1
                        uiMstAsuransi_OpenRow(rowToBeOpen)
                        tbl_MstAsuransi.Rows.Remove(tbl_MstAsuransi.DefaultView(rowIndex).Row)
                    Else
                        tbl_MstAsuransi.Rows.Remove(tbl_MstAsuransi.DefaultView(rowIndex).Row)
                        uiMstAsuransi_OpenRow(rowIndex)
                    End If
                End If
            Else
                ' When the deleted row was the only one, there is no neighbour to open, so the
                ' edit record is just emptied.
                tbl_MstAsuransi_Temp.Clear()
                tbl_MstAsuransi.Rows.Remove(tbl_MstAsuransi.DefaultView(rowIndex).Row)
            End If
        Catch ex As OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Opens the record behind the given grid row into the data tab. The loading indicator is
    ''' visible during the fetch and hidden in Finally. Errors are shown, not rethrown, and the
    ''' routine returns True in every case.
    ''' </summary>
    Private Function uiMstAsuransi_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim myMstAsuransiId As String
        Dim dbConn As New OleDbConnection(DSN) 'From Module
        myMstAsuransiId = DgvMstAsuransi.Rows(rowIndex).Cells("asuransi_id").Value
        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeOpenRow(myMstAsuransiId)
        fLoadingIndicator.Show()

        Try
            uiMstAsuransi_OpenRowMaster(myMstAsuransiId, dbConn)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Asuransi: uiMstAsuransi_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(myMstAsuransiId)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function
    Private Function uiMstPkp_RowDetilAdd() As Boolean

    End Function
    Private Function uiMstPkp_RowDetilDelete() As Boolean

    End Function

    ''' <summary>
    ''' Moves to the first list row. A save prompt is shown only on the data tab and only when
    ''' DATA_ISLOCKED is False; on the list tab the move happens at once. Cancel or a failed save
    ''' keeps the current row, and an empty grid does nothing.
    ''' </summary>
    Private Function uiMstAsuransi_First() As Boolean
        Dim strConfirmSaveBeforeMove As String
        Dim ConfirmSaveBeforeMove As Boolean
        Dim intTab As Integer
        strConfirmSaveBeforeMove = "Data has been changed. " & vbCrLf & _
                                   "Save data changes before move to first record ?"
        intTab = ftabMain.SelectedIndex
        If DgvMstAsuransi.Rows.Count > 0 Then
            If intTab = 1 Then
                If DATA_ISLOCKED = True Then
                    ConfirmSaveBeforeMove = True
                Else
                    ConfirmSaveBeforeMove = uiMstAsuransi_ConfirmSaveBeforeMove(strConfirmSaveBeforeMove)
                End If
            Else
                ConfirmSaveBeforeMove = True
            End If
            If ConfirmSaveBeforeMove Then
                ' Setting the current cell to column 1 of the target row moves the grid's current
                ' row. RefreshPosition then loads that row if the data tab is showing.
                DgvMstAsuransi.CurrentCell = DgvMstAsuransi.Item(1, 0)
                uiMstAsuransi_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstAsuransi_Prev() As Boolean
        Dim strConfirmSaveBeforeMove As String
        Dim ConfirmSaveBeforeMove As Boolean
        Dim intTab As Integer
        strConfirmSaveBeforeMove = "Data has been changed. " & vbCrLf & _
                                   "Save data changes before move to previous record ?"
        intTab = ftabMain.SelectedIndex
        If DgvMstAsuransi.Rows.Count > 0 Then
            If intTab = 1 Then
                If DATA_ISLOCKED = True Then
                    ConfirmSaveBeforeMove = True
                Else
                    ConfirmSaveBeforeMove = uiMstAsuransi_ConfirmSaveBeforeMove(strConfirmSaveBeforeMove)
                End If
            Else
                ConfirmSaveBeforeMove = True
            End If
            If ConfirmSaveBeforeMove Then
                ' Already on the first row means there is nothing to move to, so the call ends
                ' quietly.
                If DgvMstAsuransi.CurrentCell.RowIndex > 0 Then
                    DgvMstAsuransi.CurrentCell = DgvMstAsuransi.Item(1, DgvMstAsuransi.CurrentCell.RowIndex - 1)
                    uiMstAsuransi_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstAsuransi_Next() As Boolean
        Dim strConfirmSaveBeforeMove As String
        Dim ConfirmSaveBeforeMove As Boolean
        Dim intTab As Integer
        strConfirmSaveBeforeMove = "Data has been changed. " & vbCrLf & _
                                   "Save data changes before move to next record ?"
        intTab = ftabMain.SelectedIndex
        If DgvMstAsuransi.Rows.Count > 0 Then
            If intTab = 1 Then
                If DATA_ISLOCKED = True Then
                    ConfirmSaveBeforeMove = True
                Else
                    ConfirmSaveBeforeMove = uiMstAsuransi_ConfirmSaveBeforeMove(strConfirmSaveBeforeMove)
                End If
            Else
                ConfirmSaveBeforeMove = True
            End If
            If ConfirmSaveBeforeMove Then
                ' Stops at the last row in the same way.
                If DgvMstAsuransi.CurrentCell.RowIndex < DgvMstAsuransi.Rows.Count - 1 Then
                    DgvMstAsuransi.CurrentCell = DgvMstAsuransi.Item(1, DgvMstAsuransi.CurrentCell.RowIndex + 1)
                    uiMstAsuransi_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstAsuransi_Last() As Boolean
        Dim strConfirmSaveBeforeMove As String
        Dim ConfirmSaveBeforeMove As Boolean
        Dim intTab As Integer
        strConfirmSaveBeforeMove = "Data has been changed. " & vbCrLf & _
                                   "Save data changes before move to last record ?"
        intTab = ftabMain.SelectedIndex
        If DgvMstAsuransi.Rows.Count > 0 Then
            If intTab = 1 Then
                If DATA_ISLOCKED = True Then
                    ConfirmSaveBeforeMove = True
                Else
                    ConfirmSaveBeforeMove = uiMstAsuransi_ConfirmSaveBeforeMove(strConfirmSaveBeforeMove)
                End If
            Else
                ConfirmSaveBeforeMove = True
            End If
            If ConfirmSaveBeforeMove Then
                DgvMstAsuransi.CurrentCell = DgvMstAsuransi.Item(1, DgvMstAsuransi.Rows.Count - 1)
                uiMstAsuransi_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloads the edit record from the grid's current row, but only on the data tab. On the list
    ''' tab, moving the selection is enough.
    ''' </summary>
    Private Function uiMstAsuransi_RefreshPosition() As Boolean
        Dim intTab As Integer
        intTab = ftabMain.SelectedIndex
        If intTab = 1 Then
            uiMstAsuransi_OpenRow(DgvMstAsuransi.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Decides whether a move may go ahead, returning True to proceed and False to stay. Unchanged
    ''' data passes with no prompt. Otherwise Yes saves the record as uiMstAsuransi_Save does, No
    ''' lets the move proceed with the edits still in the temp table, and Cancel or a failed save
    ''' blocks it. A typed-in new record stays Added, not Modified, so only the size comparison
    ''' reveals that edit.
    ''' </summary>
    Private Function uiMstAsuransi_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim strFilter As String
        Dim strError As String
        Dim FlagStatus As Integer = 0
        Dim deMstAsuransiStat As DataRowState
        Dim changes As Integer
        Dim response As DialogResult
        Dim FormSaveResult As uiBase.FormSaveResult
        Dim bolDelItem As Boolean
        Dim saveSuccess As Boolean
        Dim dtChangeMaster As DataTable
        Dim id As Object = New Object
        Dim bolSave As Boolean = True
        Dim bolChange As Boolean = False

        'get data from all controls
        Me.BindingContext(tbl_MstAsuransi_Temp).EndCurrentEdit()

        ' An equal size and no modified row are taken to mean nothing was edited, and the move
        ' goes ahead with no prompt.
        If clsUtil.GetDataTableSize(tbl_MstAsuransi_Temp) = tbl_MstAsuransi_Temp_Size And tbl_MstAsuransi_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            bolChange = False
            Return True
        Else
            bolChange = True
        End If


        If DgvMstAsuransi.CurrentCell Is Nothing = False Or bolChange = True Then
            'get data from data bindings

            Me.BindingContext(tbl_MstAsuransi_Temp).EndCurrentEdit()

            dtChangeMaster = tbl_MstAsuransi_Temp.GetChanges()
            DgvMstPkpdetail.EndEdit()
            ' The size may differ even though GetChanges finds nothing; that case also lets the
            ' move proceed without a prompt.
            If dtChangeMaster IsNot Nothing Then
                response = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case response
                    Case DialogResult.Yes
                        RaiseEvent FormBeforeSave(id)
                        'check data
                        '--------------------------PRIVATE FUNCTION---------------------------
                        dbConn.Open()
                        ' The transaction on dbConn is committed after the service call and rolled
                        ' back if any step throws. The service call itself is not given this
                        ' connection.
                        dbTrans = dbConn.BeginTransaction()
                        Try
                            deMstAsuransiStat = tbl_MstAsuransi_Temp.Rows(0).RowState
                            id = tbl_MstAsuransi_Temp.Rows(0).Item("asuransi_id")

                            If Not dtChangeMaster Is Nothing Then
                                Dim dsSave As New DataSet
                                dsSave.Tables.Add(dtChangeMaster)
                                dtChangeMaster.TableName = "tbl_MstAsuransi_Temp"
                                wsDataset.uiMstAsuransi_Save(dsSave, CStr(id), UserName)
                                tbl_MstAsuransi_Temp.Clear()
                                tbl_MstAsuransi_Temp.Merge(dsSave.Tables("tbl_MstAsuransi_Temp"))
                                tbl_MstAsuransi_Temp.AcceptChanges()
                            End If

                            dbTrans.Commit()
                            'put_value_backto_datatable
                            Dim ID1 As Integer
                            ' Copies the saved record into the list the same way
                            ' uiMstAsuransi_Save does, choosing by the row state read before the
                            ' table was rebuilt.
                            If deMstAsuransiStat = DataRowState.Added Then
                                tbl_MstAsuransi.Merge(tbl_MstAsuransi_Temp)
                                Me.BindingContext(tbl_MstAsuransi).Position = Me.BindingContext(tbl_MstAsuransi).Count
                            Else
                                If deMstAsuransiStat = DataRowState.Modified Then
                                    ID1 = Me.BindingContext(tbl_MstAsuransi).Position
                                    tbl_MstAsuransi.Rows.Remove(tbl_MstAsuransi.DefaultView(ID1).Row)
                                    tbl_MstAsuransi.Merge(tbl_MstAsuransi_Temp)
                                    Me.BindingContext(tbl_MstAsuransi).Position = Me.BindingContext(tbl_MstAsuransi).Count
                                End If
                            End If

                            FormSaveResult = uiBase.FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            bolSave = True

                        Catch ex As Exception
                            dbTrans.Rollback()
                            FormSaveResult = uiBase.FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' A failed save returns False, so the caller cancels its move or tab
                            ' switch.
                            bolSave = False
                        Finally
                            dbConn.Close()
                        End Try
                        'close connection
                        '-----------------------------------------------------------------------
                        RaiseEvent FormAfterSave(id, FormSaveResult)
                    Case DialogResult.No
                        bolSave = True
                    Case DialogResult.Cancel
                        bolSave = False
                End Select
            Else
                bolSave = True
            End If
        End If
        Return bolSave
    End Function

    ''' <summary>
    ''' Returns True to block btnSave_Click. Any exception inside its check block is shown as a
    ''' warning and counts as an error.
    ''' </summary>
    Private Function uiMstAsuransi_FormError() As Boolean

        Try
            Dim strMsgError As String = ""
            Dim errorFound As Boolean = False

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False

    End Function

    ''' <summary>
    ''' Sets up the form. Host parameters are read when a Browser is present. Lookup tables, the
    ''' page-size setting and the grid combo columns are loaded only when hosted as "MainControl" in
    ''' a browser, or when running standalone outside TransBrowser. Bindings are reset and rebuilt
    ''' before NewData, so the blank record appears in the controls. The toolbar starts in the
    ''' list-tab state.
    ''' </summary>
    Private Sub uiMstAsuransi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mycoll As New Collection
        'Initialization
        objFormError.Clear()
        'Ambil  dari Config/Webconfig/Global/Session
        If Not Browser Is Nothing Then
            mycoll = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(mycoll, "PROGID")
            _SESSIONID = GetValueFromParameter(mycoll, "SESSIONID")
            _Company = GetValueFromParameter(mycoll, "Company")
            _Company_CANBE_CHANGED = GetBolValueFromParameter(mycoll, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(mycoll, "Company_CANBE_BROWSED")
        End If
        DgvMstAsuransi.DataSource = tbl_MstAsuransi


        ' The same host test gates three blocks. And and Or here evaluate both sides, which does
        ' not change the result of this test.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
                  (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            MergeProgramSetting(_PROGID)
            '--------TAMBAH----------------------------------------------------------
            DataFillFromCache(tbl_MstEmployee_grade, "gc_Mstgrade_SelectComboDefault", "", "") 'TAMBAH
            ' Filling the combo before BindingStart binds SelectedValue lets the bound grade_id
            ' find its matching item.
            ComboLink(obj_Grade_id, "grade_id", "grade_name", tbl_MstEmployee_grade, True)
            ' Only general rows whose general_type is 'Gender' are loaded as gender choices.
            DataFillFromCache(tbl_MstEmployee_gender, "gcMstGeneral_SelectWS", "general_type = 'Gender'", "") 'TAMBAH
            DataFillFromCache(tbl_grade, "gc_Mstgrade_SelectComboDefault", "", "")
            DataFillFromCache(tbl_MstEmployee_ptkp, "gc_Mstptkp_SelectComboDefault", "", "") 'TAMBAH
            ComboLink(obj_Ptkp_id, "ptkp_id", "ptkp_name", tbl_MstEmployee_ptkp, True)
            DataFillFromCache(tbl_ptkp, "gc_Mstptkp_SelectComboDefault", "", "")
        End If
        wsDataset.Url = ServiceUrl
        FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
                  (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            Page = CInt(GetSetting("page"))
        End If
        ' Shows the page size in bnrow, where Retrieve reads it back.
        bnrow.Text = CStr(Page)
        InitLayoutUI()
        BindingStop()
        BindingStart()
        uiMstAsuransi_NewData()


        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True


        ' Company search controls are enabled only when the host parameters allow it.
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
            (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' The grid combo columns map stored ids to display names from their own lookup tables.
            ' Gender maps general_name to itself.
            CreateDataGridViewComboBinding(DgvMstAsuransi, "grade_id", "grade_id", "grade_name", tbl_grade)
            CreateDataGridViewComboBinding(DgvMstAsuransi, "employee_gender", "general_name", "general_name", tbl_MstEmployee_gender)
            CreateDataGridViewComboBinding(DgvMstAsuransi, "ptkp_id", "ptkp_id", "ptkp_name", tbl_ptkp)

        End If
    End Sub

    ''' <summary>
    ''' Switches toolbar buttons and tab colours to match the tab now shown. Entering the data tab
    ''' opens the grid's current row, or a blank record when there is none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0 'LIST
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1 'DATA
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                If Not DgvMstAsuransi.CurrentRow Is Nothing Then
                    uiMstAsuransi_OpenRow(DgvMstAsuransi.CurrentRow.Index)
                Else
                    uiMstAsuransi_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' When SelectedIndex reads 0 here, runs the save prompt and cancels the tab change if the user
    ''' picks Cancel or the save fails.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim strConfirmSaveBeforeMove As String
        Dim ConfirmSaveBeforeMove As Boolean
        Select Case ftabMain.SelectedIndex
            Case 0 'LIST
                strConfirmSaveBeforeMove = "Data has been changed. " & vbCrLf & _
                                           "Save data changes ?"
                ConfirmSaveBeforeMove = uiMstAsuransi_ConfirmSaveBeforeMove(strConfirmSaveBeforeMove)
                If ConfirmSaveBeforeMove = False Then
                    e.Cancel = True
                End If
            Case 1 'DATA
        End Select
    End Sub
    ''' <summary>
    ''' A double-click on a real cell (not a header, which has index -1) switches to the data tab,
    ''' and SelectedIndexChanged then opens that row.
    ''' </summary>
    Private Sub DgvMstPkp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstAsuransi.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not DgvMstAsuransi.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Fetches one record on a worker thread while keeping the UI responsive. finish is cleared
    ''' before the thread starts so the loop waits for receiveThread. The loop pumps messages with
    ''' DoEvents and sleeps 10 ms between checks. When worker reports failure, an exception is
    ''' thrown for OpenRow to show. Otherwise the temp table is rebuilt, accepted and re-measured
    ''' for the change check.
    ''' </summary>
    Private Function uiMstAsuransi_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDbConnection) As Boolean
        mdataset = New DataSet
        finish = False
        ' The form passes itself to the thread class, which is how the worker reaches
        ' receiveThread.
        objThreadClass = New clsThread_OpenRowasuransi(id, mdataset, ServiceUrl, Me, proxy, proxyip, proxyport, UserName, UserNameweb, UserPassword)
        objNewThread = New Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        While Not finish
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        If Not worker Then
            Throw New Exception("Cannot open record " & id)
        End If
        tbl_MstAsuransi_Temp.Clear()
        ' Accepting the merged row makes a freshly opened record count as unchanged.
        tbl_MstAsuransi_Temp.Merge(mdataset.Tables("tbl_MstAsuransi_Temp"))
        tbl_MstAsuransi_Temp.AcceptChanges()
        tbl_MstAsuransi_Temp_Size = clsUtil.GetDataTableSize(tbl_MstAsuransi_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Callback for the open-row worker. It stores the fetched DataSet, the done flag that the wait
    ''' loop in OpenRowMaster polls, and the success flag checked after the loop ends.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    ''' <summary>
    ''' Sets the page navigator's buttons for the current page. Page 0 is shown as 1. Next and Last
    ''' are disabled on the last page, and Previous and First are disabled on page 1. With 5 pages,
    ''' page 5 leaves only Previous and First enabled.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True
        If bnList.Items.Item("bnpage").Text = 0 Then
            bnList.Items.Item("bnpage").Text() = 1
        End If


        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False

        End If
    End Function

    ''' <summary>
    ''' Advances one page and reloads. The button is disabled while loading to block repeat clicks
    ''' and is re-enabled in Finally, which also runs on the early exit at the last page. Errors are
    ''' swallowed.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False

        Try

            If Not CInt(bnpage.Text) < CInt(bntotalPages.Text) Then Exit Sub

            bnpage.Text = CInt(bnpage.Text) + 1
            uiMstAsuransi_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveNextItem.Enabled = True

        End Try

    End Sub

    ''' <summary>
    ''' Goes back one page. On page 1 it exits early, and Finally still re-enables the button.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try

            If Not CInt(bnpage.Text) > 1 Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) - 1
            uiMstAsuransi_Retrieve()

        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps straight to the page count shown in bntotalPages and reloads.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstAsuransi_Retrieve()

        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Returns to page 1 and reloads.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            uiMstAsuransi_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current page size.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        uiMstAsuransi_Retrieve()
    End Sub

    Private Sub DgvMstTraining_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstAsuransi.CellContentClick

    End Sub

    ''' <summary>
    ''' Enter fills the monthly field with the yearly amount divided by 12 and moves focus on. For
    ''' example, 1,200,000 becomes 100,000.00. CDbl reads the text in the current culture and throws
    ''' on empty or non-numeric text. Because "#,###.00" has no leading zero, 6 gives ".50".
    ''' </summary>
    Private Sub obj_Asuransi_pokok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Asuransi_pokok.KeyDown

        If e.KeyCode = Keys.Enter Then
            obj_Asuransi_bln.Text = Format(CDbl(obj_Asuransi_pokok.Text) / 12, "#,###.00")
            obj_Pa_pokok.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Repeats the monthly calculation whenever the field is left by any means, not only by Enter.
    ''' </summary>
    Private Sub obj_Asuransi_pokok_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Asuransi_pokok.Validated
        obj_Asuransi_bln.Text = Format(CDbl(obj_Asuransi_pokok.Text) / 12, "#,###.00")

    End Sub

    ''' <summary>
    ''' Same yearly-to-monthly split for the PA amount. Enter then moves focus to the TL amount.
    ''' </summary>
    Private Sub obj_Pa_pokok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Pa_pokok.KeyDown

        If e.KeyCode = Keys.Enter Then
            obj_Pa_bln.Text = Format(CDbl(obj_Pa_pokok.Text) / 12, "#,###.00")
            obj_Tl_pokok.Focus()
        End If
    End Sub

    Private Sub obj_Pa_pokok_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Pa_pokok.Validated
        obj_Pa_bln.Text = Format(CDbl(obj_Pa_pokok.Text) / 12, "#,###.00")

    End Sub

    ''' <summary>
    ''' Same split for the TL amount. Enter then moves focus to the TL monthly field itself.
    ''' </summary>
    Private Sub obj_Tl_pokok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Tl_pokok.KeyDown
        If e.KeyCode = Keys.Enter Then
            obj_Tl_bln.Text = Format(CDbl(obj_Tl_pokok.Text) / 12, "#,###.00")
            obj_Tl_bln.Focus()
        End If
    End Sub

    Private Sub obj_Tl_pokok_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Tl_pokok.Validated
        obj_Tl_bln.Text = Format(CDbl(obj_Tl_pokok.Text) / 12, "#,###.00")

    End Sub

    ''' <summary>
    ''' Handling DataError with an empty body keeps the grid from showing its default error dialog,
    ''' for example when a combo cell's value has no match in its lookup table.
    ''' </summary>
    Private Sub DgvMstAsuransi_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstAsuransi.DataError

    End Sub
End Class
