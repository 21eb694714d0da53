' Maintains grade records and their position rows on a two-tab form: tab 0 shows a paged,
' filterable grade list and tab 1 edits one grade with its positions. Opening a list row loads the
' header on a worker thread into tbl_MstGrade_Temp, which is bound to the edit boxes, and loads
' the positions through the web service into tbl_MstPosition, shown in the position grid. Saving
' takes one of two routes. The toolbar Save sends all pending changes to the web service in one
' DataSet. Moving between records with unsaved edits instead writes them through OleDb stored
' procedures inside one transaction. Size snapshots and row states decide whether a move needs a
' save prompt, and the Load handler must build layout, bindings and a blank record in that order.
Partial Public Class uiMstGrade
    Inherits uiBase

    ''' <summary>
    ''' Used as the caption of most message boxes raised by this form.
    ''' </summary>
    Const mUiName As String = "Master Grade"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

#Region "Event"
    ''' <summary>
    ''' Raised around opening, saving, creating and deleting records. The id goes ByRef, so a
    ''' handler can change the value the caller holds. FormAfterSave also carries the FormSaveResult
    ''' chosen by whichever save route ran.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
#End Region

#Region "Variabel Field"
    ''' <summary>
    ''' Mirrors whether the search panel is shown; only btnQuery_Click changes it.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First, Prev, Next and Last skip the save-before-move prompt on the record tab and
    ''' move at once.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Shows the validation icon and text beside the grade name box; NewData clears it.
    ''' </summary>
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Snapshots from clsUtil.GetDataTableSize. ConfirmSaveBeforeMove compares the current sizes
    ''' with them to tell an untouched record from an edited one. NewData sets both snapshots, and
    ''' OpenRowMaster sets only the header snapshot.
    ''' </summary>
    Private tbl_MstGrade_Temp_Size As Long
    Private tbl_MstPosition_Size As Long

    ''' <summary>
    ''' The current page of the grade list, bound to DgvMstGrade. Retrieve refills it, and after a
    ''' save the saved header is merged back into it.
    ''' </summary>
    Private tbl_MstGrade As DataTable = clsDataset.CreateTblMstGrade()
    ''' <summary>
    ''' Holds the single grade being edited, in row 0, which BindingStart binds to the obj_Grade_*
    ''' controls. Every save path reads the RowState and grade_id of row 0, so this table must hold
    ''' exactly the open record.
    ''' </summary>
    Private tbl_MstGrade_Temp As DataTable = clsDataset.CreateTblMstGrade()
    ''' <summary>
    ''' Position rows of the open grade, bound to DgvMstPosition. NewData and OpenRowDetil replace
    ''' the table object itself, so both reassign the grid's DataSource.
    ''' </summary>
    Private tbl_MstPosition As DataTable = clsDataset.CreateTblMstPosition()
    Private tbl_MstPosition_Temp As DataTable = clsDataset.CreateTblMstGrade()


    ''' <summary>
    ''' Office lookup rows, filled from cache at load and used as the item source of the office
    ''' combo column in the position grid.
    ''' </summary>
    Private tbl_MstGrade_office As New DataTable


    ''' <summary>
    ''' Web service proxy; Load points its Url at ServiceUrl before any call. It serves the toolbar
    ''' save, server-side delete and position loading.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl

    ''' <summary>
    ''' Loading window shown while a record opens; OpenRowDetil writes its progress text.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    ''' <summary>
    ''' Rows per page, not a page number. Retrieve reads it from bnrow and passes it to
    ''' DataFillPage, and it is the divisor for the total page count.
    ''' </summary>
    Friend Page As Integer

    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker objects that fetch a record header; OpenRowMaster creates a new pair on every call.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowGrade
    Private objNewThread As System.Threading.Thread

#End Region

#Region "Toolbar"
    ''' <summary>
    ''' Toggles the search panel. The toolbar button's check state and FILTER_QUERY_MODE follow the
    ''' panel so the three stay in step.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean

        Me.PnlDfSearch.Visible = Not (Me.PnlDfSearch.Visible)

        If Me.PnlDfSearch.Visible Then
            Me.FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            Me.FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' Switching to the record tab from the list raises SelectedIndexChanged, which opens the
    ''' current row or a blank record. NewData then clears that record again. On the record tab,
    ''' pending edits are offered for saving first.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim strMessage As String
        If Me.ftabMain.SelectedIndex = 0 Then

            ' Pindah kehalaman recordDetail
            Me.ftabMain.SelectedIndex = 1
        Else
            strMessage = "Data has been changed. " & vbCrLf & "Save data changes ?"
            ' A False result means Cancel was chosen or the save failed, so the current record
            ' stays and no new one is started.
            If Not Me.uiMstGrade_ConfirmSaveBeforeMove(strMessage) Then
                Me.Cursor = Cursors.Arrow
                ' The cursor is reset here because the reset after NewData is skipped on this
                ' early exit, which returns False.
                Exit Function
            End If
        End If

        Me.uiMstGrade_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click

    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' The row buttons are re-enabled first, even when validation then fails, because NewData and
    ''' Add Row leave them disabled.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        Me.tbtnRowAdd.Enabled = True
        Me.tbtnRowDel.Enabled = True

        ' On a validation failure this returns True without saving or calling the base handler.
        If Me.uiMstGrade_FormError Then Return True
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()

    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' Add Row is disabled after one click and becomes enabled again only through Save or by
    ''' re-entering the record tab, so one position row is added per cycle.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.tbtnRowAdd.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()

    End Function

    ''' <summary>
    ''' Removes the selected position row from the grid; the deletion reaches the database only on
    ''' the next save.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function


    ''' <summary>
    ''' Each navigation button wraps its helper in a wait cursor. The helper decides whether a save
    ''' prompt is needed and whether the record tab reloads.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstGrade_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region

#Region "Layout"

    ''' <summary>
    ''' Builds the list grid's eight text columns, each named after and bound to the field of the
    ''' same name. AutoGenerateColumns is off, so extra result columns such as the "rows" total that
    ''' Retrieve reads stay hidden. The grid is read-only with full-row selection, and records are
    ''' edited only on the record tab.
    ''' </summary>
    Private Function FormatDgvMstGrade(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_createby", _
                                      "grade_createby", _
                                      "grade_createby", _
                                      100)

        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_id", _
                                      "ID", _
                                      "grade_id", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_name", _
                                      "Name", _
                                      "grade_name", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_description", _
                                      "Description", _
                                      "grade_description", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_level", _
                                      "Level", _
                                      "grade_level", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_createby", _
                                      "Create By", _
                                      "grade_createby", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_createdate", _
                                      "Create Date", _
                                      "grade_createdate", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_modifyby", _
                                      "Modify By", _
                                      "grade_modifyby", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_modifydate", _
                                      "Modify Date", _
                                      "grade_modifydate", _
                                      100))


        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Me.tbtnRefresh.Enabled = False ' ga pake
        Me.tbtnPrintPreview.Enabled = False ' ga pake
        Me.tbtnPrint.Enabled = False ' ga pake

    End Function

    ''' <summary>
    ''' Builds the position grid. office_id is a combo column whose item list is attached at load by
    ''' CreateDataGridViewComboBinding from tbl_MstGrade_office. Unlike the list grid this one is
    ''' not read-only, so positions are typed straight into it. The audit columns stay bound but
    ''' hidden.
    ''' </summary>
    Private Function FormatDgvMstPosition(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "position_createby", _
                                      "position_createby", _
                                      "position_createby", _
                                      100)

        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "position_id", _
                                      "ID", _
                                      "position_id", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                      "office_id", _
                                      "Office", _
                                      "office_id", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "grade_id", _
                                      "grade_id", _
                                      "grade_id", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "position_name", _
                                      "Name", _
                                      "position_name", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "position_description", _
                                      "Description", _
                                      "position_description", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "position_level", _
                                      "Level", _
                                      "position_level", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "position_createdate", _
                                      "position_createdate", _
                                      "position_createdate", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "position_modifyby", _
                                      "position_modifyby", _
                                      "position_modifyby", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "position_modifydate", _
                                      "position_modifydate", _
                                      "position_modifydate", _
                                      100), _
             CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                      "position_createby", _
                                      "position_createby", _
                                      "position_createby", _
                                      100))

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False

        ' The id columns stay visible: position_id shows the locally numbered placeholder for new
        ' rows, and grade_id shows the owning grade.
        objDgv.Columns("position_id").Visible = True
        objDgv.Columns("grade_id").Visible = True
        objDgv.Columns("position_createdate").Visible = False
        objDgv.Columns("position_modifyby").Visible = False
        objDgv.Columns("position_modifydate").Visible = False
        objDgv.Columns("position_createby").Visible = False

    End Function

    ''' <summary>
    ''' Sets toolbar captions, anchoring and docking, then formats both grids. Load must call it
    ''' before BindingStart and before binding the office combo, because those rely on the columns
    ''' created here. The False result is ignored by the caller.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ' toolbar
        Me.tbtnNew.Text = "New Data"
        Me.tbtnSave.Text = "Save"
        Me.tbtnPrint.Text = "Print"
        Me.tbtnPrintPreview.Text = "Preview"
        Me.tbtnDel.Text = "Delete"
        Me.tbtnLoad.Text = "Load Data"
        Me.tbtnQuery.Text = "Query"
        Me.tbtnRefresh.Text = "Refresh"
        Me.tbtnRowAdd.Text = "Add Row"
        Me.tbtnRowDel.Text = "Del Row"
        Me.tbtnFirst.Text = "First"
        Me.tbtnLast.Text = "Last"
        Me.tbtnNext.Text = "Next"
        Me.tbtnPrev.Text = "Previous"
        ' ftabMain
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        ' The sides are added one at a time. This works only because each flag is added once, and
        ' adding a flag twice would carry into another side. The result anchors all four sides, so
        ' the tabs stretch with the form.
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left

        Me.ftabDataDetil.Anchor = AnchorStyles.Bottom
        Me.ftabDataDetil.Anchor += AnchorStyles.Top
        Me.ftabDataDetil.Anchor += AnchorStyles.Right
        Me.ftabDataDetil.Anchor += AnchorStyles.Left

        ' Tab 1 starts shaded as the inactive tab; SelectedIndexChanged swaps the two colours on
        ' every switch.
        Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel is docked at the top and hidden until btnQuery_Click toggles it.
        Me.PnlDfSearch.Dock = DockStyle.Top
        Me.PnlDfSearch.Visible = False

        ' PnlDfList
        Me.PnlDfMain.Dock = DockStyle.Fill
        Me.DgvMstGrade.Dock = DockStyle.Fill

        ' Grid formatting runs after docking so the list grid fills its panel once columns exist.
        Me.FormatDgvMstGrade(DgvMstGrade)
        Me.FormatDgvMstPosition(DgvMstPosition)

        ' The row buttons are shown here but left disabled by Load until the record tab is
        ' entered.
        Me.tbtnRowAdd.Visible = True
        Me.tbtnRowDel.Visible = True
        Me.ToolStripSeparator4.Visible = True

        Return False
    End Function

    ''' <summary>
    ''' Clears every binding on the edit boxes. WinForms throws when a second binding targets the
    ''' same property, so BindingStart can only run safely after this.
    ''' </summary>
    Private Function BindingStop() As Boolean
        'tblMstGrade_Temp
        Me.obj_Grade_id.DataBindings.Clear()
        Me.obj_Grade_name.DataBindings.Clear()
        Me.obj_Grade_description.DataBindings.Clear()
        Me.obj_Grade_level.DataBindings.Clear()
        Me.obj_Grade_createdate.DataBindings.Clear()
        Me.obj_Grade_modifyby.DataBindings.Clear()
        Me.obj_Grade_modifydate.DataBindings.Clear()
        Me.obj_Grade_createby.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each edit box's Text to a column of tbl_MstGrade_Temp. All eight share the form's
    ''' BindingContext entry for that table, so NewData and the save routes call AddNew and
    ''' EndCurrentEdit on that same key to push typed text into the row.
    ''' </summary>
    Private Function BindingStart() As Boolean
        'tblMstGrade_Temp
        Me.obj_Grade_id.DataBindings.Add(New Binding("Text", Me.tbl_MstGrade_Temp, "grade_id"))
        Me.obj_Grade_name.DataBindings.Add(New Binding("Text", Me.tbl_MstGrade_Temp, "grade_name"))
        Me.obj_Grade_description.DataBindings.Add(New Binding("Text", Me.tbl_MstGrade_Temp, "grade_description"))
        Me.obj_Grade_level.DataBindings.Add(New Binding("Text", Me.tbl_MstGrade_Temp, "grade_level"))
        Me.obj_Grade_createdate.DataBindings.Add(New Binding("Text", Me.tbl_MstGrade_Temp, "grade_createdate"))
        Me.obj_Grade_modifyby.DataBindings.Add(New Binding("Text", Me.tbl_MstGrade_Temp, "grade_modifyby"))
        Me.obj_Grade_modifydate.DataBindings.Add(New Binding("Text", Me.tbl_MstGrade_Temp, "grade_modifydate"))
        Me.obj_Grade_createby.DataBindings.Add(New Binding("Text", Me.tbl_MstGrade_Temp, "grade_createby"))

        Return True
    End Function

#End Region

#Region "Toolbar Event"
    ''' <summary>
    ''' Resets the record tab to a blank grade with an empty position list. Load, the New button and
    ''' entering the record tab with no list row all use it.
    ''' </summary>
    Private Function uiMstGrade_NewData() As Boolean
        ' FormBeforeNew is raised before anything is cleared, so a handler still sees the previous
        ' record.
        RaiseEvent FormBeforeNew()
        Me.tbl_MstGrade_Temp.Clear()
        Me.objFormError.Clear()

        ' Row buttons stay disabled on a blank record until btnSave_Click or a switch to the
        ' record tab enables them.
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False

        ' The position table is rebuilt from its schema rather than only cleared, so the grid gets
        ' a table with these defaults. New rows take grade_id 0 until a save stamps the real id.
        ' position_id counts up locally by ten: the first added row gets 10 and the third gets 30.
        Me.tbl_MstPosition.Clear()
        Me.tbl_MstPosition = clsDataset.CreateTblMstPosition
        Me.tbl_MstPosition.Columns("grade_id").DefaultValue = 0
        Me.tbl_MstPosition.Columns("position_id").DefaultValue = DBNull.Value
        Me.tbl_MstPosition.Columns("position_id").AutoIncrement = True
        Me.tbl_MstPosition.Columns("position_id").AutoIncrementSeed = 10
        Me.tbl_MstPosition.Columns("position_id").AutoIncrementStep = 10
        Me.DgvMstPosition.DataSource = Me.tbl_MstPosition

        ' Ends any pending edit on the cleared header before adding the blank row.
        Me.BindingContext(Me.tbl_MstGrade_Temp).EndCurrentEdit()

        Try
            ' AddNew goes through the currency manager so the bound boxes show the new row. The
            ' following EndCurrentEdit commits it to the table as an Added row, which later makes
            ' the save routes treat it as an insert.
            Me.BindingContext(Me.tbl_MstGrade_Temp).AddNew()

            Me.BindingContext(Me.tbl_MstGrade_Temp).EndCurrentEdit()
            Me.BindingContext(Me.tbl_MstPosition).EndCurrentEdit()
            ' The snapshots are taken after the blank row exists, so an untouched new record
            ' compares equal in ConfirmSaveBeforeMove and moving away causes no prompt.
            Me.tbl_MstGrade_Temp_Size = clsUtil.GetDataTableSize(tbl_MstGrade_Temp)
            Me.tbl_MstPosition_Size = clsUtil.GetDataTableSize(tbl_MstPosition)

        Catch ex As Exception
            ' Only the exception's Source is shown, and the function returns False.
            MessageBox.Show(ex.Source)

        End Try

    End Function

    ''' <summary>
    ''' Refills the list with one page of grades matching the search controls, then recomputes the
    ''' total page count and the navigator buttons.
    ''' </summary>
    Private Function uiMstGrade_Retrieve() As Boolean
        Dim strFilter As String = ""
        Dim intRows As Integer = 0
        Dim FilterCondition As String = ""
        Dim strFilterDefault As String = ""
        Dim strquery As String
        ' CStr turns a missing selection into an empty string, which matches no category, so no
        ' condition is added.
        strquery = CStr(cboCategories.SelectedItem)
        strFilter = strFilterDefault

        Me.tbl_MstGrade.Clear()
        Try
            ' A non-numeric page size throws and is reported by the message box at the end. A size
            ' of zero or less leaves the list empty, because the table was already cleared.
            Me.Page = Me.bnrow.Text
            If Me.Page <= 0 Then Exit Function

            ' Each branch wraps its condition in parentheses and joins it with AND after an
            ' earlier one. strquery holds a single category, so at most one condition is added. ID
            ' goes through clsUtil.RefParser, while NAME and DESCRIPTION go through RefParserLike.
            If Me.chkCategories.Checked Then

                If strquery = "ID" Then
                    FilterCondition = clsUtil.RefParser("grade_id", Me.txtSearchID)
                    If strFilterDefault = "" Then
                        strFilterDefault = " (" & FilterCondition & ") "
                    Else
                        strFilterDefault = strFilterDefault & " AND  (" & FilterCondition & ") "
                    End If
                End If
                If strquery = "DESCRIPTION" Then
                    FilterCondition = clsUtil.RefParserLike("grade_description", Me.txtSearchID)
                    If strFilterDefault = "" Then
                        strFilterDefault = " (" & FilterCondition & ") "
                    Else
                        strFilterDefault = strFilterDefault & " AND  (" & FilterCondition & ") "
                    End If
                End If
                If strquery = "NAME" Then
                    FilterCondition = clsUtil.RefParserLike("grade_name", Me.txtSearchID)
                    If strFilterDefault = "" Then
                        strFilterDefault = " (" & FilterCondition & ") "
                    Else
                        strFilterDefault = strFilterDefault & " AND  (" & FilterCondition & ") "
                    End If
                End If
            End If


            strFilter = strFilterDefault
            ' Passes the stored procedure name, the filter (empty when the category box is
            ' unchecked), the page number from bnpage, the rows per page and the channel.
            Me.DataFillPage(Me.tbl_MstGrade, "gcMstGrade_SelectWS", strFilter, Me.bnpage.Text, Me.Page, Me._CHANNEL)

            ' Every returned row carries the total match count in its "rows" column, so the first
            ' row is enough. An empty page leaves the count at 0, which gives 0 total pages.
            If Me.tbl_MstGrade.Rows.Count > 0 Then
                intRows = Me.tbl_MstGrade.Rows(0)("rows")
            End If

            Me.DgvMstGrade.DataSource = Me.tbl_MstGrade

            ' Ceiling of rows divided by page size. With 45 rows at 20 per page, 45 Mod 20 = 5 >
            ' 0, so Floor(2.25) + 1 = 3 pages; with 40 rows the result is 40 / 20 = 2. IIf
            ' evaluates both branches, which is harmless because Page is known to be above zero.
            Me.bntotalPages.Text = IIf(intRows Mod Page > 0, _
                                       Math.Floor(intRows / Page) + 1, _
                                       intRows / Page)
            ' Navigator buttons are recomputed against the new total page count.
            Me.FormatToolbarList()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Toolbar save through the web service. Pending header and position changes are bundled into
    ''' one DataSet, the service stores them, and the header is reloaded from the returned tables.
    ''' The list is updated and positions are reloaded from the server. On error the message box is
    ''' shown and both tables keep their pending changes.
    ''' </summary>
    Private Function uiMstGrade_Save() As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim rowstate As DataRowState
        Dim saveresult As FormSaveResult
        ' Starts as an empty object. It is set from row 0 only when changes exist, so with no
        ' changes FormAfterSave receives it unset.
        Dim grade_id As New Object
        Dim i As Integer = 0

        Dim dstb As New DataSet
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(grade_id)

        ' Pushes text still in the bound boxes into the row. Without this, GetChanges would miss
        ' the last edit.
        BindingContext(tbl_MstGrade_Temp).EndCurrentEdit()

        Dim tbl_MstGrade_Temp_Changes As DataTable = Me.tbl_MstGrade_Temp.GetChanges

        Dim tbl_MstPosition_Changes As DataTable
        ' EndEdit commits the grid cell being typed in, and EndCurrentEdit then commits its row,
        ' so GetChanges sees positions edited just before Save.
        Me.DgvMstPosition.EndEdit()
        Me.BindingContext(tbl_MstPosition).EndCurrentEdit()
        tbl_MstPosition_Changes = Me.tbl_MstPosition.GetChanges
        If Not tbl_MstGrade_Temp_Changes Is Nothing Or
           Not tbl_MstPosition_Changes Is Nothing Then

            Try


                ' Both values come from the live header rather than the change copy, so they exist
                ' even when only positions changed. If the header table is empty, Rows(0) throws
                ' and the catch reports a save error.
                rowstate = tbl_MstGrade_Temp.Rows(0).RowState
                grade_id = tbl_MstGrade_Temp.Rows(0)("grade_id")
                ' kalau ada data Master yang baru
                If Not tbl_MstGrade_Temp_Changes Is Nothing Then
                    ' A DataTable can belong to only one DataSet, which is why the detached
                    ' GetChanges copy is added. It is renamed so the service and the read-back
                    ' find it by name.
                    dstb.Tables.Add(tbl_MstGrade_Temp_Changes)
                    dstb.Tables(dstb.Tables.Count - 1).TableName = "tbl_grade_Temp"

                End If


                If Not tbl_MstPosition_Changes Is Nothing Then
                    For i = 0 To tbl_MstPosition.Rows.Count - 1
                        If tbl_MstPosition.Rows(i).RowState = DataRowState.Added Then

                            tbl_MstPosition.Rows(i).Item("grade_id") = grade_id

                        End If
                    Next
                    dstb.Tables.Add(tbl_MstPosition_Changes)
                    dstb.Tables(dstb.Tables.Count - 1).TableName = "tbl_position_Temp"

                End If

                ' Sends the bundle, the grade id and the user name. A False reply is turned into
                ' an exception so it takes the same error path as a failed call.
                Dim hasilku As Boolean = Me.wsDataset.uiMstGrade_Save(dstb, grade_id, UserName)
                If Not hasilku Then Throw New Exception("Cannot Save Data")

                If Not tbl_MstGrade_Temp_Changes Is Nothing Then
                    Me.tbl_MstGrade_Temp.Clear()
                    ' Reloads the temp record from the table sent as tbl_grade_Temp, then accepts
                    ' it so it no longer counts as changed; a new grade's id is read back from it.
                    Me.tbl_MstGrade_Temp.Merge(dstb.Tables("tbl_grade_Temp"))
                    Me.tbl_MstGrade_Temp.AcceptChanges()
                    grade_id = tbl_MstGrade_Temp.Rows(0)("grade_id")
                End If


                ' Added position rows are stamped with the id read back after saving, so local
                ' rows point to the saved grade even before the reload below.
                For i = 0 To tbl_MstPosition.Rows.Count() - 1
                    If tbl_MstPosition.Rows(i).RowState = DataRowState.Added Then

                        tbl_MstPosition.Rows(i).Item("grade_id") = grade_id

                    End If
                Next


                ' The row state captured before saving decides how the list changes. A new grade
                ' is merged in. An edited one is removed at the current list position and merged
                ' back. Setting Position to Count is clamped by the currency manager to the last
                ' row, so the saved grade becomes current.
                If rowstate = DataRowState.Added Then
                    Me.tbl_MstGrade.Merge(tbl_MstGrade_Temp)
                    Me.BindingContext(tbl_MstGrade).Position = Me.BindingContext(tbl_MstGrade).Count
                ElseIf rowstate = DataRowState.Modified Then
                    Dim RowIndex As Integer = Me.BindingContext(tbl_MstGrade).Position
                    tbl_MstGrade.Rows.Remove(tbl_MstGrade.DefaultView(RowIndex).Row)
                    tbl_MstGrade.Merge(tbl_MstGrade_Temp)
                    Me.BindingContext(tbl_MstGrade).Position = Me.BindingContext(tbl_MstGrade).Count
                End If

                saveresult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' When the grid still shows positions they are reloaded from the server, which
                ' replaces the table and its local placeholder ids. Otherwise AcceptChanges drops
                ' rows marked Deleted, so an emptied list counts as saved.
                If DgvMstPosition.Rows.Count > 0 Then

                    Me.uiMstGrade_OpenRowDetil(grade_id, dbConn)

                Else
                    Me.tbl_MstPosition.AcceptChanges()
                End If
            Catch ex As Exception

                ' If the service call fails or returns False, neither table has been cleared or
                ' accepted yet, so the edits stay pending for another attempt.
                saveresult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
            End Try
        Else

            ' Reached when neither the header nor the positions have pending changes after the
            ' edits are committed.
            saveresult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised for success, error and no-change outcomes alike, with the id as last known.
        RaiseEvent FormAfterSave(grade_id, saveresult) ' Trigger Event
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Writes header changes through OleDb stored procedures inside the caller's transaction; only
    ''' ConfirmSaveBeforeMove calls it. The adapter chooses the insert or update command from each
    ''' row's RowState. With no DeleteCommand set, a Deleted header row would make Update throw.
    ''' </summary>
    Private Function uiMstGrade_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, _
                                             ByRef dbTrans As OleDb.OleDbTransaction, _
                                             ByRef grade_id As Object, _
                                             ByVal objTbl As DataTable, _
                                             ByVal MasterDataState As DataRowState) As Boolean


        Dim cmdInsertMstGrade As New OleDb.OleDbCommand("gcMstGrade_Insert", dbConn)
        cmdInsertMstGrade.CommandType = CommandType.StoredProcedure

        ' Each parameter takes its value from the named source column of the row being written.
        ' OleDb matches stored procedure parameters by position, not by name, so this order must
        ' follow the procedure's parameter list.
        cmdInsertMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_id", OleDb.OleDbType.VarWChar, 10, "grade_id"))
        cmdInsertMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_name", OleDb.OleDbType.VarWChar, 50, "grade_name"))
        cmdInsertMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_description", OleDb.OleDbType.VarWChar, 200, "grade_description"))
        cmdInsertMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_level", OleDb.OleDbType.Integer, 4, "grade_level"))
        cmdInsertMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_createdate", OleDb.OleDbType.DBTimeStamp, 8, "grade_createdate"))
        cmdInsertMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_modifyby", OleDb.OleDbType.VarWChar, 40, "grade_modifyby"))
        cmdInsertMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "grade_modifydate"))
        cmdInsertMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_createby", OleDb.OleDbType.VarWChar, 40, "grade_createby"))

        Dim cmdUpdateMstGrade As New OleDb.OleDbCommand("gcMstGrade_Update", dbConn)
        cmdUpdateMstGrade.CommandType = CommandType.StoredProcedure

        cmdUpdateMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_id", OleDb.OleDbType.VarWChar, 10, "grade_id"))
        cmdUpdateMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_name", OleDb.OleDbType.VarWChar, 50, "grade_name"))
        cmdUpdateMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_description", OleDb.OleDbType.VarWChar, 200, "grade_description"))
        cmdUpdateMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_level", OleDb.OleDbType.Integer, 4, "grade_level"))
        cmdUpdateMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_createdate", OleDb.OleDbType.DBTimeStamp, 8, "grade_createdate"))
        cmdUpdateMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_modifyby", OleDb.OleDbType.VarWChar, 40, "grade_modifyby"))
        cmdUpdateMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "grade_modifydate"))
        cmdUpdateMstGrade.Parameters.Add(New OleDb.OleDbParameter("@grade_createby", OleDb.OleDbType.VarWChar, 40, "grade_createby"))

        ' Both commands join the caller's transaction, which OleDb requires when the connection
        ' has an open transaction.
        cmdInsertMstGrade.Transaction = dbTrans
        cmdUpdateMstGrade.Transaction = dbTrans



        Dim adapter As New OleDb.OleDbDataAdapter
        With adapter
            .UpdateCommand = cmdUpdateMstGrade
            .InsertCommand = cmdInsertMstGrade
        End With

        Try
            ' Update runs one command per changed row and accepts each row it writes, so the rows
            ' stop counting as changed.
            adapter.Update(objTbl)

            ' grade_id is ByRef, so the caller continues with this value when it saves the
            ' positions.
            grade_id = objTbl.Rows(0)("grade_id")

            ' The header is refilled from the written rows; the caller then accepts it, and on
            ' failure the caller restores its own copy.
            Me.tbl_MstGrade_Temp.Clear()
            Me.tbl_MstGrade_Temp.Merge(objTbl)

        Catch oleExc As OleDb.OleDbException
            ' Both failures are rethrown as plain exceptions naming this method, so the caller's
            ' single catch rolls back the transaction.
            Throw New Exception("Error Saving Data at Me.uiMstGrade_SaveMaster(tbl_MstGrade_Temp_Changes)" & _
                  vbCrLf & "OLE DB Error: " & oleExc.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstGrade_SaveMaster(tbl_MstGrade_Temp_Changes)" & _
                  vbCrLf & ex.Message)
        End Try

        Return True
    End Function

    Private Function uiMstGrade_SaveDetil(ByRef dbConn As OleDb.OleDbConnection, _
                              ByRef dbTrans As OleDb.OleDbTransaction, _
                              ByRef grade_id As Object, _
                              ByVal objTbl As DataTable, _
                              ByVal MasterDataState As DataRowState) As Boolean

        Dim cmdInsertMstPosition As New OleDb.OleDbCommand("gcMstPosition_Insert", dbConn)
        cmdInsertMstPosition.CommandType = CommandType.StoredProcedure

        ' position_id comes from the row, so new rows are sent with their local auto-numbered
        ' values from NewData, such as 10 or 20.
        cmdInsertMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_id", OleDb.OleDbType.VarWChar, 20, "position_id"))
        cmdInsertMstPosition.Parameters.Add(New OleDb.OleDbParameter("@office_id", OleDb.OleDbType.VarWChar, 100, "office_id"))
        cmdInsertMstPosition.Parameters.Add(New OleDb.OleDbParameter("@grade_id", OleDb.OleDbType.VarWChar, 100)) ' grade_id ini parent untuk semua data detail sekalipun
        cmdInsertMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_name", OleDb.OleDbType.VarWChar, 50, "position_name"))
        cmdInsertMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_description", OleDb.OleDbType.VarWChar, 200, "position_description"))
        cmdInsertMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_level", OleDb.OleDbType.Integer, 4, "position_level"))
        cmdInsertMstPosition.Parameters("@grade_id").Value = CStr(grade_id)

        Dim cmdUpdateMstPosition As New OleDb.OleDbCommand("gcMstPosition_Update", dbConn)
        cmdUpdateMstPosition.CommandType = CommandType.StoredProcedure

        cmdUpdateMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_id", OleDb.OleDbType.VarWChar, 20, "position_id"))
        cmdUpdateMstPosition.Parameters.Add(New OleDb.OleDbParameter("@office_id", OleDb.OleDbType.VarWChar, 100, "office_id"))
        cmdUpdateMstPosition.Parameters.Add(New OleDb.OleDbParameter("@grade_id", OleDb.OleDbType.VarWChar, 100))
        cmdUpdateMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_name", OleDb.OleDbType.VarWChar, 50, "position_name"))
        cmdUpdateMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_description", OleDb.OleDbType.VarWChar, 200, "position_description"))
        cmdUpdateMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_level", OleDb.OleDbType.Integer, 4, "position_level"))
        cmdUpdateMstPosition.Parameters("@grade_id").Value = CStr(grade_id)

        ' Deleted rows are written with the same six parameters as the other commands, again with
        ' the fixed header id.
        Dim sqlDeleteMstPosition As New OleDb.OleDbCommand("gcMstPosition_Delete", dbConn)
        sqlDeleteMstPosition.CommandType = CommandType.StoredProcedure

        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_id", OleDb.OleDbType.VarWChar, 20, "position_id"))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@office_id", OleDb.OleDbType.VarWChar, 100, "office_id"))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@grade_id", OleDb.OleDbType.VarWChar, 100))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_name", OleDb.OleDbType.VarWChar, 50, "position_name"))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_description", OleDb.OleDbType.VarWChar, 200, "position_description"))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_level", OleDb.OleDbType.Integer, 4, "position_level"))
        sqlDeleteMstPosition.Parameters("@grade_id").Value = CStr(grade_id)


        ' All three commands share the caller's transaction, so a failed position write also rolls
        ' back the header written before it.
        cmdInsertMstPosition.Transaction = dbTrans

        cmdUpdateMstPosition.Transaction = dbTrans

        sqlDeleteMstPosition.Transaction = dbTrans

        Dim adapter As New OleDb.OleDbDataAdapter
        With adapter
            .UpdateCommand = cmdUpdateMstPosition
            .InsertCommand = cmdInsertMstPosition
            .DeleteCommand = sqlDeleteMstPosition
        End With

        Try
            ' The adapter walks the changed rows and picks insert, update or delete by RowState.
            ' Any failure is rethrown as a plain exception for the caller's rollback.
            adapter.Update(objTbl)

        Catch oleExc As OleDb.OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstGrade_SaveDetil(tbl_MstPosition_Changes)" & _
                vbCrLf & "OLE DB Error: " & oleExc.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstGrade_SaveDetil(tbl_MstPosition_Changes)" & _
                 vbCrLf & ex.Message)
        End Try
        Return True


    End Function


    Private Function uiMstGrade_Print() As Boolean

    End Function

    ''' <summary>
    ''' Deletes the list's current grade after a Yes/No prompt. The prompt is skipped when no list
    ''' row is current, or when the record tab shows a new, unsaved grade, so that grade is not
    ''' confused with the highlighted list row.
    ''' </summary>
    Private Function uiMstGrade_Delete() As Boolean
        Dim response As String = ""
        Dim grade_id As New Object
        Me.Cursor = Cursors.WaitCursor
        ' The id passed to both events stays an empty object; it is never set to the deleted
        ' grade's id.
        RaiseEvent FormBeforeDelete(grade_id)
        Me.Cursor = Cursors.WaitCursor

        If Not Me.DgvMstGrade.CurrentRow Is Nothing AndAlso _
           Not (Me.ftabMain.SelectedIndex = 1 AndAlso Me.tbl_MstGrade_Temp.Rows.Count > 0 AndAlso _
                Me.tbl_MstGrade_Temp.Rows(0).RowState = DataRowState.Added) Then
            response = MessageBox.Show("Are you sure want to delete data ?", _
                                       mUiName, _
                                       MessageBoxButtons.YesNo, _
                                       MessageBoxIcon.Question)
            ' The DialogResult was stored as a string of its number. VB compares it with vbYes
            ' numerically, and the two share the same value for Yes.
            If response = vbYes Then
                Me.uiMstGrade_DeleteRow(DgvMstGrade.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(grade_id) ' Trigger Event
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the grade on the server through the web service, then removes its list row and opens
    ''' a neighbour. The grid's column lookup by name ignores case, so "Grade_id" finds the grade_id
    ''' column.
    ''' </summary>
    Private Function uiMstGrade_DeleteRow(ByVal rowIndex As Integer) As Boolean

        Dim grade_id As String = Me.DgvMstGrade.Rows.Item(rowIndex).Cells("Grade_id").Value
        Try

            Me.wsDataset.uiMstGrade_DeleteRow(grade_id)

            ' Opens a neighbour in this order. Deleting the first row opens row 1, then removes
            ' row 0. Deleting the last row opens the one before it. Deleting a middle row removes
            ' it first, then opens the same index, which now holds the next grade: with five rows,
            ' deleting index 2 opens the former index 3.
            If DgvMstGrade.Rows.Count > 1 Then
                Dim row As Integer
                If rowIndex = 0 Then 'baris pertama

                    row = rowIndex + 1
                    Call uiMstGrade_OpenRow(row)
                    Me.tbl_MstGrade.Rows.Remove(Me.tbl_MstGrade.DefaultView(rowIndex).Row)

                ElseIf rowIndex = DgvMstGrade.Rows.Count - 1 Then 'baris terakhir > 1

                    row = rowIndex - 1
                    Call uiMstGrade_OpenRow(row)
                    Me.tbl_MstGrade.Rows.Remove(Me.tbl_MstGrade.DefaultView(rowIndex).Row)
                Else 'baris tengah > 2
                    Me.tbl_MstGrade.Rows.Remove(Me.tbl_MstGrade.DefaultView(rowIndex).Row)
                    Call uiMstGrade_OpenRow(rowIndex)

                End If
            Else 'baris satu2nya ( = 1)
                ' When the only row is deleted, the header record is emptied and the position grid
                ' is left as it was.
                Me.tbl_MstGrade_Temp.Clear()
                Me.tbl_MstGrade.Rows.Remove(Me.tbl_MstGrade.DefaultView(rowIndex).Row)
            End If
        Catch oleExc As OleDb.OleDbException
            MessageBox.Show(oleExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Function

    Private Function uiMstGrade_DeleteRowDetil(ByRef dbTrans As OleDb.OleDbTransaction, _
                                               ByRef grade_id As Object, _
                                               ByVal objTbl As DataTable) As Boolean

        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim sqlDeleteMstPosition As New OleDb.OleDbCommand("gcMstPosition_Delete", dbConn)

        sqlDeleteMstPosition.CommandType = CommandType.StoredProcedure

        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_id", OleDb.OleDbType.VarWChar, 20, "position_id"))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@office_id", OleDb.OleDbType.VarWChar, 100, "office_id"))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@grade_id", OleDb.OleDbType.VarWChar, 100))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_name", OleDb.OleDbType.VarWChar, 50, "position_name"))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_description", OleDb.OleDbType.VarWChar, 200, "position_description"))
        sqlDeleteMstPosition.Parameters.Add(New OleDb.OleDbParameter("@position_level", OleDb.OleDbType.Integer, 4, "position_level"))
        sqlDeleteMstPosition.Parameters("@grade_id").Value = CStr(grade_id)

        sqlDeleteMstPosition.Transaction = dbTrans

        Dim adapter As New OleDb.OleDbDataAdapter
        With adapter
            .DeleteCommand = sqlDeleteMstPosition
        End With

        Try
            adapter.Update(objTbl)

            grade_id = objTbl.Rows(0)("grade_id")

            Me.tbl_MstGrade_Temp.Clear()
            Me.tbl_MstGrade_Temp.Merge(objTbl)

        Catch oleExc As OleDb.OleDbException
            Throw New Exception("Error Deleting Data at Me.uiMstGrade_DeleteDetail(tbl_MstGrade_Temp_Changes)" & _
                vbCrLf & "OLE DB Error: " & oleExc.Message)
        Catch ex As Exception
            Throw New Exception("Error Deleting Data at Me.uiMstGrade_DeleteDetail(tbl_MstGrade_Temp_Changes)" & _
                vbCrLf & ex.Message)
        Finally
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Loads the grade at the given list row into the record tab: header first, then positions. The
    ''' loading window is hidden in Finally on both outcomes. Failures inside the Try are only
    ''' shown, so callers such as DeleteRow and SelectedIndexChanged carry on and still get True.
    ''' </summary>
    Private Function uiMstGrade_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        ' The id is read from the grid cell in the grade_id column that FormatDgvMstGrade creates.
        Dim grade_id As String = Me.DgvMstGrade.Rows.Item(rowIndex).Cells("grade_id").Value
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(grade_id)
        fLoadingIndicator.Show()

        Try
            Me.uiMstGrade_OpenRowMaster(grade_id, dbConn)
            Me.uiMstGrade_OpenRowDetil(grade_id, dbConn)

        Catch eX As Exception
            MessageBox.Show(eX.Message, "Master Grade: uiMstGrade_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(grade_id) ' Trigger Event

        Me.Cursor = Cursors.Arrow

        Return True
    End Function

    ''' <summary>
    ''' Fetches the positions for a grade through the web service and swaps in the returned table.
    ''' The id goes through CInt, so a non-numeric id throws here and is rethrown with this method's
    ''' name. The returned table replaces the one NewData prepared, so its auto-numbering and
    ''' grade_id default no longer apply.
    ''' </summary>
    Private Function uiMstGrade_OpenRowDetil(ByVal grade_id As String, _
                                             ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim dstb As New DataSet

        Me.fLoadingIndicator.SetMessage("Loading Open Data Master")
        Me.fLoadingIndicator.Refresh()

        ' The old table is emptied before the fetch, so after a failure the grid shows no
        ' positions rather than the previous grade's.
        Me.tbl_MstPosition.Clear()
        Try

            Me.wsDataset.uiMstGrade_OpenRowDetil(dstb, CInt(grade_id))
            Me.tbl_MstPosition = dstb.Tables("tbl_MstPosition")
            Me.DgvMstPosition.DataSource = Me.tbl_MstPosition
        Catch ex As Exception
            Throw New Exception("Master Grade: uiMstGrade_OpenRowDetil()" & vbCrLf & ex.Message)
        End Try

    End Function

#End Region

#Region "Detil Record"

    ''' <summary>
    ''' AddNew through the position table's currency manager adds a row that the grid shows at once.
    ''' On a table built by NewData it gets the next auto-numbered position_id and a grade_id of 0.
    ''' </summary>
    Private Function uiMstGrade_RowDetilAdd() As Boolean
        Me.BindingContext(Me.tbl_MstPosition).AddNew()
    End Function

    ''' <summary>
    ''' Reading SelectedCells(0) throws when nothing is selected, and that exception serves as the
    ''' exit test. Removing a row from a bound grid deletes its DataRow. An Added row simply
    ''' vanishes, while a loaded row becomes Deleted and is sent as a delete on the next save.
    ''' </summary>
    Private Function uiMstGrade_RowDetilDelete() As Boolean
        Try
            Dim Isiku As DataGridViewCell = Me.DgvMstPosition.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        If Not Me.DgvMstPosition.CurrentRow Is Nothing Then
            If Me.DgvMstPosition.CurrentRow.IsNewRow = False Then
                Me.DgvMstPosition.Rows.Remove(Me.DgvMstPosition.CurrentRow)
            End If
        End If
    End Function

    ''' <summary>
    ''' Shared pattern of the four navigators. On the list tab the move is free. On the record tab,
    ''' unless DATA_ISLOCKED, pending edits trigger a Yes/No/Cancel prompt, and only a True answer
    ''' lets the selection move. With an empty list nothing happens.
    ''' </summary>
    Private Function uiMstGrade_First() As Boolean
        Dim StrMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim CurrentTabPage As Integer = Me.ftabMain.SelectedIndex

        Dim ValidateData As Boolean
        If Me.DgvMstGrade.Rows.Count > 0 Then
            If CurrentTabPage = 1 Then
                If DATA_ISLOCKED Then
                    ValidateData = True
                Else
                    ValidateData = Me.uiMstGrade_ConfirmSaveBeforeMove(StrMessage)
                End If
            Else
                ValidateData = True
            End If

            If ValidateData Then
                ' Column 1 is the Name column. Moving CurrentCell changes the grid's current row,
                ' and RefreshPosition then reloads the record only when the record tab is showing.
                Me.DgvMstGrade.CurrentCell = Me.DgvMstGrade(1, 0)
                Me.uiMstGrade_RefreshPosition()
            End If
        End If

    End Function

    Private Function uiMstGrade_Prev() As Boolean

        Dim StrMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        Dim CurrentTabPage As Integer = Me.ftabMain.SelectedIndex

        Dim ValidateData As Boolean
        If Me.DgvMstGrade.Rows.Count > 0 Then
            If CurrentTabPage = 1 Then
                If DATA_ISLOCKED Then
                    ValidateData = True
                Else
                    ValidateData = Me.uiMstGrade_ConfirmSaveBeforeMove(StrMessage)
                End If
            Else
                ValidateData = True
            End If

            If ValidateData Then
                ' At the first row the selection stays and nothing reloads, even after the prompt
                ' has saved the edits.
                If Me.DgvMstGrade.CurrentCell.RowIndex > 0 Then
                    Me.DgvMstGrade.CurrentCell = Me.DgvMstGrade(1, Me.DgvMstGrade.CurrentCell.RowIndex - 1)
                    Me.uiMstGrade_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstGrade_Next() As Boolean
        Dim StrMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim CurrentTabPage As Integer = Me.ftabMain.SelectedIndex

        Dim ValidateData As Boolean
        If Me.DgvMstGrade.Rows.Count > 0 Then
            If CurrentTabPage = 1 Then
                If DATA_ISLOCKED Then
                    ValidateData = True
                Else
                    ValidateData = Me.uiMstGrade_ConfirmSaveBeforeMove(StrMessage)
                End If
            Else
                ValidateData = True
            End If

            If ValidateData Then
                ' At the last row of the page the selection stays; moving to another page goes
                ' through the navigator instead.
                If Me.DgvMstGrade.CurrentCell.RowIndex < Me.DgvMstGrade.Rows.Count - 1 Then
                    Me.DgvMstGrade.CurrentCell = Me.DgvMstGrade(1, Me.DgvMstGrade.CurrentCell.RowIndex + 1)
                    Me.uiMstGrade_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstGrade_Last() As Boolean
        Dim StrMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim CurrentTabPage As Integer = Me.ftabMain.SelectedIndex

        Dim ValidateData As Boolean

        If Me.DgvMstGrade.Rows.Count > 0 Then
            If CurrentTabPage = 1 Then
                ' kalau di page "individual record" 
                If DATA_ISLOCKED Then
                    ' & data di lock, pindah rekord akan dianggap sebagai cancel editing, maka tidak perlu konfirmasi apakah mau disimpan
                    ValidateData = True
                Else
                    ' kalau data tidak di lock, akan ditanyakan apakah data akan disimpan sebelum pindah rekord
                    ValidateData = Me.uiMstGrade_ConfirmSaveBeforeMove(StrMessage)
                End If
            Else
                'kalau data di page "brow list" pasti bisa pindah2 rekord
                ValidateData = True
            End If

            If ValidateData Then
                ' Jumps to the last row of the loaded page, not of the whole result.
                Me.DgvMstGrade.CurrentCell = Me.DgvMstGrade(1, Me.DgvMstGrade.Rows.Count - 1)
                Me.uiMstGrade_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' On the record tab this reopens whatever row is now current, replacing the edit tables. Any
    ''' edit the user chose not to save is discarded here.
    ''' </summary>
    Private Function uiMstGrade_RefreshPosition() As Boolean
        Dim CurrentTabPage As Integer = Me.ftabMain.SelectedIndex

        If CurrentTabPage = 1 Then
            ' kalau di page "individual record" 
            Me.uiMstGrade_OpenRow(DgvMstGrade.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when a move or new record may go ahead. Yes saves, No discards by allowing the
    ''' move, and Cancel or a failed save blocks it. Unlike the toolbar save, this route writes
    ''' directly through OleDb in one transaction that covers header and positions.
    ''' </summary>
    Private Function uiMstGrade_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim dbTrans As OleDb.OleDbTransaction
        Dim grade_id As New Object
        Dim i As Integer = 0
        Dim rowstate As DataRowState
        Dim saveresult As FormSaveResult

        Dim ValidateData As Boolean = True
        Dim boolValidateIsChanges As Boolean = False

        'save Master Detil 
        Me.BindingContext(tbl_MstGrade_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstPosition).EndCurrentEdit()
        ' The sizes are compared with the snapshots taken in uiMstGrade_NewData. When both match
        ' and no row is Modified, this counts as no change and returns without asking.
        If clsUtil.GetDataTableSize(tbl_MstGrade_Temp) = tbl_MstGrade_Temp_Size And tbl_MstGrade_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
        clsUtil.GetDataTableSize(tbl_MstPosition) = tbl_MstPosition_Size And tbl_MstPosition.GetChanges(DataRowState.Modified) Is Nothing Then
            boolValidateIsChanges = False
            Return True
        Else
            boolValidateIsChanges = True
        End If


        ' Reaching this point means a size or Modified difference was found, so this block always
        ' runs.
        If Not Me.DgvMstGrade.CurrentCell Is Nothing Or _
         boolValidateIsChanges Then

            BindingContext(tbl_MstGrade_Temp).EndCurrentEdit()
            Dim tbl_MstGrade_Temp_Changes As DataTable = Me.tbl_MstGrade_Temp.GetChanges

            Dim tbl_MstPosition_Changes As DataTable
            Me.DgvMstPosition.EndEdit()
            BindingContext(tbl_MstPosition).EndCurrentEdit()
            tbl_MstPosition_Changes = Me.tbl_MstPosition.GetChanges


            ' Sizes can differ while neither table reports pending changes; the move is then
            ' allowed without a prompt.
            If Not tbl_MstGrade_Temp_Changes Is Nothing Or _
            Not tbl_MstPosition_Changes Is Nothing Then

                Dim Answer As System.Windows.Forms.DialogResult
                Answer = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case Answer
                    Case Windows.Forms.DialogResult.Yes

                        RaiseEvent FormBeforeSave(grade_id)

                        Dim blnDataValidated As Boolean

                        ' The transaction starts before any write, and Finally closes the
                        ' connection whether it committed or rolled back.
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction
                        ' SaveMaster refills the header before the positions are written. This
                        ' copy lets a later failure restore the header with its original pending
                        ' state.
                        Dim tbl_MstGrade_Temp_Saved As DataTable = Me.tbl_MstGrade_Temp.Copy()

                        Try

                            ' The row state is captured before AcceptChanges turns it Unchanged,
                            ' because the list update after the commit depends on it.
                            rowstate = tbl_MstGrade_Temp.Rows(0).RowState
                            grade_id = tbl_MstGrade_Temp.Rows(0)("grade_id")

                            ' kalau ada data Master yang baru
                            If Not tbl_MstGrade_Temp_Changes Is Nothing Then
                                ' SaveMaster either returns True or throws, so the False check is
                                ' an extra guard that also leads to rollback.
                                blnDataValidated = Me.uiMstGrade_SaveMaster(dbConn, dbTrans, grade_id, tbl_MstGrade_Temp_Changes, rowstate)

                                If Not blnDataValidated Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If

                                Me.tbl_MstGrade_Temp.AcceptChanges()

                            End If


                            If Not tbl_MstPosition_Changes Is Nothing Then

                                ' Added rows are stamped locally; SaveDetil sends the header id
                                ' for every row anyway through its fixed parameter.
                                For i = 0 To tbl_MstPosition.Rows.Count - 1
                                    If tbl_MstPosition.Rows(i).RowState = DataRowState.Added Then

                                        tbl_MstPosition.Rows(i).Item("grade_id") = grade_id

                                    End If
                                Next

                                ' Uses grade_id as handed back by SaveMaster when the header was
                                ' saved, or as read from row 0 when only positions changed.
                                blnDataValidated = Me.uiMstGrade_SaveDetil(dbConn, dbTrans, grade_id, tbl_MstPosition_Changes, rowstate)

                                If Not blnDataValidated Then
                                    Throw New Exception("Cannot Save Detil Data")
                                End If

                                Me.tbl_MstPosition.AcceptChanges()

                            End If

                            ' Commits only after both writes succeed. Any exception before this
                            ' point rolls back the header and the positions together.
                            dbTrans.Commit()

                            If rowstate = DataRowState.Added Then
                                ' A new grade is appended to the list, and the clamped Position
                                ' makes it the current row.
                                Me.tbl_MstGrade.Merge(tbl_MstGrade_Temp)
                                Me.BindingContext(tbl_MstGrade).Position = Me.BindingContext(tbl_MstGrade).Count

                            ElseIf rowstate = DataRowState.Modified Then
                                ' An edited grade is removed at the current list position and
                                ' merged back, so it moves to the end of the list. Position counts
                                ' rows of the list's sorted view, so the row is taken from that view.
                                Dim RowIndex As Integer = Me.BindingContext(tbl_MstGrade).Position
                                tbl_MstGrade.Rows.Remove(tbl_MstGrade.DefaultView(RowIndex).Row)

                                tbl_MstGrade.Merge(tbl_MstGrade_Temp)
                                Me.BindingContext(tbl_MstGrade).Position = Me.BindingContext(tbl_MstGrade).Count
                            End If

                            saveresult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ValidateData = True
                        Catch ex As Exception
                            ' Rollback plus restoring the copied header brings back the unsaved
                            ' edits, and returning False keeps the user on this record.
                            dbTrans.Rollback()
                            Me.tbl_MstGrade_Temp.Clear()
                            Me.tbl_MstGrade_Temp.Merge(tbl_MstGrade_Temp_Saved)
                            saveresult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ValidateData = False
                        Finally
                            dbConn.Close()
                        End Try


                        ' Raised only when the user chose Yes, with the save's outcome.
                        RaiseEvent FormAfterSave(grade_id, saveresult)

                    Case Windows.Forms.DialogResult.No ' kalau tidak mau confirm simpan data

                        ValidateData = True

                    Case Windows.Forms.DialogResult.Cancel ' kalau cancel batal berpindah record
                        ValidateData = False
                End Select
            Else
                ValidateData = True
            End If
        End If
        Return ValidateData


    End Function


    ''' <summary>
    ''' Returns True and shows a warning when the grade name box is empty, placing the error icon
    ''' beside it. The throw routes the message to the single display in the catch. When valid, the
    ''' icon is cleared and False is returned so btnSave_Click goes on to save.
    ''' </summary>
    Private Function uiMstGrade_FormError() As Boolean

        Try
            Dim ErrMessage As String = ""
            Dim adaerror As Boolean = False

            If Me.obj_Grade_name.Text = "" Then
                ErrMessage = "Grade Name Can't be Empty!!!"
                Me.objFormError.SetError(Me.obj_Grade_name, ErrMessage)
                Throw New Exception(ErrMessage)

            Else
                Me.objFormError.SetError(Me.obj_Grade_name, "")

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function

#End Region


#Region "Initialization"

    ''' <summary>
    ''' Reads launch parameters when hosted, loads settings and lookups when running as the main
    ''' control or standalone, then builds layout, bindings and a blank record. The toolbar is left
    ''' in list-tab mode.
    ''' </summary>
    Private Sub uiMstGrade_Load(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles MyBase.Load


        Dim myCollection As New Collection

        ' The host's parameter string supplies program, session and company settings. Without a
        ' host, the field defaults stay in force, so both company search controls stay disabled.
        If Not Me.Browser Is Nothing Then
            myCollection = GetParameterCollection(Me.Parameter)

            Me._PROGID = GetValueFromParameter(myCollection, "PROGID")
            Me._SESSIONID = GetValueFromParameter(myCollection, "SESSIONID")
            Me._company = GetValueFromParameter(myCollection, "company")
            Me._company_CANBE_CHANGED = GetBolValueFromParameter(myCollection, "company_CANBE_CHANGED")
            Me._company_CANBE_BROWSED = GetBolValueFromParameter(myCollection, "company_CANBE_BROWSED")

        End If

        Me.DgvMstGrade.DataSource = Me.tbl_MstGrade
        ' kalau open objek ini langsung dari Menu, sebelumnya "Browser" tidak di assign, collection belum ada dan harus di set dulu.
        If (Me.Browser IsNot Nothing And Me.Name = "MainControl") Or _
           (Me.Browser Is Nothing And (Not Application.ProductName = "TransBrowser")) Then
            Call MergeProgramSetting(_PROGID)
            ' The office lookup is filled only under this condition, and the combo binding at the
            ' end uses the same test, so the combo never binds to an unfilled table.
            Call DataFillFromCache(Me.tbl_MstGrade_office, "gc_MstOffice_SelectComboDefault", "", "")

        End If

        ' The service address is set before any call to the web service.
        Me.wsDataset.Url = ServiceUrl

        Me.FormatToolbarList()
        If (Me.Browser IsNot Nothing And Me.Name = "MainControl") Or _
           (Me.Browser Is Nothing And (Not Application.ProductName = "TransBrowser")) Then
            ' Rows per page come from the program settings. If this is skipped, Page stays 0 and
            ' Retrieve returns an empty list until a size is typed into bnrow.
            Me.Page = Me.GetSetting("page")
        End If

        Me.bnrow.Text = Me.Page

        ' Order matters: the grids and boxes must exist before bindings are added, old bindings
        ' must go before new ones, and NewData then adds the blank row the bound boxes display.
        Call InitLayoutUI()
        Call BindingStop()
        Call BindingStart()
        Call uiMstGrade_NewData()
        ' Matches the list-tab toolbar state that SelectedIndexChanged sets when returning to tab
        ' 0.
        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnLoad.Enabled = True

        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False

        Me.tbtnQuery.Enabled = True

        ' The company search box and list follow the launch parameters separately, so each can be
        ' locked on its own.
        Me.chkSearchcompany.Enabled = Me._company_CANBE_CHANGED
        Me.cboSearchcompany.Enabled = Me._company_CANBE_BROWSED

        If (Me.Browser IsNot Nothing And Me.Name = "MainControl") Or _
           (Me.Browser Is Nothing And (Not Application.ProductName = "TransBrowser")) Then
            Me.CreateDataGridViewComboBinding(Me.DgvMstPosition, _
                                                   "office_id", _
                                                   "office_id", _
                                                   "office_name", _
                                                   tbl_MstGrade_office)
        End If

    End Sub
#End Region

#Region "Tab and Datagrid"

    ''' <summary>
    ''' Switches the toolbar between list mode and record mode and swaps the tab colours. Entering
    ''' the record tab opens the list's current row, or a blank record when the list has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ftabMain.SelectedIndexChanged

        Select Case ftabMain.SelectedIndex
            Case 0 'Tab List
                ' kalau ditab0 "list" , toolbar untuk add dan save harus di disable 
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True

                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False

                Me.ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1 'Tab Record
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False

                Me.tbtnQuery.Enabled = False

                Me.tbtnRowAdd.Enabled = True
                Me.tbtnRowDel.Enabled = True

                Me.ftabMain.TabPages(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                If Not Me.DgvMstGrade.CurrentRow Is Nothing Then
                    Call uiMstGrade_OpenRow(Me.DgvMstGrade.CurrentRow.Index)
                Else
                    Call uiMstGrade_NewData()
                End If
        End Select

    End Sub

    Private Sub ftabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting


        Select Case Me.ftabMain.SelectedIndex
            Case 0 'Tab List

            Case 1 'Tab Record

        End Select

    End Sub

    ''' <summary>
    ''' Header cells report index -1 and are ignored. A double-click on a data cell switches to the
    ''' record tab, whose change handler loads the row.
    ''' </summary>
    Private Sub DgvMstGrade_CellDoubleClick(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                            Handles DgvMstGrade.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not Me.DgvMstGrade.CurrentRow Is Nothing Then Me.ftabMain.SelectedIndex = 1
    End Sub

#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

#Region "Thread"
    ''' <summary>
    ''' State shared with the header fetch. The worker reports through receiveThread, and
    ''' OpenRowMaster waits on finish.
    ''' </summary>
    Dim mdataset As System.Data.DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    ''' <summary>
    ''' Replaces all three values in one call. A finish of True ends the wait in OpenRowMaster, and
    ''' a Nothing dataset there becomes a "Cannot open record" error.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As System.Data.DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowGrade on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstGrade_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstGrade_OpenRowMaster(ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' A fresh dataset and a reset flag are needed so that a True left over from the previous
        ' fetch cannot end this wait early.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowGrade(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' DoEvents keeps the form responsive while the worker runs, with a 10 ms pause per round.
        ' There is no time limit, so the wait lasts until finish becomes True.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' AcceptChanges makes the opened record count as unchanged, and the new snapshot lets
        ' ConfirmSaveBeforeMove see later edits.
        tbl_MstGrade_Temp.Clear()
        tbl_MstGrade_Temp.Merge(mdataset.Tables(0))
        tbl_MstGrade_Temp.AcceptChanges()
        tbl_MstGrade_Temp_Size = clsUtil.GetDataTableSize(tbl_MstGrade_Temp)
        Return True
    End Function
#End Region

#Region "Parameter"
    ''' <summary>
    ''' Defaults used when no host passes parameters. _CHANNEL goes to DataFillPage and the header
    ''' worker, and Load does not set it.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _company As String = "BR"
    Private _CHANNEL As String = "BR"
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False
#End Region

    ''' <summary>
    ''' Enables the page navigator and sets its arrows by comparing the page number with the total.
    ''' On page 3 of 3, Next and Last turn off; from page 2 on, First and Prev turn on. With 0 total
    ''' pages on page 1, Next stays on but its handler refuses to move.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        Me.bnList.Visible = True
        Me.bnpage.Enabled = True
        Me.bntotalPages.Enabled = True
        Me.bnRefresh.Enabled = True

        ' The text is compared with a number, so "0" matches and is corrected to page 1.
        If Me.bnList.Items("bnpage").Text = 0 Then
            Me.bnList.Items("bnpage").Text = 1
        End If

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

    ''' <summary>
    ''' The button is disabled during the fetch so a double click cannot skip a page, and Finally
    ''' enables it again. At or past the last page nothing changes, and fetch errors are swallowed
    ''' silently.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        Me.bnMoveNextItem.Enabled = False
        Try
            If CInt(Me.bnpage.Text) >= CInt(Me.bntotalPages.Text) Then
                Exit Sub
            Else
                Me.bnpage.Text = CInt(Me.bnpage.Text) + 1
                Me.uiMstGrade_Retrieve()

            End If

        Catch ex As Exception

        Finally

            Me.bnMoveNextItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' On page 1 or below the page stays; otherwise the previous page is fetched with the current
    ''' filter.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        Me.bnMovePreviousItem.Enabled = False
        Try

            If CInt(Me.bnpage.Text) <= 1 Then
                Exit Sub

            Else
                Me.bnpage.Text = CInt(Me.bnpage.Text) - 1
                Me.uiMstGrade_Retrieve()
            End If

        Catch ex As Exception

        Finally

            Me.bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Jumps straight to the total page count shown, with no comparison against the current page.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        Me.bnMoveLastItem.Enabled = False
        Try

            Me.bnpage.Text = CInt(Me.bntotalPages.Text)
            Me.uiMstGrade_Retrieve()


        Catch ex As Exception

        Finally

            Me.bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Always returns to page 1 with the current filter and page size.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        Me.bnMoveFirstItem.Enabled = False
        Try

            Me.bnpage.Text = 1
            Me.uiMstGrade_Retrieve()


        Catch ex As Exception

        Finally

            Me.bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the current filter, picking up changes made elsewhere.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        Me.uiMstGrade_Retrieve()

    End Sub

End Class
