' Drives a paged list-and-detail screen for component master records, built on the uiBase toolbar.
' The list tab fills tbl_MstComponent one page at a time through DataFillPage, using a filter
' built from the search panel. The detail tab edits a single record held in tbl_MstComponent_Temp,
' which a stored procedure fills and which is bound to the detail controls. Record moves, tab
' switches and New all pass through uiMstComponent_ConfirmSaveBeforeMove, which compares the temp
' table with the size recorded when the record was loaded to decide whether to offer a save.
' Toolbar saves go through the wsHRMS02 web service, while saves from the prompt write over OLE DB
' inside a transaction, and both then merge the saved record back into the list table.
Option Strict Off
Option Explicit On
Imports System.Threading
''' <summary>
''' The toolbar overrides below handle the clicks that uiBase routes to them; each sets the wait
''' cursor, calls the matching uiMstComponent_ method and then returns the base implementation's
''' result.
''' </summary>
Public Class uiMstComponent
    Inherits uiBase
    ''' <summary>
    ''' Used as the caption of the save, delete, confirmation and validation message boxes.
    ''' </summary>
    Private Const mUiName = "Master Component"
    Private Const SHOW_SAVE_CONFIRMATION = True

    ''' <summary>
    ''' Mirrors whether the search panel is visible; only btnQuery_Click assigns it.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the First, Prev, Next and Last moves skip the save prompt on the detail tab and
    ''' move straight away.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    Dim objFormError As New ErrorProvider
    ''' <summary>
    ''' Baseline size of the temp table, taken after each open or new record;
    ''' uiMstComponent_ConfirmSaveBeforeMove compares the current size with it to detect edits.
    ''' </summary>
    Dim tbl_MstComponent_Temp_Size As Long
    Dim tbl_MstComponentdetail_Size As Long


    ''' <summary>
    ''' Holds the current page of list rows and is the data source of DgvMstComponent; saved records
    ''' are merged back into it.
    ''' </summary>
    Private tbl_MstComponent As DataTable = clsDataset.CreateTblMstComponent()
    ''' <summary>
    ''' Working table for the single record on the detail tab, created from the same schema as the
    ''' list table so that Merge can fold it into the list.
    ''' </summary>
    Private tbl_MstComponent_Temp As DataTable = clsDataset.CreateTblMstComponent()

    ''' <summary>
    ''' Web service proxy whose Url is set in the Load handler; it performs toolbar saves and row
    ''' deletes.
    ''' </summary>
    Friend wsDataset As New wsHRMS.wsHRMS02
    ''' <summary>
    ''' Shown while a record is being opened and hidden in a Finally block, so it is hidden again
    ''' even when opening fails.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Rows per page, read from bnrow; Retrieve passes it as the page size and divides the total
    ''' row count by it to get the page count.
    ''' </summary>
    Friend Page As Integer

    'start: incremental search
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    'end: incremental search



    Private objNewThread As Thread


    ''' <summary>
    ''' Written only by receiveThread, together with finish and worker below.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False


    ''' <summary>
    ''' Filled from the host's parameters in the Load handler; _PROGID selects the program settings
    ''' to merge, and _CHANNEL is passed to every DataFillPage call.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = "BR"

    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False


#Region "UI Event Handler"
    ''' <summary>
    ''' Raised around open, save, new and delete; the id is passed ByRef, so a handler can replace
    ''' the value that the raising method then carries on with.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
#End Region

#Region "uiBase Event Handler"
    ''' <summary>
    ''' Toggles the search panel, and keeps FILTER_QUERY_MODE and the Query button's checked state
    ''' in step with its visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        Me.PnlDfSearch.Visible = Not Me.PnlDfSearch.Visible

        If Me.PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' On the list tab, selecting tab 1 fires SelectedIndexChanged, which opens the current row or
    ''' adds a blank one; NewData then runs anyway and replaces that content with a fresh blank
    ''' record.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        Else
            Dim Message As String = "Data has been changed. " & vbCrLf & _
                            "Save data changes ?"

            ' A False result means the user chose Cancel or the save failed, so the method leaves
            ' without creating a record.
            Dim cancel As Boolean = uiMstComponent_ConfirmSaveBeforeMove(Message)
            If cancel = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        Call uiMstComponent_NewData()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_Retrieve()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' A True result ends the method early; the value 1 converts to True for the Boolean
        ' return.
        If uiMstComponent_FormError() Then
            Return 1
        End If
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_Save()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_Print()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_Delete()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_RowDetilAdd()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' Removes the current row of the detail grid through uiMstComponent_RowDetilDelete.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_RowDetilDelete()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' The four navigation overrides delegate to methods that may prompt to save before moving the
    ''' list selection.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_First()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_Prev()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_Next()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call uiMstComponent_Last()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region

#Region "Form Method"

    ''' <summary>
    ''' Builds the fixed column set of the list grid, so the grid shows only the listed fields in
    ''' this order.
    ''' </summary>
    Private Function FormatDgvMstComponent(ByRef objDgv As DataGridView) As Boolean
        '### Custom Function ###'

        Call CreateDataGridViewColumn( _
                                    New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                                    "component_isplus", _
                                    "component_isplus", _
                                    "component_isplus", _
                                    100 _
                                    )


        ' Clearing first removes any automatically generated columns, so calling this method again
        ' does not duplicate columns.
        objDgv.Columns.Clear()

        ' The column order matters elsewhere: navigation targets column index 1 (Component), and
        ' the delete and open methods look up the cell by the column name component_id.
        objDgv.Columns.AddRange( _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewTextBoxColumn, _
                                                                    "component_id", _
                                                                    "ID", _
                                                                    "component_id", _
                                                                    100), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewTextBoxColumn, _
                                                                    "component_name", _
                                                                    "Component", _
                                                                    "component_name", _
                                                                    100), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                                                                    "component_istax", _
                                                                    "Tax", _
                                                                    "component_istax", _
                                                                    50), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                                                                    "component_isplus", _
                                                                    "Plus", _
                                                                    "component_isplus", _
                                                                    50), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                                                                    "component_istemp", _
                                                                    "Temp", _
                                                                    "component_istemp", _
                                                                    50), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                                                                    "component_isfix", _
                                                                    "Fix", _
                                                                    "component_isfix", _
                                                                    50), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                                                                    "component_isjamsostek", _
                                                                    "Jamsostek", _
                                                                    "component_isjamsostek", _
                                                                    50), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                                                                    "component_isovertime", _
                                                                    "Overtime", _
                                                                    "component_isovertime", _
                                                                    50), _
                                               CreateDataGridViewColumn( _
                                                                   New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                                                                   "component_isdaily", _
                                                                   "Daily", _
                                                                   "component_isdaily", _
                                                                   50), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewCheckBoxColumn, _
                                                                    "component_isprint", _
                                                                    "Print", _
                                                                    "component_isprint", _
                                                                    50), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewTextBoxColumn, _
                                                                    "component_createby", _
                                                                    "CreateBy", _
                                                                    "component_createby", _
                                                                    100), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewTextBoxColumn, _
                                                                    "component_createdate", _
                                                                    "CreateDate", _
                                                                    "component_createdate", _
                                                                    100), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewTextBoxColumn, _
                                                                    "component_modifyby", _
                                                                    "ModifyBy", _
                                                                    "component_modifyby", _
                                                                    100), _
                                               CreateDataGridViewColumn( _
                                                                    New System.Windows.Forms.DataGridViewTextBoxColumn, _
                                                                    "component_modifydate", _
                                                                    "ModifyDate", _
                                                                    "component_modifydate", _
                                                                    100), _
                                                CreateDataGridViewColumn( _
                                                                   New System.Windows.Forms.DataGridViewTextBoxColumn, _
                                                                   "rowid", _
                                                                   "RowID", _
                                                                   "rowid", _
                                                                   50) _
                                               )

        ' New and deleted rows go only through the toolbar, so the grid's own add and delete row
        ' features are turned off.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' Once this is False, rebinding the grid in Retrieve adds no columns for unlisted fields
        ' such as the rows total.
        objDgv.AutoGenerateColumns = False
        ' The list is for viewing only; edits happen through the controls on the detail tab.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Sets docking, anchoring and initial visibility for both tabs and formats the list grid; the
    ''' Load handler calls it once.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        '### Custom Function ###'
        'ftabMain
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles values are distinct bit flags, so adding them gives the same result as Or;
        ' each tab control ends up anchored on all four sides.
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left
        Me.ftabDataDetil.Anchor = AnchorStyles.Bottom
        Me.ftabDataDetil.Anchor += AnchorStyles.Top
        Me.ftabDataDetil.Anchor += AnchorStyles.Right
        Me.ftabDataDetil.Anchor += AnchorStyles.Left

        ' Matches the colour scheme that ftabMain_SelectedIndexChanged applies while the list tab
        ' is active.
        Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro


        'PnlDfSearch
        Me.PnlDfSearch.Dock = DockStyle.Top
        ' Starts hidden; btnQuery_Click toggles it.
        Me.PnlDfSearch.Visible = False

        'PnlDfMain
        Me.PnlDfMain.Dock = DockStyle.Fill

        'DgvMstComponent
        Me.DgvMstComponent.Dock = DockStyle.Fill
        Me.FormatDgvMstComponent(Me.DgvMstComponent)
        Me.tbtnRowAdd.Visible = True
        Me.tbtnRowDel.Visible = True
        Me.ToolStripSeparator4.Visible = True
    End Function

    ''' <summary>
    ''' Must run before BindingStart: adding a second binding for the same control property throws
    ''' an ArgumentException. It also detaches the controls while the temp table is refilled.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Component_id.DataBindings.Clear()
        obj_Component_name.DataBindings.Clear()
        obj_Component_istax.DataBindings.Clear()
        obj_Component_isplus.DataBindings.Clear()
        obj_Component_istemp.DataBindings.Clear()
        obj_Component_isfix.DataBindings.Clear()
        obj_Component_isjamsostek.DataBindings.Clear()
        obj_Component_IsOvertime.DataBindings.Clear()
        obj_Component_isdaily.DataBindings.Clear()
        obj_Component_isprint.DataBindings.Clear()
        obj_Component_Createby.DataBindings.Clear()
        obj_Component_Createdate.DataBindings.Clear()
        obj_Component_Modifyby.DataBindings.Clear()
        obj_Component_Modifydate.DataBindings.Clear()
        obj_rowid.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds every detail control to the current row of tbl_MstComponent_Temp: Text for the id,
    ''' name and audit fields, and Checked for the flag check boxes.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Component_id.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "component_id"))
        obj_Component_name.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "component_name"))
        obj_Component_istax.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_istax"))
        obj_Component_isplus.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isplus"))
        obj_Component_istemp.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_istemp"))
        obj_Component_isfix.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isfix"))
        obj_Component_isjamsostek.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isjamsostek"))
        obj_Component_IsOvertime.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isovertime"))
        obj_Component_isdaily.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isdaily"))
        obj_Component_isprint.DataBindings.Add(New Binding("Checked", tbl_MstComponent_Temp, "component_isprint"))
        obj_Component_Createby.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "Component_createby"))
        obj_Component_Createdate.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "Component_createdate"))
        obj_Component_Modifyby.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "Component_modifyby"))
        obj_Component_Modifydate.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "Component_modifydate"))
        obj_rowid.DataBindings.Add(New Binding("Text", tbl_MstComponent_Temp, "rowid"))
        Return True
    End Function

#End Region

#Region "Custom Method"

    ''' <summary>
    ''' Replaces the temp table's content with one blank record and records the baseline size for
    ''' change detection.
    ''' </summary>
    Private Function uiMstComponent_NewData() As Boolean

        RaiseEvent FormBeforeNew()

        ' Clearing and then ending the current edit leaves no pending row in the binding manager
        ' before AddNew.
        tbl_MstComponent_Temp.Clear()
        Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()
        Try

            ' AddNew followed by EndCurrentEdit commits the blank row in the Added state. Left
            ' unedited, it matches the recorded size, and GetChanges(Modified) does not report
            ' Added rows, so moving away raises no prompt.
            Me.BindingContext(tbl_MstComponent_Temp).AddNew()
            Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()

            tbl_MstComponent_Temp_Size = clsUtil.GetDataTableSize(tbl_MstComponent_Temp)
        Catch ex As Exception
            ' The baseline is still recorded on failure, so later change detection starts from
            ' whatever state the table is left in.
            tbl_MstComponent_Temp_Size = clsUtil.GetDataTableSize(tbl_MstComponent_Temp)
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Reloads one page of the list: it builds an optional filter, fetches the page, and updates
    ''' the total page count and the pager buttons.
    ''' </summary>
    Private Function uiMstComponent_Retrieve() As Boolean
        Dim total_row As Integer
        Dim RefParser As String = ""
        Dim strFilter As String = ""
        Dim strPage As String
        Dim strfilterID As String = ""


        ' The selected category (ID, DESCRIPTION or NAME) decides which column the search text
        ' filters on.
        strPage = CStr(cboCategories.SelectedItem)
        strFilter = strfilterID
        ' Cleared before the Try block, so a failed fetch or an early exit leaves the list empty.
        tbl_MstComponent.Clear()
        Try

            ' A non-numeric bnrow throws here and ends up in the Catch, which shows the message.
            Page = CInt(bnrow.Text)

            ' A page size of zero or less stops before fetching, because it would also be the
            ' divisor in the page count below.
            If Page <= 0 Then Exit Function
            ' The filter applies only while the checkbox is ticked; otherwise strFilter stays
            ' empty and the page is fetched unfiltered.
            If chkCategories.Checked = True Then
                If strPage = "ID" Then
                    ' ID uses RefParser on component_id, while DESCRIPTION and NAME below use
                    ' RefParserLike. strPage holds one value, so at most one branch adds a clause,
                    ' wrapped as " (clause) ".
                    RefParser = clsUtil.RefParser("component_id", txtSearchID)
                    If strfilterID = "" Then
                        strfilterID = " (" + RefParser + ") "
                    Else
                        strfilterID = strfilterID + " AND  (" + RefParser + ") "
                    End If
                End If
                If strPage = "DESCRIPTION" Then
                    RefParser = clsUtil.RefParserLike("component_description", txtSearchID)
                    If strfilterID = "" Then
                        strfilterID = " (" + RefParser + ") "
                    Else
                        strfilterID = strfilterID + " AND  (" + RefParser + ") "
                    End If
                End If
                If strPage = "NAME" Then
                    RefParser = clsUtil.RefParserLike("component_name", txtSearchID)
                    If strfilterID = "" Then
                        strfilterID = " (" + RefParser + ") "
                    Else
                        strfilterID = strfilterID + " AND  (" + RefParser + ") "
                    End If
                End If
            End If

            strFilter = strfilterID

            ' Passes the page number typed in bnpage and the page size Page, along with the
            ' channel from the host parameters.
            DataFillPage(tbl_MstComponent, "gcMstComponent_SelectWS", strFilter, _
                                CInt(bnpage.Text), Page, Me._CHANNEL)


            ' The total count comes from the rows column of the first returned row; with no rows,
            ' total_row stays 0 and the page count below becomes 0.
            If tbl_MstComponent.Rows.Count > 0 Then
                total_row = CInt(tbl_MstComponent.Rows(0).Item("rows"))
            End If
            DgvMstComponent.DataSource = tbl_MstComponent
            ' Rounds up: 45 rows with Page 10 gives 45 Mod 10 = 5, so Floor(4.5) + 1 = 5 pages; 40
            ' rows gives 40 / 10 = 4 pages.
            bntotalPages.Text = IIf(total_row Mod Page > 0, Math.Floor(total_row / Page) + 1, total_row / Page)
            ' Re-evaluates the pager buttons against the new page count.
            Me.FormatToolbarList()

        Catch ex As Exception
            MsgBox(ex.Message, , Nothing)
        End Try
    End Function

    ''' <summary>
    ''' Sends the changed temp-table rows to the web service, reloads the temp table from the
    ''' result, and merges the saved record into the list table.
    ''' </summary>
    Private Function uiMstComponent_Save() As Boolean
        Dim id As Object = New Object

        Dim masterDataState As DataRowState
        Dim SavingState As FormSaveResult

        Dim intRowCount As Integer = 0

        Dim dSet As New DataSet
        Dim tblChanges As DataTable
        Dim MasterSaving As Boolean

        Dim intIndex As Integer

        Me.Cursor = Cursors.WaitCursor

        'RAISE EVENT UIBEFORESAVE()
        RaiseEvent FormBeforeSave(id)


        ' End Edit Current Row
        Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()


        ' Returns Nothing when no row is Added, Modified or Deleted, which leads to the "All
        ' changes has been saved" branch with a Nochanges result.
        tblChanges = tbl_MstComponent_Temp.GetChanges()


        ' Commit input grid value to gridview
        ' POSTING variable data to array buffer
        Me.DgvMstComponentdetail.EndEdit()
        ' Commits any pending edit in the detail grid before the changes are sent.
        If Not tblChanges Is Nothing Then

            Try


                ' The state is captured before AcceptChanges, which would reset it to Unchanged;
                ' the fold-back below depends on it.
                masterDataState = tbl_MstComponent_Temp.Rows(0).RowState
                id = tbl_MstComponent_Temp.Rows(0).Item("component_id")

                If Not tblChanges Is Nothing Then
                    ' Call Web Service Save Here
                    dSet.Tables.Add(tblChanges)
                    ' Naming the table lets the service and the reload below find it by name.
                    dSet.Tables(dSet.Tables.Count - 1).TableName = "tbl_MstComponent_Temp"

                    ' Pass the dSet here to Save to Array
                End If
                ' The id travels as a string alongside the dataset and the current user name.
                MasterSaving = wsDataset.uiMstComponent_Save(dSet, CStr(id), Me.UserName)

                If Not tblChanges Is Nothing Then
                    ' Reloads the temp table from the table in dSet, then marks it unchanged so
                    ' that the next confirmation sees no Modified rows.
                    tbl_MstComponent_Temp.Clear()
                    tbl_MstComponent_Temp.Merge(dSet.Tables("tbl_MstComponent_Temp"))
                    tbl_MstComponent_Temp.AcceptChanges()
                End If
                ' accept
                If masterDataState = DataRowState.Added Then
                    tbl_MstComponent.Merge(tbl_MstComponent_Temp)
                    Me.BindingContext(tbl_MstComponent).Position = Me.BindingContext(tbl_MstComponent).Count
                ElseIf masterDataState = DataRowState.Modified Then
                    ' For an edited record, the list's current row is taken to be the edited one:
                    ' it is removed, and the saved copy is merged in.
                    intIndex = Me.BindingContext(tbl_MstComponent).Position
                    tbl_MstComponent.Rows.Remove(CType(Me.BindingContext(tbl_MstComponent).Current, DataRowView).Row)
                    tbl_MstComponent.Merge(tbl_MstComponent_Temp)
                    Me.BindingContext(tbl_MstComponent).Position = Me.BindingContext(tbl_MstComponent).Count
                Else

                End If
                ' Reached only if the service call and the fold-back did not throw.
                SavingState = FormSaveResult.SaveSuccess

                If 1 = 1 Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                ' On any exception the temp table keeps the user's unsaved edits, and SaveError is
                ' passed to FormAfterSave.
                SavingState = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try
        Else
            SavingState = FormSaveResult.Nochanges
            If 1 = 1 Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

        'RAISE EVENT UIAFTERSAVE()
        RaiseEvent FormAfterSave(id, SavingState)

        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes the changed rows through the insert and update stored procedures on the caller's
    ''' connection and transaction, then replaces the temp table with the written rows; callers own
    ''' the commit or rollback.
    ''' </summary>
    Private Function uiMstComponent_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, _
            ByRef dbTrans As OleDb.OleDbTransaction, _
            ByRef component_id As Object, _
            ByVal objTbl As DataTable, _
            ByVal MasterDataState As DataRowState) As Boolean


        '----- Insert -----'
        Dim dbInsertCmd As New OleDb.OleDbCommand("gcMstComponent_Insert", dbConn)

        ' OLE DB passes parameters by position, so the order of these Add calls must follow the
        ' stored procedure's parameter order. The last argument names the source column whose
        ' value is read from each row.
        dbInsertCmd.CommandType = CommandType.StoredProcedure
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_id", OleDb.OleDbType.Integer, 8, "component_id"))
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_name", OleDb.OleDbType.VarWChar, 100, "component_name"))
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_istax", OleDb.OleDbType.Boolean, 1, "component_istax"))
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isplus", OleDb.OleDbType.Boolean, 1, "component_isplus"))
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_istemp", OleDb.OleDbType.Boolean, 1, "component_istemp"))
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isfix", OleDb.OleDbType.Boolean, 1, "component_isfix"))
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isjamsostek", OleDb.OleDbType.Boolean, 1, "component_isjamsostek"))
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isovertime", OleDb.OleDbType.Boolean, 1, "component_isovertime"))
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isdaily", OleDb.OleDbType.Boolean, 1, "component_isdaily"))
        dbInsertCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isprint", OleDb.OleDbType.Boolean, 1, "component_isprint"))

        '----- Update -----'
        Dim dbUpdateCmd As New OleDb.OleDbCommand("gcMstComponent_Update", dbConn)

        dbUpdateCmd.CommandType = CommandType.StoredProcedure
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_id", OleDb.OleDbType.Integer, 8, "component_id"))
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_name", OleDb.OleDbType.VarWChar, 100, "component_name"))
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_istax", OleDb.OleDbType.Boolean, 1, "component_istax"))
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isplus", OleDb.OleDbType.Boolean, 1, "component_isplus"))
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_istemp", OleDb.OleDbType.Boolean, 1, "component_istemp"))
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isfix", OleDb.OleDbType.Boolean, 1, "component_isfix"))
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isjamsostek", OleDb.OleDbType.Boolean, 1, "component_isjamsostek"))
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isovertime", OleDb.OleDbType.Boolean, 1, "component_isovertime"))
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isdaily", OleDb.OleDbType.Boolean, 1, "component_isdaily"))
        dbUpdateCmd.Parameters.Add(New OleDb.OleDbParameter("@component_isprint", OleDb.OleDbType.Boolean, 1, "component_isprint"))

        '----- Define DataAdapter -----'
        dbInsertCmd.Transaction = dbTrans
        dbUpdateCmd.Transaction = dbTrans

        Dim da As New OleDb.OleDbDataAdapter
        da.UpdateCommand = dbUpdateCmd
        da.InsertCommand = dbInsertCmd

        Try
            ' The adapter runs InsertCommand for each Added row and UpdateCommand for each
            ' Modified row in objTbl.
            da.Update(objTbl)

            ' Handed back through the ByRef argument, so the caller sees the id as it stands after
            ' the update.
            component_id = objTbl.Rows(0).Item("component_id")
            tbl_MstComponent_Temp.Clear()
            tbl_MstComponent_Temp.Merge(objTbl)

        Catch dbEx As OleDb.OleDbException
            ' Both handlers rethrow with the method name added, so the caller's Catch block rolls
            ' back the transaction.
            Throw New Exception("Error Saving Data at Me.uiMstComponent_SaveMaster(tbl_MstComponent_Temp_Changes)" & vbCrLf & _
                        "OLE DB Error: " & dbEx.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstComponent_SaveMaster(tbl_MstComponent_Temp_Changes)" & vbCrLf & _
                        ex.Message)
        End Try

        Return True
    End Function

    Private Function uiMstComponent_Print() As Boolean

    End Function

    ''' <summary>
    ''' Asks for confirmation, then deletes the row selected in the list grid; it works from the
    ''' list selection even while the detail tab is shown.
    ''' </summary>
    Private Function uiMstComponent_Delete() As Boolean
        Dim msg_result As String = ""
        Dim rowIndex As Integer

        Dim id As Object = New Object


        Me.Cursor = Cursors.WaitCursor

        'RAISE EVENT UIBEFOREDELETE()
        RaiseEvent FormBeforeDelete(id)

        Me.Cursor = Cursors.WaitCursor

        ' With no current row in the list, nothing is deleted, but both delete events are still
        ' raised.
        If Not (DgvMstComponent.CurrentRow Is Nothing) Then
            ' Show Confirmation
            msg_result = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If msg_result = vbYes Then
                rowIndex = DgvMstComponent.CurrentRow.Index
                ' The index is passed on so that DeleteRow can choose which neighbouring record to
                ' show next.
                Call uiMstComponent_DeleteRow(rowIndex)
            End If
        End If

        'RAISE EVENT UIAFTERDELETE()
        RaiseEvent FormAfterDelete(id)

        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record through the service, then removes it from the list table and opens a
    ''' neighbouring record so that the detail tab shows valid data.
    ''' </summary>
    Private Function uiMstComponent_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim intRowCount As Integer

        ' The id is read from the grid cell, not from the temp table, so it belongs to the row
        ' selected in the list.
        Dim strId As String = DgvMstComponent.Rows(rowIndex).Cells("Component_id").Value


        Try

            ' The service delete comes first; if it throws, the Catch blocks show the error and
            ' the local rows are left as they were.
            wsDataset.uiMstComponent_DeleteRow(strId)

            intRowCount = DgvMstComponent.Rows.Count
            If intRowCount > 1 Then
                ' For the first row, row 1 is opened before row 0 is removed.
                If rowIndex = 0 Then
                    uiMstComponent_OpenRow(rowIndex + 1)
                    tbl_MstComponent.Rows.Remove(CType(DgvMstComponent.Rows(rowIndex).DataBoundItem, DataRowView).Row)
                ElseIf rowIndex = DgvMstComponent.Rows.Count - 1 Then
                    uiMstComponent_OpenRow(rowIndex - 1)
                    tbl_MstComponent.Rows.Remove(CType(DgvMstComponent.Rows(rowIndex).DataBoundItem, DataRowView).Row)
                Else
                    ' In the middle of the list, removing the row first shifts the next record
                    ' into rowIndex: deleting index 2 of five rows moves the old index 3 to 2,
                    ' which is then opened.
                    tbl_MstComponent.Rows.Remove(CType(DgvMstComponent.Rows(rowIndex).DataBoundItem, DataRowView).Row)
                    uiMstComponent_OpenRow(rowIndex)
                End If
            Else
                ' The only row left: the detail data is cleared and the list becomes empty.
                tbl_MstComponent_Temp.Clear()
                tbl_MstComponent.Rows.RemoveAt(rowIndex)
            End If

        Catch dbEx As OleDb.OleDbException
            MessageBox.Show(dbEx.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Loads the list row at rowIndex into the detail tab, wrapping the load in the open events,
    ''' the wait cursor and the loading indicator.
    ''' </summary>
    Private Function uiMstComponent_OpenRow(ByVal rowIndex As Integer) As Boolean

        ' The connection is not opened here; DataAdapter.Fill opens a closed connection and closes
        ' it again afterwards.
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim id As String = DgvMstComponent.Rows(rowIndex).Cells("component_id").Value

        Me.Cursor = Cursors.WaitCursor

        'start: incremental search
        RaiseEvent FormBeforeOpenRow(id)
        'end: incremental search

        Me.fLoadingIndicator.Show()
        Try

            Call uiMstComponent_OpenRowMaster(id, dbConn)

        Catch ex As Exception
            ' The error is shown and not rethrown, so FormAfterOpenRow is still raised after a
            ' failed load.
            MessageBox.Show(ex.Message, "Master Component: uiMstComponent_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.fLoadingIndicator.Hide()
        End Try
        'start: incremental search
        RaiseEvent FormAfterOpenRow(id)
        'end: incremental search


        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Fills the temp table with the single record for component_id and reattaches the detail
    ''' bindings.
    ''' </summary>
    Private Function uiMstComponent_OpenRowMaster(ByVal component_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim cmdSelect As New OleDb.OleDbCommand("gcMstComponent_Select", dbConn)
        Dim da As OleDb.OleDbDataAdapter

        cmdSelect.Parameters.Add("@Criteria", OleDb.OleDbType.VarChar)
        ' Single quotes in the id are doubled so that the id stays inside the quoted literal of
        ' the criteria text passed to the procedure.
        cmdSelect.Parameters("@Criteria").Value = String.Format("component_id='{0}'", Replace(component_id, "'", "''"))
        cmdSelect.CommandType = CommandType.StoredProcedure
        da = New OleDb.OleDbDataAdapter(cmdSelect)

        ' Clearing first ensures the table holds only the requested record after Fill.
        tbl_MstComponent_Temp.Clear()
        Try
            ' Bindings are released during Fill and added again afterwards, so the controls attach
            ' to the refilled row.
            BindingStop()
            da.Fill(tbl_MstComponent_Temp)
            BindingStart()
            ' This size becomes the baseline that uiMstComponent_ConfirmSaveBeforeMove compares
            ' with to detect edits.
            tbl_MstComponent_Temp_Size = clsUtil.GetDataTableSize(tbl_MstComponent_Temp)
        Catch ex As Exception
            ' Rethrown with the method name added; uiMstComponent_OpenRow catches it and shows it.
            Throw New Exception("Master Component: uiMstComponent_OpenRowMaster()" & vbNewLine & ex.Message)
        End Try
        Return True
    End Function

    Private Function uiMstComponent_RowDetilAdd() As Boolean

    End Function

    Private Function uiMstComponent_RowDetilDelete() As Boolean
        Try
            ' Indexing SelectedCells(0) throws when no cell is selected; the Catch then exits
            ' without removing anything.
            If Not ((DgvMstComponentdetail.SelectedCells(0)) Is Nothing) Then

            End If
        Catch ex As Exception
            Exit Function
        End Try

        If Not ((DgvMstComponentdetail.CurrentRow) Is Nothing) Then
            ' The grid's placeholder new row cannot be removed, so it is skipped.
            If Not ((DgvMstComponentdetail.CurrentRow.IsNewRow)) Then
                DgvMstComponentdetail.Rows.Remove(DgvMstComponentdetail.CurrentRow)
            End If
        End If

    End Function

    ''' <summary>
    ''' The four move methods share one pattern: do nothing on an empty list, prompt only on the
    ''' detail tab while unlocked, then move the grid's current cell and refresh the detail tab.
    ''' </summary>
    Private Function uiMstComponent_First() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
                                "Save data changes before move to first record ?"
        Dim selectTab As Integer = Me.ftabMain.SelectedIndex
        Dim cancel As Boolean


        If Me.DgvMstComponent.Rows.Count <= 0 Then
            Exit Function
        End If

        ' On the list tab nothing can be unsaved, so the move proceeds without a prompt.
        If selectTab = 1 Then
            If Me.DATA_ISLOCKED Then
                cancel = True
            Else
                cancel = uiMstComponent_ConfirmSaveBeforeMove(Message)
            End If
        Else
            cancel = True
        End If

        If cancel = True Then
            ' Setting CurrentCell to column 1 of the target row moves the grid's row selection.
            Me.DgvMstComponent.CurrentCell = Me.DgvMstComponent.Item(1, 0)
            Call uiMstComponent_RefreshPosition()
        End If
    End Function

    Private Function uiMstComponent_Prev() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
                                    "Save data changes before move to previous record ?"
        Dim selectTab As Integer = Me.ftabMain.SelectedIndex
        Dim cancel As Boolean


        If Me.DgvMstComponent.Rows.Count <= 0 Then
            Exit Function
        End If

        If selectTab = 1 Then
            If Me.DATA_ISLOCKED Then
                cancel = True
            Else
                cancel = uiMstComponent_ConfirmSaveBeforeMove(Message)
            End If
        Else
            cancel = True
        End If

        If cancel = True Then
            ' Already on row 0 means there is nothing to move to, and the detail tab is not
            ' reloaded.
            If Me.DgvMstComponent.CurrentCell.RowIndex > 0 Then
                Me.DgvMstComponent.CurrentCell = Me.DgvMstComponent.Item(1, Me.DgvMstComponent.CurrentCell.RowIndex - 1)
                Call uiMstComponent_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstComponent_Next() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
                                    "Save data changes before move to next record ?"
        Dim selectTab As Integer = Me.ftabMain.SelectedIndex
        Dim cancel As Boolean


        If Me.DgvMstComponent.Rows.Count <= 0 Then
            Exit Function
        End If

        If selectTab = 1 Then
            If Me.DATA_ISLOCKED Then
                cancel = True
            Else
                cancel = uiMstComponent_ConfirmSaveBeforeMove(Message)
            End If
        Else
            cancel = True
        End If

        If cancel = True Then
            ' Moves only when a row follows the current one.
            If Me.DgvMstComponent.CurrentCell.RowIndex < (Me.DgvMstComponent.Rows.Count - 1) Then
                Me.DgvMstComponent.CurrentCell = Me.DgvMstComponent.Item(1, Me.DgvMstComponent.CurrentCell.RowIndex + 1)
                Call uiMstComponent_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstComponent_Last() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
                                    "Save data changes before move to next record ?"
        Dim selectTab As Integer = Me.ftabMain.SelectedIndex
        Dim cancel As Boolean


        If Me.DgvMstComponent.Rows.Count <= 0 Then
            Exit Function
        End If

        If selectTab = 1 Then
            If Me.DATA_ISLOCKED Then
                cancel = True
            Else
                cancel = uiMstComponent_ConfirmSaveBeforeMove(Message)
            End If
        Else
            cancel = True
        End If

        If cancel = True Then
            ' Jumps to the last grid row, which is the last row of the loaded page, not of the
            ' whole result.
            Me.DgvMstComponent.CurrentCell = Me.DgvMstComponent.Item(1, Me.DgvMstComponent.Rows.Count - 1)
            Call uiMstComponent_RefreshPosition()
        End If
    End Function

    ''' <summary>
    ''' Reloads the detail record only while tab 1 is showing; on the list tab, the moved grid
    ''' selection is enough.
    ''' </summary>
    Private Function uiMstComponent_RefreshPosition() As Boolean

        Dim intSelectedTabIndex As Integer

        intSelectedTabIndex = Me.ftabMain.SelectedIndex

        If intSelectedTabIndex = 1 Then
            Call uiMstComponent_OpenRow(DgvMstComponent.CurrentRow.Index)
        End If

    End Function

    'start: incremental search
    Private Function uiMstComponent_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        ' Returns True when the caller may proceed (no changes, saved, or discarded with No) and
        ' False to stay put (Cancel, or a failed save).
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbTrans As OleDb.OleDbTransaction

        Dim intCurPos As Integer = 0
        Dim id As Object = New Object

        Dim masterDataState As DataRowState
        Dim cancel As Boolean = True
        ' This local shadows the field of the same name, so the assignments below do not change
        ' the field.
        Dim bolcancelnewdialog As Boolean = False
        Dim dialResult As DialogResult
        Dim SavingState As FormSaveResult

        Dim tblChanges As DataTable

        Dim MasterSaving As Boolean
        Dim intIndex As Integer

        ' End Edit Current Row
        Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()

        'If there was a change in grid, then execute
        If clsUtil.GetDataTableSize(tbl_MstComponent_Temp) = Me.tbl_MstComponent_Temp_Size And tbl_MstComponent_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            ' Reached when the size matches the baseline and no row is Modified: there is nothing
            ' to save, so the move goes ahead without asking.
            bolcancelnewdialog = False
            Return True
        End If

        ' Because the flag is set just before the test below, that block runs on every call that
        ' got past the early return.
        bolcancelnewdialog = True

        'Check for changes in tables: mark
        If Not (Me.DgvMstComponent.CurrentCell Is Nothing) Or bolcancelnewdialog = True Then

            ' End Edit Current Row
            Me.BindingContext(tbl_MstComponent_Temp).EndCurrentEdit()

            ' Unlike the early check, GetChanges here also includes Added rows, so an edited new
            ' record is offered for saving.
            tblChanges = tbl_MstComponent_Temp.GetChanges


            ' Commit input grid value to gridview
            ' POSTING variable data to array buffer
            Me.DgvMstComponentdetail.EndEdit()
            If Not tblChanges Is Nothing Then

                ' Yes saves and proceeds, No proceeds without saving, and Cancel stays on the
                ' current record.
                dialResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case dialResult
                    Case DialogResult.Yes

                        ' Raise before save event handler
                        RaiseEvent FormBeforeSave(id)

                        ' here we are doing two field of table, so we should make sure
                        ' that we use transaction mechanism to prevent one table I/U/D while
                        ' other table save is Failed
                        Try
                            ' The connection is opened explicitly because a transaction can only
                            ' begin on an open connection.
                            dbConn.Open()
                            dbTrans = dbConn.BeginTransaction()

                            ' because we using transaction mechanism here, then the RowState
                            ' has nor changed to "UnChanged" status even Accept Changes
                            ' so we need to memorize it status after success commit transaction
                            'first dataset grid,then grid mark
                            masterDataState = tbl_MstComponent_Temp.Rows(0).RowState
                            id = tbl_MstComponent_Temp.Rows(0).Item("component_id")

                            If Not tblChanges Is Nothing Then
                                ' uiMstComponent_SaveMaster writes tblChanges and replaces the
                                ' temp table with the written rows before the commit.
                                MasterSaving = Me.uiMstComponent_SaveMaster(dbConn, dbTrans, id, tblChanges, masterDataState)

                                If Not (MasterSaving) Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If

                                ' MANUAL Accept Tbl_temp changes
                                tbl_MstComponent_Temp.AcceptChanges()

                            End If

                            ' The commit happens only after SaveMaster and AcceptChanges have both
                            ' succeeded.
                            dbTrans.Commit()

                            ' Merges the saved record into the list table the same way as
                            ' uiMstComponent_Save.
                            If masterDataState = DataRowState.Added Then
                                tbl_MstComponent.Merge(tbl_MstComponent_Temp)
                                Me.BindingContext(tbl_MstComponent).Position = Me.BindingContext(tbl_MstComponent).Count
                            ElseIf masterDataState = DataRowState.Modified Then
                                intIndex = Me.BindingContext(tbl_MstComponent).Position
                                tbl_MstComponent.Rows.Remove(CType(Me.BindingContext(tbl_MstComponent).Current, DataRowView).Row)
                                tbl_MstComponent.Merge(tbl_MstComponent_Temp)
                                Me.BindingContext(tbl_MstComponent).Position = Me.BindingContext(tbl_MstComponent).Count
                            Else

                            End If
                            SavingState = FormSaveResult.SaveSuccess
                            If 1 = 1 Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            cancel = True

                        Catch ex As Exception
                            ' dbTrans is still Nothing if Open or BeginTransaction threw, hence
                            ' the check before Rollback.
                            If Not dbTrans Is Nothing Then dbTrans.Rollback()
                            SavingState = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Returning False after a failed save keeps the user on the record
                            ' that has the unsaved edits.
                            cancel = False
                        Finally
                            ' Closes the connection on success and failure alike.
                            dbConn.Close()
                        End Try

                        ' FormAfterSave is raised only on the Yes path, carrying either
                        ' SaveSuccess or SaveError.
                        RaiseEvent FormAfterSave(id, SavingState)

                    Case DialogResult.No
                        ' Nothing is written; the edits stay in tbl_MstComponent_Temp until it is
                        ' next cleared or refilled.
                        cancel = True

                    Case DialogResult.Cancel
                        cancel = False
                End Select

            Else
                ' The size differed but GetChanges found no changed rows, so the move goes ahead.
                cancel = True
            End If
        End If


        Return cancel

    End Function
    'end: incremental search


    Private Function uiMstComponent_FormError() As Boolean
        ' Returns True only when the Catch runs, which shows the message as a warning and makes
        ' btnSave_Click skip the save.
        Try
        Catch ex As Exception

            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Reads the host parameters, binds the list grid, merges program settings, points the service
    ''' proxy at ServiceUrl, sets the page size, then lays out and binds the controls.
    ''' </summary>
    Private Sub uiMstComponent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim params As New Collection
        ' PARAMETER ENHANCEMENT
        If Not (Me.Browser Is Nothing) Then

            ' Parameters are read only when the screen is hosted in a Browser; otherwise _PROGID
            ' and _SESSIONID stay empty.
            params = GetParameterCollection(Me.Parameter)

            _PROGID = GetValueFromParameter(params, "PROGID")
            _SESSIONID = GetValueFromParameter(params, "SESSIONID")

        End If

        Me.DgvMstComponent.DataSource = tbl_MstComponent

        ' And binds tighter than Or, so this reads (Browser set And Name = "MainControl") Or
        ' (Browser is Nothing And ProductName <> "TransBrowser").
        If ((Not Me.Browser Is Nothing) And Me.Name = "MainControl") Or (Me.Browser Is Nothing) And Application.ProductName <> "TransBrowser" Then
            Call Me.MergeProgramSetting(Me._PROGID)
        End If

        Me.wsDataset.Url = ServiceUrl

        Call Me.FormatToolbarList()
        Call Me.FormatToolbarList()


        If ((Not Me.Browser Is Nothing) And Me.Name = "MainControl") Or (Me.Browser Is Nothing) And Application.ProductName <> "TransBrowser" Then
            ' The page size comes from the "page" setting under the same condition; otherwise Page
            ' keeps its default of 0, and Retrieve then stops before fetching.
            Page = CInt(Me.GetSetting("page"))

        End If
        ' Shows the page size in bnrow, which Retrieve reads back on every load.
        bnrow.Text = CStr(Page)

        ' Layout comes first, and BindingStop precedes BindingStart so that the controls never
        ' hold duplicate bindings.
        Call InitLayoutUI()
        Call BindingStop()
        Call BindingStart()


        ' menonaktifkan tombol - tombol toolbar saat awal saja.
        'Initial Display Condition When UI First Call
        Me.tbtnSave.Enabled = False
        ' The initial toolbar state matches what SelectedIndexChanged sets for the list tab.
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
        Me.tbtnQuery.Enabled = True

    End Sub

#End Region

#Region "Control Event"

    ''' <summary>
    ''' Sets toolbar availability and tab colours for the active tab; entering tab 1 also loads the
    ''' selected list row, or a blank record if none is selected.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case Me.ftabMain.SelectedIndex
            Case 0
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False

                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True

                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False

                Me.ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True

                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False

                Me.tbtnRowAdd.Enabled = True
                Me.tbtnRowDel.Enabled = True

                Me.ftabMain.TabPages(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

                ' With no current row in the list, a blank new record is prepared instead of
                ' opening one.
                If Not Me.DgvMstComponent.CurrentRow Is Nothing Then
                    Call uiMstComponent_OpenRow(DgvMstComponent.CurrentRow.Index)
                Else
                    Call uiMstComponent_NewData()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' When SelectedIndex reads 0 during Selecting, the save prompt runs, and a False result sets
    ''' e.Cancel so that the tab switch is refused.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim Message As String = "Data has been changed. " & vbCrLf & _
                               "Save data changes ?"
        Dim cancel As Boolean
        Select Case Me.ftabMain.SelectedIndex
            Case 0

                cancel = uiMstComponent_ConfirmSaveBeforeMove(Message)

                If cancel = False Then
                    e.Cancel = True
                End If

            Case 1
                'viewing data detil , do nothing
        End Select

    End Sub


    Private Sub DgvMstComponent_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstComponent.CellDoubleClick
        ' Header cells report an index of -1, so double-clicking a header does nothing.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub

        If Not Me.DgvMstComponent.CurrentRow Is Nothing Then
            ' Selecting tab 1 fires SelectedIndexChanged, which opens the double-clicked row.
            Me.ftabMain.SelectedIndex = 1
        End If
    End Sub

#End Region

#Region "Constructor"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region




    ''' <summary>
    ''' Stores the passed dataset and the two flags in mdataset, finish and worker.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

#Region "Function for FormatToolbarList"
    ''' <summary>
    ''' Shows the pager and enables or disables its move buttons from the current page number and
    ''' the page count.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        Me.bnList.Visible = True
        Me.bnpage.Enabled = True
        Me.bntotalPages.Enabled = True
        Me.bnRefresh.Enabled = True
        ' A page number of 0 is raised to 1, so the pager never shows a page 0.
        If Me.bnList.Items.Item("bnpage").Text = 0 Then
            Me.bnList.Items.Item("bnpage").Text = 1
        End If
        ' On the last page, Next and Last are disabled: with 5 pages on page 5 both are off, and
        ' on page 4 both are on.
        If CInt(Me.bntotalPages.Text) = CInt(Me.bnpage.Text) Then
            Me.bnMoveLastItem.Enabled = False
            Me.bnMoveNextItem.Enabled = False
            Me.bnMoveLastItem.Enabled = False
        Else
            Me.bnMoveLastItem.Enabled = True
            Me.bnMoveNextItem.Enabled = True
            Me.bnMoveLastItem.Enabled = True
        End If
        ' Previous and First are enabled only past page 1.
        If CInt(Me.bnpage.Text) > 1 Then
            Me.bnMovePreviousItem.Enabled = True
            Me.bnMoveFirstItem.Enabled = True
        Else
            Me.bnMovePreviousItem.Enabled = False
            Me.bnMoveFirstItem.Enabled = False
        End If
    End Function

#End Region
    ''' <summary>
    ''' The button is disabled while the page loads so that repeated clicks do not start overlapping
    ''' loads; the Finally block re-enables it.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        Me.bnMoveNextItem.Enabled = False
        Try
            ' Already on or past the last page, nothing is loaded.
            If CInt(Me.bnpage.Text) >= CInt(Me.bntotalPages.Text) Then
                Exit Try
            End If
            Me.bnpage.Text = CInt(Me.bnpage.Text) + 1
            Call Me.uiMstComponent_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, , Nothing)

        Finally
            Me.bnMoveNextItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        Me.bnMovePreviousItem.Enabled = False
        Try
            ' Already on page 1 or below, nothing is loaded.
            If CInt(Me.bnpage.Text) <= 1 Then
                Exit Try
            End If
            Me.bnpage.Text = CInt(Me.bnpage.Text) - 1
            Call Me.uiMstComponent_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, , Nothing)

        Finally
            Me.bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        Me.bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the page count; any error is swallowed silently, and the Finally block
            ' re-enables the button.
            Me.bnpage.Text = CInt(Me.bntotalPages.Text)
            Call Me.uiMstComponent_Retrieve()

        Catch ex As Exception


        Finally
            Me.bnMoveLastItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        Me.bnMoveFirstItem.Enabled = False
        Try
            ' Jumps to page 1; as with Last, errors are not shown.
            Me.bnpage.Text = CInt(1)
            Call Me.uiMstComponent_Retrieve()

        Catch ex As Exception


        Finally
            Me.bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    'refresh
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Reloads the current page with the current page size and filter settings.
        Call Me.uiMstComponent_Retrieve()
    End Sub

End Class
