''' <summary>
''' Maintains master records, each with a numbered detail list, through two tabs: a paged,
''' filterable list grid and an edit tab whose text boxes are bound to a one-row buffer. Opening a
''' row fetches the header on a worker thread while the UI thread polls a shared flag, then fetches
''' the detail lines from the web service. A save sends only the changed header and detail rows to
''' the service and merges the saved header back into the list page. Before a record move, or when
''' the edit tab is left, the buffer is compared with a size snapshot taken on new or open, and the
''' user is offered a save. The toolbar overrides route to these methods and show a wait cursor
''' around each one.
''' </summary>
Public Class uiRenroVex
    Inherits uiBase
#Region "declaration"
    '===============
    '1. FORM CAPTION
    '===============
    Const mUiName As String = "Master Pasal"

    '======================
    '2. AUTOMATIC SAVE MODE
    '======================
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    '============
    '3. UI EVENTS
    '============
    Private Event FormBeforeOpenRow(ByRef id As Object)
    ''' <summary>
    ''' Raised at the start and end of open, save, new and delete; the ByRef id lets a handler
    ''' replace the raising method's local id before that method continues.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    '==============================
    '4. ADITIONAL FUNCTIONAL VARIABLE
    '==============================

    'Variable for filter
    Private FILTER_QUERY_MODE As Boolean

    'Variable for locked if data has been closed
    Private DATA_ISLOCKED As Boolean

    'SISTEM DECLARATION HERE(Be carefull on process !!!)
    'For information only, don't remove DONT REMOVE !!!!
    'DECLARE VARIABLE TABLE DATA
    'DONT REMOVE !!!

    Dim objFormError As New ErrorProvider

    ''' <summary>
    ''' Size snapshots of the edit buffer and the detail table, taken with clsUtil.GetDataTableSize
    ''' when a record is created or opened; uiRenroVex_ConfirmSaveBeforeMove compares the buffer
    ''' with its snapshot to decide whether to prompt.
    ''' </summary>
    Dim tbl_RenroVex_Temp_Size As Long
    Dim tbl_RenroVexdetil_Size As Long

    ''' <summary>
    ''' tbl_RenroVex holds one page of the list. tbl_RenroVex_Temp is the single-row edit buffer
    ''' bound to the text boxes. tbl_RenroVexdetil holds the numbered lines of the open record.
    ''' </summary>
    Dim tbl_RenroVex As DataTable = clsDataset.CreateTblRenroVex()
    Dim tbl_RenroVex_Temp As DataTable = clsDataset.CreateTblRenroVex()
    Dim tbl_RenroVexdetil As DataTable = clsDataset.CreateTblRenroVexdetil()
    Dim tbl_Mstkkuwt As New DataTable

    ''' <summary>
    ''' Service proxy used for save, delete and detail loading; its Url is set from ServiceUrl in
    ''' the Load handler before any call.
    ''' </summary>
    Friend wsDataset As New RENROVEX.wspasal.wspasal
    ''' <summary>
    ''' Shown during uiRenroVex_OpenRow and hidden in that method's Finally block, so it disappears
    ''' even when loading fails.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Rows per page. It is filled from the "page" setting in Load, shown in bnrow, and read back
    ''' from bnrow on each retrieve; a value of 0 or less makes the retrieve load nothing.
    ''' </summary>
    Friend Page As Integer

    Dim bolcancelnewdialog As Boolean = True
    Dim bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker handoff state: uiRenroVex_OpenRowMaster starts objNewThread and waits until finish is
    ''' True, and receiveThread is the method in this class that sets mdataset, finish and worker.
    ''' </summary>
    Dim objThreadClass As clsThread_Openpasal
    Dim objNewThread As Threading.Thread
    Dim mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False

    ''' <summary>
    ''' These take values from the host's parameter collection in the Load handler only when Browser
    ''' is set; otherwise the defaults stay. The two flags enable the company search controls.
    ''' </summary>
    Dim _PROGID As String = ""
    Dim _SESSIONID As String = ""
    Dim _Company As String = "Example Company"
    Dim _CHANNEL As String = "HR"
    Dim _Company_CANBE_CHANGED As Boolean = False
    Dim _Company_CANBE_BROWSED As Boolean = False

#End Region
    ''' <summary>
    ''' Toggles the search panel and keeps the toolbar button's checked state and FILTER_QUERY_MODE
    ''' in step with its visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean

        PnlDfSearch.Visible = Not (PnlDfSearch.Visible)

        If (PnlDfSearch.Visible) Then
            Me.FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            Me.FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function
    Public Overrides Function btnNew_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        ' Selecting tab 1 from the list raises SelectedIndexChanged, which opens the current row
        ' or starts a new one before uiRenrovex_NewData below replaces it, so no save prompt is
        ' needed on this path.
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        Else
            Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
            Dim bolContinue As Boolean = Me.uiRenroVex_ConfirmSaveBeforeMove(msg)

            ' On the edit tab, a Cancel answer or a failed save aborts the new record and restores
            ' the cursor.
            If (bolContinue = False) Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        Me.uiRenrovex_NewData()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNew_Click()
    End Function
    Public Overrides Function btnLoad_Click() As Boolean

        ' Reloads the current list page with the filter built from the search panel.
        Me.Cursor = Cursors.WaitCursor
        Me.uiRenroVex_Retrieve()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()
    End Function
    Public Overrides Function btnSave_Click() As Boolean
        ' A True result from uiRenroVex_FormError stops the save.
        If Me.uiRenroVex_FormError = True Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The validation check above must pass before this runs; the save method shows its own
        ' result messages.
        Me.uiRenroVex_Save()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.uiRenroVex_Print(True)
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrint_Click()
    End Function
    ''' <summary>
    ''' Deletion acts on the list grid's current row, on either tab.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        If Me.uiRenroVex_FormError = True Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor
        Me.uiRenroVex_Delete()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnDel_Click()
    End Function
    Public Overrides Function btnRowAdd_Click() As Boolean

        ' The row buttons act on the detail grid of the edit tab and are enabled only while tab 1
        ' is active.
        Me.Cursor = Cursors.WaitCursor
        Me.uiPasal_RowDetilAdd()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnRowDel_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.uiRenroVex_RowDetilDelete()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnFirst_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.uiRenroVex_First()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.uiRenroVex_Prev()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.uiRenroVex_Next()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor
        Me.uiRenroVex_Last()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLast_Click()
    End Function

#Region "Formating Datagrid Format"
    ' Management DGV Master Field Format mst_Pkp ---------------------------------------------
    Private Function FormatDgvRenroVex(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_modifyby", "pasal_modifyby", "pasal_modifyby", 100)

        ' Columns are rebuilt from scratch on each call. With AutoGenerateColumns off, only these
        ' columns appear even if the bound table holds more.
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() {
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_id", "ID", "pasal_id", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_name", "Nama Pasal", "pasal_name", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_huruf", "Huruf", "pasal_huruf", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_descr", "Descr", "pasal_descr", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_createdate", "pasal_createdate", "pasal_createdate", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_createby", "pasal_createby", "pasal_createby", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_modifydate", "pasal_modifydate", "pasal_modifydate", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_modifyby", "pasal_modifyby", "pasal_modifyby", 100)
                                })

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        ' The list is read only with full-row selection. Editing happens in the bound text boxes,
        ' and the index of the selected row drives open, delete and navigation.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function
    Private Function FormatDgvRenroVexdetil(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_modifydate", "pasal_modifydate", "pasal_modifydate", 100)
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() {
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_id", "ID", "pasal_id", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_line", "Line", "pasal_line", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_description", "Description", "pasal_description", 400),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_createby", "Createby", "pasal_createby", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_createdate", "Createdate", "pasal_createdate", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_modifyby", "Modifyby", "pasal_modifyby", 100),
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pasal_modifydate", "Modifydate", "pasal_modifydate", 100)
                                })


        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' Columns are looked up by name, so these names must match the names given to the columns
        ' above; only the line and description columns stay visible.
        objDgv.Columns("pasal_id").Visible = False
        objDgv.Columns("pasal_createby").Visible = False
        objDgv.Columns("pasal_createdate").Visible = False
        objDgv.Columns("pasal_modifyby").Visible = False
        objDgv.Columns("pasal_modifydate").Visible = False


    End Function
#End Region
#Region "Bindingstart, Bindingstop and Management Layout "
    ' Initialize Layout Sistem Description  -------------------------------------------------
    Private Function InitLayoutUI() As Boolean
        ' Each AnchorStyles value is a separate bit, so adding them gives the same set as
        ' combining them with Or: the tab control stretches with all four form edges.
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left

        Me.ftabMain.TabPages(1).BackColor = System.Drawing.Color.Gainsboro
        ' The search panel starts hidden and docked at the top; btnQuery_Click toggles it.
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Visible = False
        Me.PnlDfMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvPasal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormatDgvRenroVex(Me.DgvPasal)
        Me.FormatDgvRenroVexdetil(Me.Dgvpasaldetil)
        Me.ToolStripSeparator4.Visible = False
    End Function
    'Bindingstop Data Management Transaksi -------------------------------------------------
    Private Function BindingStop() As Boolean
        ' Cleared before BindingStart, because adding a second binding to the same Text property
        ' raises an exception.
        obj_Pasal_id.DataBindings.Clear()
        obj_Pasal_name.DataBindings.Clear()
        obj_Pasal_huruf.DataBindings.Clear()
        obj_Pasal_descr.DataBindings.Clear()
        obj_Pasal_createdate.DataBindings.Clear()
        obj_Pasal_createby.DataBindings.Clear()
        obj_Pasal_modifydate.DataBindings.Clear()
        obj_Pasal_modifyby.DataBindings.Clear()

        Return True

    End Function
    ' Bindingstart Data Management Transaksi -------------------------------------------------
    Private Function BindingStart() As Boolean
        ' Binding to the table directly makes these controls share the CurrencyManager from
        ' BindingContext(tbl_RenroVex_Temp). The EndCurrentEdit calls in new, save and confirm
        ' therefore push typed text into the buffer row.
        obj_Pasal_id.DataBindings.Add(New Binding("Text", Me.tbl_RenroVex_Temp, "pasal_id"))
        obj_Pasal_name.DataBindings.Add(New Binding("Text", Me.tbl_RenroVex_Temp, "pasal_name"))
        obj_Pasal_huruf.DataBindings.Add(New Binding("Text", Me.tbl_RenroVex_Temp, "pasal_huruf"))
        obj_Pasal_descr.DataBindings.Add(New Binding("Text", Me.tbl_RenroVex_Temp, "pasal_descr"))
        obj_Pasal_createdate.DataBindings.Add(New Binding("Text", Me.tbl_RenroVex_Temp, "pasal_createdate"))
        obj_Pasal_createby.DataBindings.Add(New Binding("Text", Me.tbl_RenroVex_Temp, "pasal_createby"))
        obj_Pasal_modifydate.DataBindings.Add(New Binding("Text", Me.tbl_RenroVex_Temp, "pasal_modifydate"))
        obj_Pasal_modifyby.DataBindings.Add(New Binding("Text", Me.tbl_RenroVex_Temp, "pasal_modifyby"))
        Return True
    End Function
#End Region
#Region "MethodHandler"

#Region "Management -- Control Record"
    'New Data Management Master Pasal -----------------------------------------
    Private Function uiRenrovex_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        ' Clearing first makes the row added below Rows(0), which save and
        ' uiRenroVex_ConfirmSaveBeforeMove both read.
        Me.tbl_RenroVex_Temp.Clear()
        Me.tbl_RenroVexdetil.Clear()
        ' A fresh table replaces whatever uiRenroVex_OpenRowDetil last installed, so the column
        ' settings below apply only to detail tables made here.
        Me.tbl_RenroVexdetil = clsDataset.CreateTblRenroVexdetil()
        ' New lines carry pasal_id 0 until the save stamps them with the header's id.
        Me.tbl_RenroVexdetil.Columns("pasal_id").DefaultValue = 0
        Me.tbl_RenroVexdetil.Columns("pasal_line").DefaultValue = System.DBNull.Value
        ' pasal_line counts 10, 20, 30 and so on for lines added to this table: the first AddNew
        ' gets 10 and the second gets 20.
        Me.tbl_RenroVexdetil.Columns("pasal_line").AutoIncrement = True
        Me.tbl_RenroVexdetil.Columns("pasal_line").AutoIncrementSeed = 10
        Me.tbl_RenroVexdetil.Columns("pasal_line").AutoIncrementStep = 10

        ' The grid must be pointed at the new table object, or it would keep showing the discarded
        ' one.
        Me.Dgvpasaldetil.DataSource = tbl_RenroVexdetil
        Me.BindingContext(Me.tbl_RenroVex_Temp).EndCurrentEdit()

        Try
            ' AddNew on the buffer's CurrencyManager appends a blank row to the emptied table.
            ' EndCurrentEdit commits it as an Added row, so a later save treats the record as new.
            Me.BindingContext(Me.tbl_RenroVex_Temp).AddNew()
            Me.BindingContext(Me.tbl_RenroVex_Temp).EndCurrentEdit()
            Me.BindingContext(Me.tbl_RenroVexdetil).EndCurrentEdit()
            ' These size snapshots are the baseline for uiRenroVex_ConfirmSaveBeforeMove. They
            ' must be taken after the blank row is committed, or a fresh untouched record would
            ' count as changed.
            Me.tbl_RenroVex_Temp_Size = clsUtil.GetDataTableSize(tbl_RenroVex_Temp)
            Me.tbl_RenroVexdetil_Size = clsUtil.GetDataTableSize(tbl_RenroVexdetil)
        Catch ex As Exception
            ' A failure shows only the exception's Source, and the snapshots below are then not
            ' updated.
            MessageBox.Show(ex.Source)
        End Try
    End Function
    Private Function uiRenroVex_Retrieve() As Boolean
        Dim RowCount As Integer
        Dim sFilter As String = ""
        Dim sFilter2 As String = ""
        Dim WhereCond2 As String = ""
        Dim select_Tr As String = ""

        Dim bolretrieveok As Boolean
        Dim iproduct As Integer

        Dim iCategory As String


        ' SelectedItem is assigned to a String. With nothing selected it is Nothing and matches
        ' neither category, so no condition is added.
        iCategory = Me.cboCategories.SelectedItem
        sFilter = WhereCond2
        ' The list is emptied before the page is fetched, so a skipped or failed fetch leaves it
        ' empty.
        Me.tbl_RenroVex.Clear()


        Try

            ' bnrow holds the rows-per-page count and is converted implicitly to Integer;
            ' non-numeric text throws and ends in the Catch message box.
            Page = Me.bnrow.Text

            If Page <= 0 Then
                Exit Try
            End If

            ' A condition is added only when the category box is ticked. ID and NAME each pass
            ' txtSearchID to their own clsUtil parser, and the result is wrapped in parentheses;
            ' iCategory holds one value, so at most one branch applies.
            If chkCategories.Checked = True Then
                If iCategory = "ID" Then
                    sFilter2 = clsUtil.RefParser("pasal_id", Me.txtSearchID)

                    If WhereCond2 = "" Then
                        WhereCond2 = " (" + sFilter2 + ") "
                    Else
                        WhereCond2 = WhereCond2 + " AND  (" + sFilter2 + ") "
                    End If
                End If
                If iCategory = "NAME" Then
                    sFilter2 = clsUtil.RefParserLike("pasal_name", Me.txtSearchID)
                    If WhereCond2 = "" Then
                        WhereCond2 = " (" + sFilter2 + ") "
                    Else
                        WhereCond2 = WhereCond2 + " AND  (" + sFilter2 + ") "
                    End If
                End If
            End If

            sFilter = WhereCond2

            ' DataFillPage receives the page number from bnpage and the page size in Page, along
            ' with the procedure name, the filter and the channel.
            Me.DataFillPage(Me.tbl_RenroVex, "Ps_RenroVex_Select", sFilter, bnpage.Text, Page, _CHANNEL) ' Transaksi,Retrieve,etc
            If Me.tbl_RenroVex.Rows.Count > 0 Then
                ' The total match count is read from the rows column of the first returned row; an
                ' empty result leaves RowCount at 0.
                RowCount = tbl_RenroVex.Rows(0).Item("rows")
            End If

            DgvPasal.DataSource = tbl_RenroVex
            ' Total pages is RowCount divided by the page size, rounded up. With 10 rows per page,
            ' 25 rows gives 25 Mod 10 = 5, so Floor(2.5) + 1 = 3; 20 rows gives 20 / 10 = 2; 0
            ' rows gives 0.
            Me.bntotalPages.Text = IIf(RowCount Mod Page > 0, System.Math.Floor(RowCount / Page) + 1, RowCount / Page)
            ' Sets the pager buttons against the new total.
            Me.FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Function
    'Save Management Master  Pasal    -------------------------------------------------
    Private Function uiRenroVex_Save() As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim lastInsertID As Object = New Object
        Dim i As Integer = 0
        Dim nb As Integer
        Dim ds_tosave As New DataSet
        Dim dr_state As DataRowState
        Dim formResult As uiBase.FormSaveResult

        Dim bolsukseskah As Boolean

        Me.Cursor = Cursors.WaitCursor
        ' When there are changes, lastInsertID is overwritten from the buffer below, so a value
        ' set by a FormBeforeSave handler survives only when nothing changed.
        RaiseEvent FormBeforeSave(lastInsertID)

        'Binding Temp to table welviren_Header
        Me.BindingContext(Me.tbl_RenroVex_Temp).EndCurrentEdit()
        Dim tbl_savekkuwt_head As DataTable = tbl_RenroVex_Temp.GetChanges

        'Binding detL  to table welviren_det
        Me.Dgvpasaldetil.EndEdit()
        Me.BindingContext(Me.tbl_RenroVexdetil).EndCurrentEdit()
        Dim tbl_savekkuwt_det As DataTable = Me.tbl_RenroVexdetil.GetChanges

        'Control dan preparation Saving here
        If ((Not tbl_savekkuwt_head Is Nothing) Or (Not tbl_savekkuwt_det Is Nothing)) Then
            Try
                ' The header row's state is read before the service call and later decides whether
                ' the list gets a new row or a replaced one.
                dr_state = tbl_RenroVex_Temp.Rows(0).RowState
                lastInsertID = tbl_RenroVex_Temp.Rows(0).Item("pasal_id")


                If Not tbl_savekkuwt_head Is Nothing Then
                    ds_tosave.Tables.Add(tbl_savekkuwt_head)
                    ds_tosave.Tables(ds_tosave.Tables.Count - 1).TableName = "tbl_RenroVex_Temp"
                End If

                If Not tbl_savekkuwt_det Is Nothing Then

                    ' Each detail row still in the Added state receives the header's pasal_id in
                    ' the live table.
                    For nb = 0 To Me.tbl_RenroVexdetil.Rows.Count - 1
                        If Me.tbl_RenroVexdetil.Rows(nb).RowState = DataRowState.Added Then
                            Me.tbl_RenroVexdetil.Rows(nb).Item("pasal_id") = lastInsertID
                        End If
                    Next

                    ' Each table is renamed, so the dataset sent holds tbl_RenroVex_Temp and
                    ' tbl_RenroVexdetil_Temp.
                    ds_tosave.Tables.Add(tbl_savekkuwt_det)
                    ds_tosave.Tables(ds_tosave.Tables.Count - 1).TableName = "tbl_RenroVexdetil_Temp"
                End If

                'Actualy SavingProcess
                bolsukseskah = Me.wsDataset.uiPasal_Save(ds_tosave, lastInsertID, Me.UserName)

                'Binding ds_tosave.table to table welviren_Head
                If Not tbl_savekkuwt_head Is Nothing Then
                    ' After the call, the buffer is refilled from the dataset's header table, and
                    ' AcceptChanges marks it unchanged, so the next save or move check starts
                    ' clean.
                    Me.tbl_RenroVex_Temp.Clear()
                    Me.tbl_RenroVex_Temp.Merge(ds_tosave.Tables("tbl_RenroVex_Temp"))
                    Me.tbl_RenroVex_Temp.AcceptChanges()
                End If
                For nb = 0 To Me.tbl_RenroVexdetil.Rows.Count - 1
                    If Me.tbl_RenroVexdetil.Rows(nb).RowState = DataRowState.Added Then
                        Me.tbl_RenroVexdetil.Rows(nb).Item("pasal_id") = lastInsertID
                    End If
                Next
                ' AcceptChanges clears the Added, Modified and Deleted states, so these lines are
                ' not sent again and deleted lines leave the table.
                Me.tbl_RenroVexdetil.AcceptChanges()


                ' A new record is merged into the list page. A modified one first has its old list
                ' row removed, found through DefaultView at the list's binding position. Setting
                ' Position to Count lands on the last row because the CurrencyManager clamps
                ' out-of-range values: with 5 rows, 5 becomes 4.
                If dr_state = DataRowState.Added Then
                    Me.tbl_RenroVex.Merge(Me.tbl_RenroVex_Temp)
                    Me.BindingContext(Me.tbl_RenroVex).Position = Me.BindingContext(Me.tbl_RenroVex).Count
                ElseIf dr_state = DataRowState.Modified Then
                    Dim nCurrrow As Integer
                    nCurrrow = Me.BindingContext(Me.tbl_RenroVex).Position
                    Me.tbl_RenroVex.Rows.Remove(Me.tbl_RenroVex.DefaultView(nCurrrow).Row)
                    Me.tbl_RenroVex.Merge(Me.tbl_RenroVex_Temp)
                    Me.BindingContext(Me.tbl_RenroVex).Position = Me.BindingContext(Me.tbl_RenroVex).Count
                End If
                formResult = uiBase.FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                formResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            ' GetChanges found nothing in either table, so the result is Nochanges.
            formResult = uiBase.FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        RaiseEvent FormAfterSave(lastInsertID, formResult)
        Me.Cursor = Cursors.Arrow
        ' Callers get True only for SaveSuccess; uiRenroVex_ConfirmSaveBeforeMove uses this to
        ' allow or block a move.
        Return formResult = uiBase.FormSaveResult.SaveSuccess
    End Function

    'Print Management Master  Pasal    -------------------------
    Private Function uiRenroVex_Print(ByVal preview As Boolean) As Boolean

    End Function

    'Delete Management Master  Pasal    -------------------------------------------------
    Private Function uiRenroVex_Delete() As Boolean
        Dim nCurrrow As Integer
        Dim oResponse As String = ""
        Dim deleteId As Object = New Object

        Me.Cursor = Cursors.WaitCursor
        ' The event receives a fresh object as its id; the row's actual id is read later in
        ' uiRenroVex_DeleteRow.
        RaiseEvent FormBeforeDelete(deleteId)

        Me.Cursor = Cursors.WaitCursor

        ' Without a current list row nothing is deleted, but the before and after delete events
        ' are still raised.
        If Not DgvPasal.CurrentRow Is Nothing Then
            oResponse = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' The DialogResult is kept in a String and compared with MsgBoxResult.Yes; the two
            ' enumerations share values for Yes, No and Cancel.
            If oResponse = MsgBoxResult.Yes Then
                ' The grid row index is a position in the table's DefaultView, which the grid
                ' follows, also when it is sorted by a column header.
                nCurrrow = Me.DgvPasal.CurrentRow.Index
                Me.uiRenroVex_DeleteRow(nCurrrow)
            End If
        End If

        RaiseEvent FormAfterDelete(deleteId)
        Me.Cursor = Cursors.Arrow
    End Function
    Private Function uiRenroVex_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim currentRow As Integer
        ' The id is read from the grid cell before anything is removed, and the server delete runs
        ' first. If it throws, the local list stays as it was.
        Dim trn_id As String = Me.DgvPasal.Rows(rowIndex).Cells("pasal_id").Value

        Try
            Me.wsDataset.uiRenroVex_DeleteRow(trn_id)
            ' When more rows remain, a neighbour is opened so the buffer no longer shows the
            ' deleted record. With 3 rows, deleting index 0 opens index 1 and then removes row 0,
            ' and deleting index 2 opens index 1 and then removes row 2. Deleting index 1 removes
            ' it first, so index 1 then holds the old third row, which is opened.
            If DgvPasal.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    currentRow = rowIndex + 1
                    Me.uiRenroVex_OpenRow(currentRow)
                    Me.tbl_RenroVex.Rows.Remove(Me.tbl_RenroVex.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvPasal.Rows.Count - 1 Then
                    currentRow = rowIndex - 1
                    Me.uiRenroVex_OpenRow(currentRow)
                    Me.tbl_RenroVex.Rows.Remove(Me.tbl_RenroVex.DefaultView(rowIndex).Row)
                Else
                    Me.tbl_RenroVex.Rows.Remove(Me.tbl_RenroVex.DefaultView(rowIndex).Row)
                    Me.uiRenroVex_OpenRow(rowIndex)
                End If
                Exit Try
            End If
            ' For the last remaining row, the buffer is emptied and the row is removed.
            Me.tbl_RenroVex_Temp.Clear()
            Me.tbl_RenroVex.Rows.Remove(Me.tbl_RenroVex.DefaultView(rowIndex).Row)
        Catch dbExcept As OleDb.OleDbException
            MessageBox.Show(dbExcept.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function
    'method Open for Row Management Master  Pasal    -------------------------------------------------
    Private Function uiRenroVex_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        ' The id comes from the list grid's pasal_id cell, so rowIndex must be a valid DgvPasal
        ' row.
        Dim pasal_id As String = Me.DgvPasal.Rows(rowIndex).Cells("pasal_id").Value
        Me.Cursor = Cursors.WaitCursor
        ' A FormBeforeOpenRow handler may change pasal_id through ByRef before the header and
        ' detail are fetched.
        RaiseEvent FormBeforeOpenRow(pasal_id)

        Me.fLoadingIndicator.Show()
        Try
            ' The header is loaded first, then the detail. An exception from either is shown here,
            ' and the method still returns True.
            Me.uiRenroVex_OpenRowMaster(pasal_id, dbConn)
            Me.uiRenroVex_OpenRowDetil(pasal_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Pasal: uiRenroVex_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(pasal_id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    Private Function uiRenroVex_OpenRowMaster(ByVal pasal_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' A new DataSet and finish = False must be set before the thread starts, or the loop below
        ' could see a finished flag left from the previous open.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_Openpasal(pasal_id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' Polling with DoEvents keeps the form painting and responding while the worker runs, and
        ' the 10 ms sleep keeps the loop from spinning at full speed. The loop ends only when
        ' finish becomes True.
        While Not finish
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        ' mdataset is whatever receiveThread last stored. Its tbl_RenroVex_Temp table replaces the
        ' buffer, and AcceptChanges marks the loaded row unchanged.
        Me.tbl_RenroVex_Temp.Clear()
        Me.tbl_RenroVex_Temp.Merge(mdataset.Tables("tbl_RenroVex_Temp"))
        Me.tbl_RenroVex_Temp.AcceptChanges()
        ' The snapshots are taken after the header load. The detail snapshot reflects the detail
        ' table as it is before uiRenroVex_OpenRowDetil replaces it.
        Me.tbl_RenroVex_Temp_Size = clsUtil.GetDataTableSize(tbl_RenroVex_Temp)
        Me.tbl_RenroVexdetil_Size = clsUtil.GetDataTableSize(tbl_RenroVexdetil)
        Return True
    End Function

    Private Function uiRenroVex_OpenRowDetil(ByVal pasal_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim ds As New DataSet
        Me.fLoadingIndicator.SetMessage("Loading Open Data Master")
        Me.fLoadingIndicator.Refresh()
        Me.tbl_RenroVexdetil.Clear()
        Try
            Me.wsDataset.uiPasalDetil_OpenRowdetail(ds, "", pasal_id)
            ' The table object is replaced by the service's tbl_Pasaldetail, so the numbering set
            ' up in uiRenrovex_NewData does not carry over; the grid is then rebound to the new
            ' object.
            Me.tbl_RenroVexdetil = ds.Tables("tbl_Pasaldetail")
            Me.Dgvpasaldetil.DataSource = Me.tbl_RenroVexdetil
        Catch ex As Exception
            ' The message is wrapped with the method name so uiRenroVex_OpenRow shows where the
            ' failure happened.
            Throw New Exception("Master Pasal: uiPasaldetail_OpenRowDetil()" & vbNewLine & ex.Message)
        End Try
    End Function

#Region "Moving record"
    'First record    ----------------------
    Private Function uiRenroVex_First() As Boolean
        Dim logic_op As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"
        Dim cTabIndex As Integer

        ' Only tab 1 prompts. On the list tab a move changes only the grid selection, while on the
        ' edit tab the move reloads the record and would replace the buffer.
        cTabIndex = ftabMain.SelectedIndex

        If Me.DgvPasal.Rows.Count > 0 Then
            ' Check for data integrity before move
            If cTabIndex = 1 Then
                ' When DATA_ISLOCKED is set, the move goes ahead without the save prompt.
                If (DATA_ISLOCKED) Then
                    logic_op = True
                Else
                    logic_op = Me.uiRenroVex_ConfirmSaveBeforeMove(msg)
                End If
            Else
                logic_op = True
            End If

            If (logic_op) Then
                ' Only the row of this cell matters, because uiRenroVex_RefreshPosition reads
                ' CurrentRow.
                Me.DgvPasal.CurrentCell = Me.DgvPasal.Item(1, 0)
                'move to first record
                Me.uiRenroVex_RefreshPosition()
            End If
        End If
    End Function

    'Prev record   ---------------------
    Private Function uiRenroVex_Prev() As Boolean
        Dim logic_op As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"
        Dim cTabIndex As Integer

        cTabIndex = ftabMain.SelectedIndex

        If Me.DgvPasal.Rows.Count > 0 Then
            ' Check for data integrity before move
            If cTabIndex = 1 Then
                If (DATA_ISLOCKED) Then
                    logic_op = True
                Else
                    logic_op = Me.uiRenroVex_ConfirmSaveBeforeMove(msg)
                End If
            Else
                logic_op = True
            End If

            If (logic_op) Then
                ' On the first row, nothing moves and nothing reloads.
                If Me.DgvPasal.CurrentCell.RowIndex > 0 Then
                    Me.DgvPasal.CurrentCell = Me.DgvPasal.Item(1, Me.DgvPasal.CurrentCell.RowIndex - 1)
                    'move to prev record
                    Me.uiRenroVex_RefreshPosition()
                End If
            End If
        End If
    End Function

    'Next record   ---------------------
    Private Function uiRenroVex_Next() As Boolean
        Dim logic_op As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim cTabIndex As Integer

        cTabIndex = ftabMain.SelectedIndex

        If Me.DgvPasal.Rows.Count > 0 Then
            ' Check for data integrity before move
            If cTabIndex = 1 Then
                If (DATA_ISLOCKED) Then
                    logic_op = True
                Else
                    logic_op = Me.uiRenroVex_ConfirmSaveBeforeMove(msg)
                End If
            Else
                logic_op = True
            End If

            If (logic_op) Then
                ' On the last row of the page, Next does nothing; the pager buttons change pages.
                If Me.DgvPasal.CurrentCell.RowIndex < (Me.DgvPasal.Rows.Count - 1) Then
                    Me.DgvPasal.CurrentCell = Me.DgvPasal.Item(1, Me.DgvPasal.CurrentCell.RowIndex + 1)
                    'move to next record
                    Me.uiRenroVex_RefreshPosition()
                End If
            End If
        End If
    End Function

    'End record    ----------------------
    Private Function uiRenroVex_Last() As Boolean
        Dim logic_op As Boolean
        Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim cTabIndex As Integer

        cTabIndex = ftabMain.SelectedIndex

        If Me.DgvPasal.Rows.Count > 0 Then
            ' Check for data integrity before move
            If cTabIndex = 1 Then
                If (DATA_ISLOCKED) Then
                    logic_op = True
                Else
                    logic_op = Me.uiRenroVex_ConfirmSaveBeforeMove(msg)
                End If
            Else
                logic_op = True
            End If

            If (logic_op) Then
                ' Last goes to the final row of the loaded page, not of the whole result.
                Me.DgvPasal.CurrentCell = Me.DgvPasal.Item(1, Me.DgvPasal.Rows.Count - 1)
                'move to last record
                Me.uiRenroVex_RefreshPosition()
            End If

        End If

    End Function

    ' Refresh Position Record    ----------------------
    Private Function uiRenroVex_RefreshPosition() As Boolean
        Dim activetab As Integer

        activetab = ftabMain.SelectedIndex

        ' Only the edit tab reloads. On the list tab the selection change is enough, and selecting
        ' tab 1 later opens the row.
        If activetab = 1 Then
            Me.uiRenroVex_OpenRow(Me.DgvPasal.CurrentRow.Index)
        End If

    End Function
#End Region

    ' ---------------------------------------------------------
    ' method confirmation for data to saved before move record
    ' ---------------------------------------------------------
    Private Function uiRenroVex_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim transSQL As OleDb.OleDbTransaction
        Dim nb As Integer = 0
        Dim dr_state As DataRowState
        Dim bolsukseskah As Boolean = True
        Dim bolok As Boolean = False
        Dim ds_tosave As New DataSet
        Dim lastUpdateId As Object = New Object
        Dim result As uiBase.FormSaveResult
        ' get the current size
        Me.BindingContext(Me.tbl_RenroVex_Temp).EndCurrentEdit()
        ' Changes are detected by comparing the header table's size with the snapshot taken
        ' in uiRenrovex_NewData and by its modified rows. An equal size with none modified returns
        ' True at once, so the move goes ahead without a prompt. Detail rows are not compared here.
        If clsUtil.GetDataTableSize(Me.tbl_RenroVex_Temp) = Me.tbl_RenroVex_Temp_Size And Me.tbl_RenroVex_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            bolok = False
            Return True
        Else
            bolok = True
        End If

        ' Cursor position check
        If Not (Me.DgvPasal.CurrentCell Is Nothing) Or bolok Then
            'Binding tbl_RenroVex_Temp to table 
            Me.BindingContext(Me.tbl_RenroVex_Temp).EndCurrentEdit()
            ' The full change set decides the prompt: if GetChanges finds nothing even though the
            ' size differs, the move goes ahead without asking.
            Dim tbl_savekkuwt_head As DataTable = Me.tbl_RenroVex_Temp.GetChanges

            'Binding detL  to table welviren_det
            Me.DgvMstPkpdetail.EndEdit()

            If (tbl_savekkuwt_head IsNot Nothing) Then
                Dim result_save As DialogResult
                Dim bolsaved As Boolean
                ' Yes saves and allows the move only if the save succeeds. No allows the move
                ' without saving. Cancel blocks it.
                result_save = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case result_save
                    Case MsgBoxResult.Yes
                        bolsukseskah = Me.uiRenroVex_Save()

                    Case MsgBoxResult.No
                        bolsukseskah = True
                    Case MsgBoxResult.Cancel
                        bolsukseskah = False
                End Select
            Else
                bolsukseskah = True
            End If
        End If
        Return bolsukseskah
    End Function

    Private Function uiRenroVex_FormError() As Boolean
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
    End Function
    'Row Detil Add Management Master Pasal    -------------------------------------------------
    Private Function uiPasal_RowDetilAdd() As Boolean
        ' In a table built by uiRenrovex_NewData, the new row gets the next pasal_line number.
        Me.BindingContext(Me.tbl_RenroVexdetil).AddNew()
    End Function

#End Region

#End Region
#Region "WinForm UI Handlers"

    ''' <summary>
    ''' Runs once when the form loads. It reads host parameters, binds the list, sets the service
    ''' URL, lays out both grids, binds the text boxes and starts a blank record.
    ''' </summary>
    Private Sub uiTrn_pkwtContract_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim myCol As New Collection
        objFormError.Clear()

        ' Host parameters are read only when Browser is set.
        If Not Browser Is Nothing Then
            myCol = GetParameterCollection(Parameter)
            Me._PROGID = GetValueFromParameter(myCol, "PROGID")
            Me._SESSIONID = GetValueFromParameter(myCol, "SESSIONID")
            Me._Company = GetValueFromParameter(myCol, "Company")
            Me._Company_CANBE_CHANGED = GetBolValueFromParameter(myCol, "COMPANY_CANBE_CHANGED")
            Me._Company_CANBE_BROWSED = GetBolValueFromParameter(myCol, "Company_CANBE_BROWSED")
        End If


        Me.DgvPasal.DataSource = Me.tbl_RenroVex

        ' Program settings are merged only when the form is hosted as the control named
        ' MainControl, or when it runs without Browser under a different product name than the one
        ' tested.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            Me.MergeProgramSetting(Me._PROGID)
        End If

        'Connection to the web service
        Me.wsDataset.Url = ServiceUrl
        Me.FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' Outside these two hosting cases, Page keeps its default of 0, and
            ' uiRenroVex_Retrieve then loads nothing.
            Page = GetSetting("page")
        End If

        Me.bnrow.Text = Page

        ' load initial layout 
        InitLayoutUI()

        ' Calling Stop before Start keeps each text box at a single binding.
        BindingStop()
        BindingStart()

        ' The form opens on a blank new record with the list-tab toolbar state; switching to tab 1
        ' enables save, delete and the row buttons.
        Me.uiRenrovex_NewData()
        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
        Me.tbtnQuery.Enabled = True
        Me.chkSearchCompany.Enabled = Me._Company_CANBE_CHANGED
        Me.cboSearchCompany.Enabled = Me._Company_CANBE_BROWSED

    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True

                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False
                Me.ftabMain.TabPages(0).BackColor = System.Drawing.Color.WhiteSmoke
                Me.ftabMain.TabPages(1).BackColor = System.Drawing.Color.Gainsboro

            Case 1
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False

                Me.tbtnRowAdd.Enabled = True
                Me.tbtnRowDel.Enabled = True
                Me.ftabMain.TabPages(0).BackColor = System.Drawing.Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = System.Drawing.Color.WhiteSmoke

                ' Entering the edit tab opens the selected list row, or starts a new record when
                ' the list has no current row.
                If Not Me.DgvPasal.CurrentRow Is Nothing Then
                    Me.uiRenroVex_OpenRow(Me.DgvPasal.CurrentRow.Index)
                Else
                    Me.uiRenrovex_NewData()
                End If
        End Select
    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim logic_op As Boolean
        ' When SelectedIndex reads 0, the unsaved-change check runs, and a Cancel answer or a
        ' failed save sets e.Cancel, which keeps the current tab.
        Select Case ftabMain.SelectedIndex
            Case 0
                Dim msg As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
                logic_op = Me.uiRenroVex_ConfirmSaveBeforeMove(msg)
                If (logic_op = False) Then
                    e.Cancel = True
                End If

            Case 1
        End Select
    End Sub

    Private Sub DgvMstPkp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPasal.CellDoubleClick
        ' Header cells report index -1 and are ignored. Switching to tab 1 then opens the row
        ' through SelectedIndexChanged.
        If (e.ColumnIndex < 0 Or e.RowIndex < 0) Then
            Exit Sub
        End If

        If Not Me.DgvPasal.CurrentRow Is Nothing Then
            Me.ftabMain.SelectedIndex = 1
        End If
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
#End Region
#Region "Thread"
    ''' <summary>
    ''' This is the counterpart of the polling loop in uiRenroVex_OpenRowMaster: passing mfinish as
    ''' True ends that loop, and mds becomes the dataset the loop reads.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub
    Private Function FormatToolbarList() As Boolean

        Me.bnList.Visible = True
        Me.bnpage.Enabled = True
        Me.bntotalPages.Enabled = True
        Me.bnRefresh.Enabled = True

        ' A page number of 0 is shown as 1.
        If bnList.Items.Item("bnpage").Text = 0 Then
            bnList.Items.Item("bnpage").Text = 1
        End If

        ' When the current page equals the total, as on page 3 of 3, Next and Last are disabled.
        ' Pages above 1 enable Previous and First, so page 1 of 3 enables only Next and Last.
        If CInt(Me.bntotalPages.Text) = CInt(Me.bnpage.Text) Then
            Me.bnMoveLastItem.Enabled = False
            Me.bnMoveNextItem.Enabled = False
            Me.bnMoveLastItem.Enabled = False
        Else
            Me.bnMoveLastItem.Enabled = True
            Me.bnMoveNextItem.Enabled = True
            Me.bnMoveLastItem.Enabled = True
        End If

        If CInt(Me.bnpage.Text) > 1 Then
            Me.bnMovePreviousItem.Enabled = True
            Me.bnMoveFirstItem.Enabled = True
        Else
            Me.bnMovePreviousItem.Enabled = False
            Me.bnMoveFirstItem.Enabled = False
        End If
    End Function
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' Each pager button disables itself during its retrieve so repeated clicks cannot start
        ' another. Finally re-enables it even when parsing the page text throws, and the Catch
        ' discards the exception.
        bnMoveNextItem.Enabled = False
        Try
            ' The page moves only while it is below the total, and bnpage is updated before the
            ' retrieve reads it.
            If CInt(Me.bnpage.Text) < CInt(Me.bntotalPages.Text) Then
                Me.bnpage.Text = CInt(Me.bnpage.Text) + 1
                uiRenroVex_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            If CInt(Me.bnpage.Text) > 1 Then
                Me.bnpage.Text = CInt(Me.bnpage.Text) - 1
                uiRenroVex_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Last jumps to the total page count computed by the previous retrieve.
            Me.bnpage.Text = CInt(Me.bntotalPages.Text)
            uiRenroVex_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            Me.bnpage.Text = 1
            uiRenroVex_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Reloads the current page with the current filter and page size.
        uiRenroVex_Retrieve()
    End Sub
#End Region
    Private Sub DgvMstTraining_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPasal.CellContentClick

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub obj_btn_employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Load_employee()

    End Sub
    Public Overridable Function Load_employee() As Boolean
        Dim result As Object
        Dim col As Collection
        Dim tbl As New DataTable
        Dim temp As New DataTable
        Dim newrow As DataRow
        Dim i As Integer = 1
        Dim tblEmployee As DataTable = clsDataset.CreateTblMstEmployee()

        result = Me.Open_employee()

        ' A Nothing result leaves the buffer untouched.
        If Not result Is Nothing Then
            col = CType(result, Collection)
            ' The result is read as a Collection keyed tblEmployee, and only its first row is
            ' used. Three employee fields are copied into the buffer's row 0, which must exist.
            tbl = col.Item("tblEmployee")
            newrow = tbl.Rows(0)

            Me.tbl_RenroVex_Temp.Rows(0)("employee_id") = newrow("employee_id")
            Me.tbl_RenroVex_Temp.Rows(0)("employee_name") = newrow("employee_name")
            Me.tbl_RenroVex_Temp.Rows(0)("employee_entrydate") = newrow("employee_entrydate")
            Me.tbtnSave.Enabled = True
            Me.tbtnDel.Enabled = False
            Me.obj_Pasal_name.Enabled = False
        Else
            Me.bolcancelnewdialog = True
        End If

        ' Whatever the dialog returned, row add and save end up enabled and delete disabled.
        Me.tbtnRowAdd.Enabled = True
        Me.tbtnSave.Enabled = True
        Me.tbtnDel.Enabled = False

    End Function

    Friend Function Open_employee() As Object

        Dim dlg As dlgSelect_Empcontract
        Dim Open_empl As Object

        ' The dialog is centred and kept out of the taskbar, and whatever OpenDialog returns is
        ' handed back unchanged to Load_employee.
        dlg = New dlgSelect_Empcontract() ' set parameter filter/selection
        dlg.StartPosition = FormStartPosition.CenterScreen
        dlg.ShowInTaskbar = False

        Open_empl = dlg.OpenDialog(Me, Me, "") ' ADD ,"" TO SELECT LIMIT
        Return Open_empl

    End Function

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    'Row Detil Delete Management Master Pasal    -------------------------------------------------
    Private Function uiRenroVex_RowDetilDelete() As Boolean
        Try
            ' SelectedCells(0) throws when nothing is selected; the exception serves only as this
            ' test, and the method then exits.
            Dim row As DataGridViewCell = Dgvpasaldetil.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        ' The placeholder new row cannot be removed. Removing a bound row deletes its DataRow, so
        ' a saved line shows as Deleted in GetChanges at the next save.
        If (Me.Dgvpasaldetil.CurrentRow IsNot Nothing) AndAlso (Not Me.Dgvpasaldetil.CurrentRow.IsNewRow) Then
            Me.Dgvpasaldetil.Rows.Remove(Me.Dgvpasaldetil.CurrentRow)
        End If
    End Function

    Private Sub DgvTrnOvertimedetail_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvpasaldetil.CellContentClick

    End Sub
End Class
