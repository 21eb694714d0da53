Imports System.ComponentModel

''' <summary>
''' Form for browsing a paged list of departments on the first tab and editing one department with
''' its unit rows on the second. The list lives in tbl_MstDepartment, the edited header in
''' tbl_MstDepartment_Temp and the units in tbl_MstUnit, and all three are moved through wsDataset
''' and DataFillPage calls.
''' </summary>
Public Class uiMstDepartment
    Inherits uiBase

    ''' <summary>
    ''' Caption for every message box this form shows.
    ''' </summary>
    Private Const mUiName As String = "Master Department"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True


#Region "Form Event"
    ''' <summary>
    ''' Private hooks raised around open, save, new and delete. Because id is ByRef, a handler can
    ''' see the key object passed in and replace it. FormBeforeSave is handled further down to fill
    ''' unit rows before changes are collected.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Mirrors whether the search panel is showing; btnQuery_Click keeps it equal to
    ''' PnlDfSearch.Visible.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the First/Prev/Next/Last moves on the detail tab skip the save-before-move
    ''' prompt.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    ''' <summary>
    ''' Shows the error marks that uiMstDepartment_FormError sets; it is cleared on load and for
    ''' each new record.
    ''' </summary>
    Dim objFormError As New ErrorProvider
    ''' <summary>
    ''' Snapshots of clsUtil.GetDataTableSize taken right after a record is created (both tables) or
    ''' opened (header). uiMstDepartment_ConfirmSaveBeforeMove compares the current sizes against
    ''' these to catch added or removed rows, which GetChanges(Modified) alone would miss.
    ''' </summary>
    Private tbl_MstDepartment_Temp_Size As Long
    Private tbl_MstUnit_Size As Long


#End Region


    ''' <summary>
    ''' Current page of the list grid, filled by uiMstDepartment_Retrieve through DataFillPage;
    ''' after a save, the saved header row is merged in here.
    ''' </summary>
    Private tbl_MstDepartment As DataTable = clsDataset.CreateTblMstDepartment
    ''' <summary>
    ''' Holds the record being edited, and every header control on the detail tab is bound to it in
    ''' BindingStart. It is cleared before each new or opened record, so Save can read Rows(0) as
    ''' that record.
    ''' </summary>
    Private tbl_MstDepartment_Temp As DataTable = clsDataset.CreateTblMstDepartment
    ''' <summary>
    ''' Unit rows of the edited department shown in DgvMstUnit. uiMstDepartment_NewData and
    ''' uiMstDepartment_OpenRowDetil replace this instance, so the grid's DataSource has to be set
    ''' again each time it changes.
    ''' </summary>
    Private tbl_MstUnit As DataTable = clsDataset.CreateTblMstUnit
    ''' <summary>
    ''' Lookup tables feeding the division, office and company combos through ComboLink. The
    ''' DropDown handlers refill office and division filtered by the parent selection.
    ''' </summary>
    Private tbl_MstDepartment_division As New DataTable
    Private tbl_MstDepartment_office As New DataTable
    Private tbl_MstDepartment_company As New DataTable

    ''' <summary>
    ''' Web service proxy for save, delete and detail loading; the Load handler sets its Url from
    ''' ServiceUrl before any call is made.
    ''' </summary>
    Friend wsDataset As New wsHRMSdtl.wsHRMSdtl
    ''' <summary>
    ''' Progress form shown while uiMstDepartment_OpenRow loads a record and hidden again in its
    ''' Finally block.
    ''' </summary>
    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading

    ''' <summary>
    ''' Value read from bnrow and from the page setting. uiMstDepartment_Retrieve passes it to
    ''' DataFillPage and divides the total row count by it to get the page count, so zero or less
    ''' stops the retrieval.
    ''' </summary>
    Friend Page As Integer
    Dim bolcancelnewdialog As Boolean = True
    Dim bolconfirmsavebeforemove As Boolean = True
    ''' <summary>
    ''' Worker object and thread used by uiMstDepartment_OpenRowMaster; a new pair is created for
    ''' each opened record.
    ''' </summary>
    Dim objThreadClass As clsThread_OpenRowDepartment
    Dim objNewThread As System.Threading.Thread
    ''' <summary>
    ''' Handshake with the worker: receiveThread stores the result in mdataset and sets finish,
    ''' which the wait loop in uiMstDepartment_OpenRowMaster polls.
    ''' </summary>
    Dim mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False

    ''' <summary>
    ''' Start-up values read from Parameter in the Load handler when a Browser is present. _CHANNEL
    ''' is passed to DataFillPage and to the worker thread, and the two flags enable the company
    ''' search controls.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _company As String = "TC"
    Private _CHANNEL As String = "BR"
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False

#Region "Command Controls"
    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the toolbar button's checked state
    ''' equal to its visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean

        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If

        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' Starts a new record. From the list tab it first switches tabs, and that switch's handlers
    ''' open or create a record before this method creates the new one. From the detail tab it first
    ''' offers to save, and a Cancel answer returns without creating anything.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean


        Cursor = Cursors.WaitCursor

        If ftabMain.SelectedIndex = 0 Then

            ftabMain.SelectedIndex = 1
        Else
            Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes ?"
            Dim bolresult As Boolean = uiMstDepartment_ConfirmSaveBeforeMove(Message)
            ' A Cancel in the prompt leaves the current record untouched; Exit Function returns
            ' False without calling the base handler.
            If bolresult = False Then
                Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        uiMstDepartment_NewData()
        ' Add Row stays off until a save or a switch to the detail tab turns it back on.
        tbtnRowAdd.Enabled = False
        Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads the list page with the current filter and pager values.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDepartment_Retrieve()
        Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' Add Row is re-enabled first, so it comes back even when validation fails.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean

        tbtnRowAdd.Enabled = True
        ' A failed validation returns True at once and skips both the save and the base handler;
        ' uiMstDepartment_FormError has already shown the message.
        If uiMstDepartment_FormError() = True Then
            Return True
        End If

        Cursor = Cursors.WaitCursor
        uiMstDepartment_Save()
        Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDepartment_Print()
        Cursor = Cursors.Arrow

        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDepartment_Delete()
        Cursor = Cursors.Arrow

        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' Adds one blank unit row and disables Add Row until a save or a tab switch enables it again.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean

        tbtnRowAdd.Enabled = False
        Cursor = Cursors.WaitCursor
        uiMstDepartment_RowDetilAdd()
        Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDepartment_RowDetilDelete()
        Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDepartment_First()
        Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRefresh_Click() As Boolean

    End Function


    Public Overrides Function btnPrev_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDepartment_Prev()
        Cursor = Cursors.Arrow

        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDepartment_Next()
        Cursor = Cursors.Arrow

        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean

        Cursor = Cursors.WaitCursor
        uiMstDepartment_Last()
        Cursor = Cursors.Arrow

        Return MyBase.btnLast_Click()
    End Function

#End Region

#Region "Format"
    ''' <summary>
    ''' Sets up the read-only list grid. AutoGenerateColumns is False, so only the columns added
    ''' here appear. OpenRow and DeleteRow read cells by the names department_id and company_id, so
    ''' those column names must stay.
    ''' </summary>
    Private Function FormatDgvMstDepartment(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "Create By", "department_createby", 100)
        With objDgv

            .Columns.Clear()
            .Columns.AddRange(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "ID", "department_id", 100), _
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company ID", "company_id", 100), _
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office ID", "office_id", 100), _
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division ID", "division_id", 100), _
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_name", "Name", "department_name", 100), _
                                                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_description", "Description", "department_description", 100), _
                                                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_address", "Address", "department_address", 100), _
                                                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_ext", "Ext", "department_ext", 100), _
                                                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_city", "City", "department_city", 100), _
                                                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createby", "Create By", "department_createby", 100), _
                                                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_createdate", "Create Date", "department_createdate", 100), _
                                                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_modifyby", "Modify By", "department_modifyby", 100), _
                                                                        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_modifydate", "Modify Date", "department_modifydate", 100))
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False
            .ReadOnly = True
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect


            ' Refresh and print are switched off as part of formatting the list grid, which
            ' InitLayoutUI does once at load.
            tbtnRefresh.Enabled = False
            tbtnPrintPreview.Enabled = False
            tbtnPrint.Enabled = False
        End With
    End Function

    ''' <summary>
    ''' Builds the editable unit grid. The three Formatdgv_ calls look columns up by name, so they
    ''' must run after AddRange; a name missing from the range would throw.
    ''' </summary>
    Private Function FormatDgvMstUnit(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_modifydate", "modify Date", "unit_modifydate", 100)

        With objDgv

            .Columns.Clear()
            .Columns.AddRange(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "ID Unit", "unit_id", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company ID", "company_id", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division ID", "division_id", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department ID", "department_id", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_name", "Name", "unit_name", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "area_id", "Area ID", "area_id", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_description", "Description", "unit_description", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_city", "City", "unit_city", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_ext", "Ext", "unit_ext", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_createby", "Create By", "unit_createby", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_createdate", "Create Date", "unit_createdate", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_modifyby", "Modify By", "unit_modifyby", 100), _
                                                                       CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_modifydate", "Modify Date", "unit_modifydate", 100))
            Formatdgv_Visibility(DgvMstUnit)
            Formatdgv_ReadOnly(DgvMstUnit)
            Formatdgv_BackColor(DgvMstUnit)

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' These lines run after Formatdgv_Visibility and override it, so area_id, which is
            ' shown there, ends up hidden.
            .Columns("department_id").Visible = False
            .Columns("area_id").Visible = False

        End With
    End Function

#End Region

#Region "Control Style UI"
    ''' <summary>
    ''' One-time layout setup called from the Load handler: toolbar captions, anchoring and docking,
    ''' then both grid formats, and finally which row buttons start visible.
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

        'make tab control anchor bottom, top, right, left
        ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles is a flag set, so adding each distinct member once is the same as Or-ing
        ' them: Bottom 2 + Top 1 + Right 8 + Left 4 = 15, all four sides. Adding a member twice
        ' would carry into another bit.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        'make tab control anchor bottom, top, right, left
        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left
        ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro
        'define Layout Position Properties       
        PnlDfSearch.Dock = DockStyle.Top
        ' The search panel starts hidden; btnQuery_Click toggles it.
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstDepartment.Dock = DockStyle.Fill

        FormatDgvMstDepartment(DgvMstDepartment)
        FormatDgvMstUnit(DgvMstUnit)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function

#End Region

#Region "Stading Data"

    ''' <summary>
    ''' Removes every header binding so BindingStart can add them again, because adding a second
    ''' binding for the same property of a control raises an error.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Department_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Office_id.DataBindings.Clear()
        obj_Division_id.DataBindings.Clear()
        obj_Department_name.DataBindings.Clear()
        obj_Department_description.DataBindings.Clear()
        obj_Department_address.DataBindings.Clear()
        obj_Department_ext.DataBindings.Clear()
        obj_Department_city.DataBindings.Clear()
        obj_Department_createdate.DataBindings.Clear()
        obj_Department_modifyby.DataBindings.Clear()
        obj_Department_modifydate.DataBindings.Clear()
        obj_Department_createby.DataBindings.Clear()

        Return True
    End Function

    ''' <summary>
    ''' Binds each header control to a column of tbl_MstDepartment_Temp through the form's
    ''' BindingContext, which is the one the Me.BindingContext(tbl_MstDepartment_Temp) calls
    ''' elsewhere use. The combos bind SelectedValue, so the stored id, not the shown name, reaches
    ''' the row. EndCurrentEdit on that context is what pushes typed values into the row.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Department_id.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_id"))
        obj_Company_id.DataBindings.Add(New Binding("selectedvalue", tbl_MstDepartment_Temp, "company_id"))
        obj_Office_id.DataBindings.Add(New Binding("selectedvalue", tbl_MstDepartment_Temp, "office_id"))
        obj_Division_id.DataBindings.Add(New Binding("selectedvalue", tbl_MstDepartment_Temp, "division_id"))
        obj_Department_name.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_name"))
        obj_Department_description.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_description"))
        obj_Department_address.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_address"))
        obj_Department_ext.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_ext"))
        obj_Department_city.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_city"))
        obj_Department_createdate.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_createdate"))
        obj_Department_modifyby.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_modifyby"))
        obj_Department_modifydate.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_modifydate"))
        obj_Department_createby.DataBindings.Add(New Binding("Text", tbl_MstDepartment_Temp, "department_createby"))


        Return True
    End Function

#End Region

#Region "Sub System Function"


    ''' <summary>
    ''' Prepares a blank record. It clears errors and the header table and gives the combo columns a
    ''' default of "0", which uiMstDepartment_FormError treats as no selection. It then replaces
    ''' tbl_MstUnit with a fresh table, adds one header row through the binding, and records both
    ''' table sizes so the untouched blank record does not count as an edit.
    ''' </summary>
    Private Function uiMstDepartment_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        objFormError.Clear()
        tbl_MstDepartment_Temp.Clear()
        tbl_MstDepartment_Temp.Columns("company_id").DefaultValue = "0"
        tbl_MstDepartment_Temp.Columns("office_id").DefaultValue = "0"
        tbl_MstDepartment_Temp.Columns("division_id").DefaultValue = "0"

        tbl_MstUnit.Clear()
        ' A fresh table replaces the old instance, and the rebinding of DgvMstUnit below is what
        ' makes the grid show it. New unit rows take their department_id and division_id defaults
        ' from whatever the header controls show at this moment.
        tbl_MstUnit = clsDataset.CreateTblMstUnit()
        tbl_MstUnit.Columns("department_id").DefaultValue = obj_Department_id.Text
        tbl_MstUnit.Columns("division_id").DefaultValue = obj_Division_id.SelectedValue
        tbl_MstUnit.Columns("unit_id").DefaultValue = System.DBNull.Value
        DgvMstUnit.DataSource = tbl_MstUnit
        ' Commits any pending edit on the header binding before a new row is added.
        Me.BindingContext(tbl_MstDepartment_Temp).EndCurrentEdit()

        Try
            ' AddNew followed by EndCurrentEdit leaves the header table with one row in Added
            ' state, so the next save inserts it.
            Me.BindingContext(tbl_MstDepartment_Temp).AddNew()
            Me.BindingContext(tbl_MstDepartment_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstUnit).EndCurrentEdit()
            ' Sizes are taken after the blank row exists because ConfirmSaveBeforeMove compares
            ' against them; taking them earlier would flag the blank record as changed.
            tbl_MstDepartment_Temp_Size = clsUtil.GetDataTableSize(tbl_MstDepartment_Temp)
            tbl_MstUnit_Size = clsUtil.GetDataTableSize(tbl_MstUnit)
        Catch Ex As Exception
            ' Only the exception's Source is shown, not its message.
            MessageBox.Show(Ex.Source)
        End Try


    End Function

    ''' <summary>
    ''' Fills the list grid with one page. It builds an optional where clause from the search box
    ''' and calls DataFillPage with "gcMstDepartment_SelectWS", the clause, bnpage.Text, Page and
    ''' _CHANNEL. It then reads the total row count from the first row's rows column and derives the
    ''' page count.
    ''' </summary>
    Private Function uiMstDepartment_Retrieve() As Boolean


        Dim wherecol As String
        Dim MstCount As Integer
        Dim oldValgcMstDepartment As String = ""
        Dim Category As String
        Dim oldcategory As String
        Dim newSearchId As String = ""
        Category = cboCategories.SelectedItem
        oldcategory = oldValgcMstDepartment
        ' Clearing first means a failed or skipped fetch leaves the grid empty instead of showing
        ' the old page.
        tbl_MstDepartment.Clear()

        Try
            Page = bnrow.Text
            ' Page comes from bnrow. A value of zero or less leaves through Exit Try with the
            ' table already cleared and the page count unchanged.
            If Page <= 0 Then Exit Try
            ' Category is a single combo value, so at most one of the three tests below matches.
            ' oldcategory starts empty, so the result comes out as " (" & clause & ") ". ID uses
            ' clsUtil.RefParser, while DESCRIPTION and NAME use clsUtil.RefParserLike on their
            ' columns.
            If chkCategories.Checked = True Then
                If Category = "ID" Then
                    newSearchId = clsUtil.RefParser("Department_id", txtSearchID)
                    If oldcategory = "" Then
                        oldcategory = " (" & newSearchId & ") "
                    Else
                        oldcategory = oldcategory & " AND  (" & newSearchId & ") "
                    End If
                End If
                If Category = "DESCRIPTION" Then
                    newSearchId = clsUtil.RefParserLike("Department_description", txtSearchID)
                    If oldcategory = "" Then
                        oldcategory = " (" & newSearchId & ") "
                    Else
                        oldcategory = oldcategory & " AND  (" & newSearchId & ") "
                    End If
                End If
                If Category = "NAME" Then
                    newSearchId = clsUtil.RefParserLike("Department_name", txtSearchID)
                    If oldcategory = "" Then
                        oldcategory = " (" & newSearchId & ") "
                    Else
                        oldcategory = oldcategory & " AND  (" & newSearchId & ") "
                    End If
                End If
            End If
            ' When the filter box is unchecked or the category is unknown, wherecol is empty and
            ' the whole list is paged.
            wherecol = oldcategory
            DataFillPage(tbl_MstDepartment, "gcMstDepartment_SelectWS", wherecol, bnpage.Text, Page, _CHANNEL)
            ' Each returned row carries the total match count in its rows column; with no rows,
            ' MstCount stays 0.
            If tbl_MstDepartment.Rows.Count > 0 Then MstCount = tbl_MstDepartment.Rows(0)!rows

            DgvMstDepartment.DataSource = tbl_MstDepartment

            ' Rounds the page count up. With Page 20, 45 rows gives 45 Mod 20 = 5 > 0, so
            ' Floor(2.25) + 1 = 3; 40 rows gives 40 Mod 20 = 0, so 40 / 20 = 2; no rows gives 0.
            bntotalPages.Text = IIf(MstCount Mod Page > 0, Math.Floor(MstCount / Page) + 1, MstCount / Page)
            FormatToolbarList()

        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Collects the pending header and unit changes into one DataSet and sends them, with the
    ''' header id and UserName, to wsDataset.uiMstDepartement_Save. On success the header table is
    ''' reloaded from the sent changes and accepted, and the list grid is updated. FormAfterSave is
    ''' raised at the end with SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Function uiMstDepartment_Save() As Boolean
        Dim dbTrans As OleDb.OleDbTransaction
        Dim dbConn As New OleDb.OleDbConnection(DSN)


        Dim department_id As Object = New Object
        Dim i, j As Integer
        Dim saveresult As FormSaveResult
        Dim dsChanges As New DataSet
        Dim tbl_MstDepartment_Temp_Changes As DataTable
        Dim tbl_MstUnit_Changes As DataTable 'Detil
        Dim bolresult As Boolean
        Dim Control As Integer
        Dim MasterDataState As DataRowState


        Cursor = Cursors.WaitCursor
        ' The FormBeforeSave handler runs here and fills blank company and division cells in the
        ' unit grid, so this must come before the unit changes are taken below.
        RaiseEvent FormBeforeSave(department_id)
        ' Pushes values still sitting in the bound controls into the header row; without this,
        ' GetChanges could miss the last typed field.
        Me.BindingContext(tbl_MstDepartment_Temp).EndCurrentEdit()
        tbl_MstDepartment_Temp_Changes = tbl_MstDepartment_Temp.GetChanges

        ' Ends the grid's cell edit and then the row edit, so a unit cell still being typed in is
        ' part of the changes.
        DgvMstUnit.EndEdit()
        Me.BindingContext(tbl_MstUnit).EndCurrentEdit()
        tbl_MstUnit_Changes = tbl_MstUnit.GetChanges
        ' GetChanges returns Nothing when a table has no pending changes, so this test is true
        ' when either table has something to send.
        If (Not tbl_MstDepartment_Temp_Changes Is Nothing) Or (Not tbl_MstUnit_Changes Is Nothing) Then
            Try

                ' Rows(0) is the edited record. Its state, read before anything is accepted,
                ' decides below whether the list gets a new row or a replaced one.
                MasterDataState = tbl_MstDepartment_Temp.Rows(0).RowState
                department_id = tbl_MstDepartment_Temp.Rows(0).Item("department_id")
                If Not tbl_MstDepartment_Temp_Changes Is Nothing Then
                    dsChanges.Tables.Add(tbl_MstDepartment_Temp_Changes)
                    ' The name given here is the one the reload after a successful save looks up,
                    ' so both uses of "tbl_Departement_Temp" must stay the same.
                    dsChanges.Tables(dsChanges.Tables.Count - 1).TableName = "tbl_Departement_Temp"
                End If
                If Not tbl_MstUnit_Changes Is Nothing Then
                    ' New unit rows in tbl_MstUnit are stamped with the header's id.
                    For Control = 0 To tbl_MstUnit.Rows.Count - 1
                        If tbl_MstUnit.Rows(Control).RowState = DataRowState.Added Then
                            tbl_MstUnit.Rows(Control).Item("department_id") = department_id
                        End If
                    Next
                    dsChanges.Tables.Add(tbl_MstUnit_Changes)
                    dsChanges.Tables(dsChanges.Tables.Count - 1).TableName = "tbl_MstUnit"
                End If

                ' A False result becomes an exception, so the shared Catch reports it and sets
                ' SaveError.
                bolresult = wsDataset.uiMstDepartement_Save(dsChanges, department_id, UserName)
                If bolresult = False Then
                    Throw New Exception("Cannot Save Data")
                Else
                    'save temp to main
                    If Not tbl_MstDepartment_Temp_Changes Is Nothing Then


                        ' Replacing the header with the sent copy and calling AcceptChanges leaves
                        ' it Unchanged, so a later GetChanges or ConfirmSaveBeforeMove sees no
                        ' pending header edit.
                        tbl_MstDepartment_Temp.Clear()
                        tbl_MstDepartment_Temp.Merge(dsChanges.Tables("tbl_Departement_Temp"))
                        tbl_MstDepartment_Temp.AcceptChanges()


                    End If
                End If

                ' Runs again after the service call on tbl_MstUnit; its rows are not accepted
                ' here, so new ones still carry the Added state.
                For Control = 0 To tbl_MstUnit.Rows.Count - 1
                    If tbl_MstUnit.Rows(Control).RowState = DataRowState.Added Then
                        tbl_MstUnit.Rows(Control).Item("department_id") = department_id
                    End If
                Next

                ' If the header was Added, the saved row is merged into the list page. If it was
                ' Modified, the list row at the current binding position is removed first and then
                ' the saved row merged in, so the list shows one copy. If it was Unchanged,
                ' because only units changed, the list is left alone.
                If MasterDataState = DataRowState.Added Then 'newadd
                    tbl_MstDepartment.Merge(tbl_MstDepartment_Temp)
                    Me.BindingContext(tbl_MstDepartment).Position = Me.BindingContext(tbl_MstDepartment).Count
                ElseIf MasterDataState = DataRowState.Modified Then 'Old data
                    i = Me.BindingContext(tbl_MstDepartment).Position()
                    ' DefaultView(i) maps the binding position to the row in view order, which can
                    ' differ from Rows order when the view is sorted.
                    tbl_MstDepartment.Rows.Remove(tbl_MstDepartment.DefaultView(i).Row)
                    tbl_MstDepartment.Merge(tbl_MstDepartment_Temp)
                    Me.BindingContext(tbl_MstDepartment).Position = Me.BindingContext(tbl_MstDepartment).Count
                End If

                saveresult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception

                saveresult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine _
                                   & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

            End Try


        Else

            ' Nothing is pending in either table.
            saveresult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        RaiseEvent FormAfterSave(department_id, saveresult)
        Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Writes the header rows of objTbl through an OleDb adapter inside dbTrans: Added rows go to
    ''' gcMstDepartment_Insert and Modified rows to gcMstDepartment_Update. No DeleteCommand is set,
    ''' so objTbl must not hold Deleted rows. Afterwards the header table is replaced by objTbl, and
    ''' department_id is read from its first row.
    ''' </summary>
    Private Function uiMstDepartment_SaveMaster(ByRef dbConn As OleDb.OleDbConnection, _
                                          ByRef dbTrans As OleDb.OleDbTransaction, _
                                          ByRef department_id As Object, _
                                          ByVal objTbl As DataTable, _
                                          ByVal MasterDataState As DataRowState) As Boolean
        Dim dbCmd1 As New OleDb.OleDbCommand("gcMstDepartment_Insert", dbConn)
        With dbCmd1
            .CommandType = CommandType.StoredProcedure
            ' OleDb passes procedure parameters by position, not by name, so this order must match
            ' the procedure's. The last argument of each parameter names the source column the
            ' adapter reads for every row.
            .Parameters.Add(New OleDb.OleDbParameter("@department_id", OleDb.OleDbType.VarWChar, 20, "department_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@office_id", OleDb.OleDbType.VarWChar, 100, "office_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@division_id", OleDb.OleDbType.VarWChar, 100, "division_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_name", OleDb.OleDbType.VarWChar, 50, "department_name"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_description", OleDb.OleDbType.VarWChar, 200, "department_description"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_address", OleDb.OleDbType.VarWChar, 100, "department_address"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_ext", OleDb.OleDbType.VarWChar, 10, "department_ext"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_city", OleDb.OleDbType.VarWChar, 100, "department_city"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_createdate", OleDb.OleDbType.DBTimeStamp, 8, "department_createdate"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_modifyby", OleDb.OleDbType.VarWChar, 40, "department_modifyby"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "department_modifydate"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_createby", OleDb.OleDbType.VarWChar, 40, "department_createby"))
        End With
        Dim dbCmd2 As New OleDb.OleDbCommand("gcMstDepartment_Update", dbConn)
        With dbCmd2
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDb.OleDbParameter("@department_id", OleDb.OleDbType.VarWChar, 20, "department_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@office_id", OleDb.OleDbType.VarWChar, 100, "office_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@division_id", OleDb.OleDbType.VarWChar, 100, "division_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_name", OleDb.OleDbType.VarWChar, 50, "department_name"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_description", OleDb.OleDbType.VarWChar, 200, "department_description"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_address", OleDb.OleDbType.VarWChar, 100, "department_address"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_ext", OleDb.OleDbType.VarWChar, 10, "department_ext"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_city", OleDb.OleDbType.VarWChar, 100, "department_city"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_createdate", OleDb.OleDbType.DBTimeStamp, 8, "department_createdate"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_modifyby", OleDb.OleDbType.VarWChar, 40, "department_modifyby"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "department_modifydate"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_createby", OleDb.OleDbType.VarWChar, 40, "department_createby"))
        End With

        ' Both commands are enlisted in dbTrans, so their writes commit or roll back together with
        ' it.
        With dbCmd1
            .Transaction = dbTrans
        End With
        With dbCmd2
            .Transaction = dbTrans
        End With
        Dim dbDa As New OleDb.OleDbDataAdapter
        With dbDa
            .UpdateCommand = dbCmd2
            .InsertCommand = dbCmd1
        End With
        Try
            dbDa.Update(objTbl)

            ' department_id is ByRef, so the caller receives the id from the first row of objTbl.
            department_id = objTbl.Rows(0).Item("department_id")
            tbl_MstDepartment_Temp.Clear()
            tbl_MstDepartment_Temp.Merge(objTbl)
        Catch exOLE As OleDb.OleDbException
            ' Both catches rethrow a plain Exception with the location prefixed; the OleDb one
            ' also adds "OLE DB Error: " before the provider message.
            Throw New Exception("Error Saving Data at Me.uiMstDepartment_SaveMaster(tbl_MstDepartment_Temp_Changes)" & vbNewLine & "OLE DB Error: " & exOLE.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstDepartment_SaveMaster(tbl_MstDepartment_Temp_Changes)" & vbNewLine & ex.Message)
        End Try


        Return True
    End Function

    Private Function uiMstDepartment_SaveDetil(ByRef dbConn As OleDb.OleDbConnection, _
                                        ByRef dbTrans As OleDb.OleDbTransaction, _
                                        ByRef department_id As Object, _
                                        ByVal objTbl As DataTable, _
                                        ByVal MasterDataState As DataRowState) As Boolean
        Dim dbCmd1 As New OleDb.OleDbCommand("gcMstUnit_Insert", dbConn)
        With dbCmd1
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDb.OleDbParameter("@unit_id", OleDb.OleDbType.VarWChar, 20, "unit_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 10, "company_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@division_id", OleDb.OleDbType.VarWChar, 100, "division_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_id", OleDb.OleDbType.VarWChar, 100))
            .Parameters.Add(New OleDb.OleDbParameter("@area_id", OleDb.OleDbType.VarWChar, 100, "area_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_name", OleDb.OleDbType.VarWChar, 50, "unit_name"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_description", OleDb.OleDbType.VarWChar, 200, "unit_description"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_city", OleDb.OleDbType.VarWChar, 50, "unit_city"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_ext", OleDb.OleDbType.VarWChar, 50, "unit_ext"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_createby", OleDb.OleDbType.VarWChar, 50, "unit_createby"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_createdate", OleDb.OleDbType.DBTimeStamp, 8, "unit_createdate"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_modifyby", OleDb.OleDbType.VarWChar, 50, "unit_modifyby"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "unit_modifydate"))
            .Parameters("@department_id").Value = CType(department_id, String)
            .Parameters("@division_id").Value = obj_Division_id.SelectedValue
        End With
        Dim dbCmd2 As New OleDb.OleDbCommand("gcMstUnit_Update", dbConn)
        With dbCmd2
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDb.OleDbParameter("@unit_id", OleDb.OleDbType.VarWChar, 20, "unit_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@division_id", OleDb.OleDbType.VarWChar, 100, "division_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_id", OleDb.OleDbType.VarWChar, 100))
            .Parameters.Add(New OleDb.OleDbParameter("@area_id", OleDb.OleDbType.VarWChar, 100, "area_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_name", OleDb.OleDbType.VarWChar, 50, "unit_name"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_description", OleDb.OleDbType.VarWChar, 200, "unit_description"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_city", OleDb.OleDbType.VarWChar, 50, "unit_city"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_ext", OleDb.OleDbType.VarWChar, 50, "unit_ext"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_createby", OleDb.OleDbType.VarWChar, 50, "unit_createby"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_createdate", OleDb.OleDbType.DBTimeStamp, 8, "unit_createdate"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_modifyby", OleDb.OleDbType.VarWChar, 50, "unit_modifyby"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "unit_modifydate"))
            .Parameters("@department_id").Value = CType(department_id, String)
        End With

        ' The delete procedure takes the same full parameter list as insert and update, in the
        ' same positional order.
        Dim dbCmd3 As New OleDb.OleDbCommand("gcMstUnit_Delete", dbConn)
        With dbCmd3
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDb.OleDbParameter("@unit_id", OleDb.OleDbType.VarWChar, 20, "unit_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@company_id", OleDb.OleDbType.VarWChar, 4, "company_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@division_id", OleDb.OleDbType.VarWChar, 100, "division_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@department_id", OleDb.OleDbType.VarWChar, 100))
            .Parameters.Add(New OleDb.OleDbParameter("@area_id", OleDb.OleDbType.VarWChar, 100, "area_id"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_name", OleDb.OleDbType.VarWChar, 50, "unit_name"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_description", OleDb.OleDbType.VarWChar, 200, "unit_description"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_city", OleDb.OleDbType.VarWChar, 50, "unit_city"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_ext", OleDb.OleDbType.VarWChar, 50, "unit_ext"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_createby", OleDb.OleDbType.VarWChar, 50, "unit_createby"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_createdate", OleDb.OleDbType.DBTimeStamp, 8, "unit_createdate"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_modifyby", OleDb.OleDbType.VarWChar, 50, "unit_modifyby"))
            .Parameters.Add(New OleDb.OleDbParameter("@unit_modifydate", OleDb.OleDbType.DBTimeStamp, 8, "unit_modifydate"))
            .Parameters("@department_id").Value = CType(department_id, String)
        End With

        With dbCmd1
            .Transaction = dbTrans
        End With
        With dbCmd2
            .Transaction = dbTrans
        End With
        With dbCmd3
            .Transaction = dbTrans
        End With

        ' Update runs the command that matches each row's state (Added to insert, Modified to
        ' update, Deleted to delete) and skips Unchanged rows.
        Dim dbDa As New OleDb.OleDbDataAdapter
        With dbDa
            .UpdateCommand = dbCmd2
            .InsertCommand = dbCmd1
            .DeleteCommand = dbCmd3
        End With
        Try
            dbDa.Update(objTbl)

        Catch exOLE As OleDb.OleDbException
            Throw New Exception("Error Saving Data at Me.uiMstDepartment_SaveDetil(tbl_MstUnit_Changes)" & vbNewLine & "OLE DB Error: " & exOLE.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstDepartment_SaveDetil(tbl_MstUnit_Changes)" & vbNewLine & ex.Message)
        End Try


        Return True
    End Function

    Private Function uiMstDepartment_Print() As Boolean

    End Function

    ''' <summary>
    ''' Asks for confirmation and deletes the department in the list grid's current row. With no
    ''' current row nothing is asked or deleted, but FormBeforeDelete and FormAfterDelete are still
    ''' raised.
    ''' </summary>
    Private Function uiMstDepartment_Delete() As Boolean
        Dim MsgToBox As String = ""
        Dim HID As Object = New Object

        Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(HID)

        Cursor = Cursors.WaitCursor
        If DgvMstDepartment.CurrentRow Is Nothing = False Then
            MsgToBox = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Only a Yes answer deletes.
            If MsgToBox = vbYes Then
                uiMstDepartment_DeleteRow(DgvMstDepartment.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(HID)
        Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Deletes the record on the server through wsDataset, then moves the detail view to a
    ''' neighbouring row. With 5 rows, deleting index 0 opens index 1 and then removes 0, and
    ''' deleting index 4 opens 3 and then removes 4. Deleting index 2 removes it first, so the old
    ''' index 3 shifts to 2 and is opened. With one row the edited header is cleared instead.
    ''' </summary>
    Private Function uiMstDepartment_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim i As Integer
        Dim key As String
        ' The key is read before any row is removed, while rowIndex still points at the chosen
        ' row.
        key = DgvMstDepartment.Rows(rowIndex).Cells("Department_id").Value
        Try
            wsDataset.uiMstDepartement_DeleteRow(key)
            If DgvMstDepartment.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    ' For the first and last rows the neighbour is opened while the indexes are
                    ' still valid, and the deleted row is removed afterwards.
                    i = rowIndex + 1
                    uiMstDepartment_OpenRow(i)
                    tbl_MstDepartment.Rows.Remove(tbl_MstDepartment.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstDepartment.Rows.Count - 1 Then
                    i = rowIndex - 1
                    uiMstDepartment_OpenRow(i)
                    tbl_MstDepartment.Rows.Remove(tbl_MstDepartment.DefaultView(rowIndex).Row)
                Else
                    ' In the middle case removal comes first, so rowIndex then names the row that
                    ' followed.
                    tbl_MstDepartment.Rows.Remove(tbl_MstDepartment.DefaultView(rowIndex).Row)
                    uiMstDepartment_OpenRow(rowIndex)
                End If
            Else
                tbl_MstDepartment_Temp.Clear()
                tbl_MstDepartment.Rows.Remove(tbl_MstDepartment.DefaultView(rowIndex).Row)
            End If

        Catch exOLE As OleDb.OleDbException
            MessageBox.Show(exOLE.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Loads the record behind a list grid row into the detail tab. It reads department_id and
    ''' company_id from the row's cells, raises FormBeforeOpenRow, shows the loading form, and loads
    ''' the header and then the unit rows. The loading form is always hidden again, load errors are
    ''' shown in a message box, and True is returned either way.
    ''' </summary>
    Private Function uiMstDepartment_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim department_id As String
        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim company_id As String

        department_id = CType(DgvMstDepartment.Rows(rowIndex).Cells("department_id").Value, String)
        company_id = CType(DgvMstDepartment.Rows(rowIndex).Cells("company_id").Value, String)


        Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(department_id)

        fLoadingIndicator.Show()
        Try
            ' The header loads before the units, and both sit in one Try, so a header failure
            ' stops the units from loading.
            uiMstDepartment_OpenRowMaster(company_id, department_id, dbConn)
            uiMstDepartment_OpenRowDetil(company_id, department_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Master Department: uiMstDepartment_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(department_id)
        Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Replaces tbl_MstUnit with the tbl_MstUnit table the service puts into ds for this
    ''' department, then rebinds the unit grid to it. Any error is rethrown with a prefix, and
    ''' uiMstDepartment_OpenRow shows it.
    ''' </summary>
    Private Function uiMstDepartment_OpenRowDetil(ByVal company_id As String, ByVal department_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        Dim ds As New DataSet 'objek banyak tabel (datasetMaster)


        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()


        ' The old instance is cleared first and the service's table then takes its place, so the
        ' columns and defaults in use afterwards are those of the returned table.
        tbl_MstUnit.Clear()
        Try


            wsDataset.uiMstDepartement_OpenRowDetil(ds, department_id)


            ' If ds has no table with this name, Nothing is assigned and the grid is left without
            ' rows.
            tbl_MstUnit = ds.Tables("tbl_MstUnit")
            DgvMstUnit.DataSource = tbl_MstUnit

        Catch ex As Exception
            Throw New Exception("Master Department: uiMstIteminventory_OpenRowComp()" & vbNewLine & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Adds a row through the unit table's currency manager, the same one DgvMstUnit uses. The row
    ''' takes the column defaults of whichever tbl_MstUnit instance is current.
    ''' </summary>
    Private Function uiMstDepartment_RowDetilAdd() As Boolean
        Me.BindingContext(tbl_MstUnit).AddNew()
    End Function

    ''' <summary>
    ''' Removes the current unit row. SelectedCells(0) throws when nothing is selected, which ends
    ''' the method quietly, and the grid's new-row placeholder is never removed.
    ''' </summary>
    Private Function uiMstDepartment_RowDetilDelete() As Boolean

        Try
            Dim o As DataGridViewCell = DgvMstUnit.SelectedCells(0)
        Catch errSelect As Exception
            Exit Function
        End Try

        If DgvMstUnit.CurrentRow Is Nothing = False Then
            If Not DgvMstUnit.CurrentRow.IsNewRow Then
                ' Through the binding, removing the grid row deletes its DataRow in tbl_MstUnit. A
                ' loaded row then appears in GetChanges as Deleted for the next save, while a row
                ' added since the last load simply disappears.
                DgvMstUnit.Rows.Remove(DgvMstUnit.CurrentRow)
            End If
        End If

    End Function


    ''' <summary>
    ''' Moves the list to its first row. On the detail tab it first offers to save unless
    ''' DATA_ISLOCKED is set, and a Cancel keeps the current record. Setting CurrentCell selects the
    ''' row, and uiMstDepartment_RefreshPosition reloads the detail only when the detail tab is
    ''' showing.
    ''' </summary>
    Private Function uiMstDepartment_First() As Boolean

        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"
        Dim intSelectedTab As Integer = ftabMain.SelectedIndex
        Dim bolresult As Boolean

        If DgvMstDepartment.Rows.Count > 0 Then

            If intSelectedTab = 1 Then 'data detil

                If DATA_ISLOCKED = True Then
                    bolresult = True
                Else
                    bolresult = uiMstDepartment_ConfirmSaveBeforeMove(Message)
                End If
            Else
                bolresult = True
            End If

            If bolresult = True Then
                ' Column 1 (company_id) is used as the target cell; any visible column would
                ' select the same row.
                DgvMstDepartment.CurrentCell = DgvMstDepartment(1, 0)
                uiMstDepartment_RefreshPosition()
            End If

        End If

    End Function

    ''' <summary>
    ''' Follows the same prompt rule as uiMstDepartment_First.
    ''' </summary>
    Private Function uiMstDepartment_Prev() As Boolean

        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"
        Dim intSelectedTab As Integer = ftabMain.SelectedIndex
        Dim bolresult As Boolean

        If DgvMstDepartment.Rows.Count > 0 Then

            If intSelectedTab = 1 Then 'data detil
                If DATA_ISLOCKED = True Then
                    bolresult = True
                Else
                    bolresult = uiMstDepartment_ConfirmSaveBeforeMove(Message)
                End If
            Else
                bolresult = True
            End If

            If bolresult = True Then
                ' Row 0 has no previous row, so nothing moves when it is already current.
                If DgvMstDepartment.CurrentCell.RowIndex > 0 Then
                    DgvMstDepartment.CurrentCell = DgvMstDepartment(1, DgvMstDepartment.CurrentCell.RowIndex - 1)
                    uiMstDepartment_RefreshPosition()
                End If
            End If

        End If
    End Function

    ''' <summary>
    ''' Follows the same prompt rule; the index check stops at the last row, Rows.Count - 1.
    ''' </summary>
    Private Function uiMstDepartment_Next() As Boolean

        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim intSelectedTab As Integer = ftabMain.SelectedIndex
        Dim bolresult As Boolean

        If DgvMstDepartment.Rows.Count > 0 Then

            If intSelectedTab = 1 Then 'data detil
                If DATA_ISLOCKED = True Then
                    bolresult = True
                Else
                    bolresult = uiMstDepartment_ConfirmSaveBeforeMove(Message)
                End If
            Else
                bolresult = True
            End If


            If bolresult = True Then
                If DgvMstDepartment.CurrentCell.RowIndex < DgvMstDepartment.Rows.Count - 1 Then
                    DgvMstDepartment.CurrentCell = DgvMstDepartment(1, DgvMstDepartment.CurrentCell.RowIndex + 1)
                    uiMstDepartment_RefreshPosition()
                End If
            End If

        End If
    End Function

    ''' <summary>
    ''' Jumps to the last row of the current page only; other pages are reached with the bnMove
    ''' buttons.
    ''' </summary>
    Private Function uiMstDepartment_Last() As Boolean

        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
        Dim intSelectedTab As Integer = ftabMain.SelectedIndex
        Dim bolresult As Boolean

        If DgvMstDepartment.Rows.Count > 0 Then

            If intSelectedTab = 1 Then 'data detil

                If DATA_ISLOCKED = True Then
                    bolresult = True
                Else
                    bolresult = uiMstDepartment_ConfirmSaveBeforeMove(Message)
                End If
            Else
                bolresult = True
            End If

            If bolresult = True Then
                DgvMstDepartment.CurrentCell = DgvMstDepartment(1, DgvMstDepartment.Rows.Count - 1)
                uiMstDepartment_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' On the list tab only the selection moves. The record is loaded later by
    ''' ftabMain_SelectedIndexChanged when the detail tab opens.
    ''' </summary>
    Private Function uiMstDepartment_RefreshPosition() As Boolean

        Dim intSelectedTab As Integer = ftabMain.SelectedIndex

        If intSelectedTab = 1 Then 'data detil
            uiMstDepartment_OpenRow(DgvMstDepartment.CurrentRow.Index)
        End If

    End Function

    ''' <summary>
    ''' Decides whether the user may leave the current record. It returns True at once when both
    ''' tables match their recorded sizes and hold no Modified rows. Otherwise, if GetChanges finds
    ''' anything, it asks Yes/No/Cancel: Yes saves and returns True whatever the save outcome, No
    ''' returns True and leaves the edits in place, and Cancel returns False so the caller stays. If
    ''' the size check sees a change but GetChanges finds none, it returns True without asking.
    ''' </summary>
    Private Function uiMstDepartment_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim dbConn As New OleDb.OleDbConnection(DSN)
        Dim saveresult As FormSaveResult
        Dim department_id As Object = New Object
        Dim idx As Object = New Object
        Dim i As Integer = 0
        Dim bolretval As Boolean = True
        Dim bolchanged As Boolean = False
        Dim tbl_MstDepartment_Temp_Changes As DataTable
        Dim tbl_MstUnit_Changes As DataTable 'Detil
        ' Bound edits are committed first so the size and state checks below see them.
        Me.BindingContext(tbl_MstDepartment_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstUnit).EndCurrentEdit()


        ' The size check catches rows added or removed, and GetChanges(Modified) catches edited
        ' rows. Both must show no change on both tables for the prompt to be skipped.
        If clsUtil.GetDataTableSize(tbl_MstDepartment_Temp) = tbl_MstDepartment_Temp_Size And tbl_MstDepartment_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            clsUtil.GetDataTableSize(tbl_MstUnit) = tbl_MstUnit_Size And tbl_MstUnit.GetChanges(DataRowState.Modified) Is Nothing Then
            bolchanged = False
            Return True
        End If

        bolchanged = True

        ' bolchanged was just set True, so this block always runs.
        If Not (DgvMstDepartment.CurrentCell Is Nothing) Or bolchanged = True Then

            Me.BindingContext(tbl_MstDepartment_Temp).EndCurrentEdit()
            Dim dr As DialogResult
            tbl_MstDepartment_Temp_Changes = tbl_MstDepartment_Temp.GetChanges

            DgvMstUnit.EndEdit()
            Me.BindingContext(tbl_MstUnit).EndCurrentEdit()
            tbl_MstUnit_Changes = tbl_MstUnit.GetChanges

            If (Not tbl_MstDepartment_Temp_Changes Is Nothing) Or (Not tbl_MstUnit_Changes Is Nothing) Then

                dr = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case dr

                    Case Windows.Forms.DialogResult.Yes
                        uiMstDepartment_Save()
                        RaiseEvent FormAfterSave(department_id, saveresult)

                    Case Windows.Forms.DialogResult.No
                        bolretval = True
                    Case Windows.Forms.DialogResult.Cancel
                        bolretval = False
                    ' These three results cannot come from a YesNoCancel box, and they leave
                    ' bolretval True.
                    Case Windows.Forms.DialogResult.Abort
                    Case Windows.Forms.DialogResult.Retry
                    Case Windows.Forms.DialogResult.Ignore
                End Select
            Else
                bolretval = True
            End If

        End If

        Return bolretval

    End Function

    ''' <summary>
    ''' Checks the required header fields in order: name, company, office, division. The first
    ''' failure sets its error mark, shows one warning and returns True, and later fields are not
    ''' checked. When all pass, the marks are cleared and the function returns False, the Boolean
    ''' default. For example, an empty name with company "0" reports only the name.
    ''' </summary>
    Private Function uiMstDepartment_FormError() As Boolean
        Try

            Dim msg As String = ""
            Dim a As Boolean = False

            ''mandatory

            If obj_Department_name.Text = "" Then
                msg = "Department Name Can't be Empty!!!"
                objFormError.SetError(obj_Department_name, msg)
                Throw New Exception(msg)
            Else
                objFormError.SetError(obj_Department_name, "")
            End If

            ' A combo bound to a fresh record holds "0" from the defaults set in
            ' uiMstDepartment_NewData, so both "0" and "" mean nothing was chosen.
            If obj_Company_id.SelectedValue = "0" Or obj_Company_id.SelectedValue = "" Then
                msg = "Please Select Company!!!"
                objFormError.SetError(obj_Company_id, msg)
                Throw New Exception(msg)
            Else
                objFormError.SetError(obj_Company_id, "")
            End If
            If obj_Office_id.SelectedValue = "0" Or obj_Office_id.SelectedValue = "" Then
                msg = "Please Select Office!!!"
                objFormError.SetError(obj_Office_id, msg)
                Throw New Exception(msg)
            Else
                objFormError.SetError(obj_Office_id, "")
            End If
            If obj_Division_id.SelectedValue = "0" Or obj_Division_id.SelectedValue = "" Then
                msg = "Please Select Division!!!"
                objFormError.SetError(obj_Division_id, msg)
                Throw New Exception(msg)
            Else
                objFormError.SetError(obj_Division_id, "")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Raised at the start of uiMstDepartment_Save. Each unit grid row whose division_id or
    ''' company_id is blank or "0" gets the division and company picked in the header, and the edit
    ''' is then committed so the values are in tbl_MstUnit before GetChanges. For example, a new row
    ''' with company "0" under a header set to company A1 is saved with A1.
    ''' </summary>
    Private Sub uiMstDepartment_FormBeforeSave(ByRef id As Object) Handles Me.FormBeforeSave
        Dim i As Integer
        With DgvMstUnit
            For i = 0 To DgvMstUnit.Rows.Count - 1
                ' OrElse means the "0" comparison never runs on a DBNull cell, because the first
                ' test is already true for it.
                If IsDbNull(DgvMstUnit.Rows(i).Cells("division_id").Value, "") = "" OrElse DgvMstUnit.Rows(i).Cells("division_id").Value = "0" Then
                    DgvMstUnit.Rows(i).Cells("division_id").Value = obj_Division_id.SelectedValue
                End If
                If IsDbNull(DgvMstUnit.Rows(i).Cells("company_id").Value, "") = "" OrElse DgvMstUnit.Rows(i).Cells("company_id").Value = "0" Then
                    DgvMstUnit.Rows(i).Cells("company_id").Value = obj_Company_id.SelectedValue
                End If
            Next
        End With
        Me.BindingContext(tbl_MstUnit).EndCurrentEdit()

    End Sub
#End Region

#Region "Form Handles"

    ''' <summary>
    ''' Load order: read the host parameters, bind the list grid, fill the three combos when hosted
    ''' as required, point wsDataset at ServiceUrl, read the page setting, lay out the form, rebind
    ''' the header controls, and put the toolbar in its list-tab state.
    ''' </summary>
    Private Sub uiMstDepartment_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim oCollection As New Collection

        objFormError.Clear()

        ' Parameters exist only when a Browser hosts the form; otherwise the field defaults stay.
        If Not Browser Is Nothing Then
            oCollection = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(oCollection, "PROGID")
            _SESSIONID = GetValueFromParameter(oCollection, "SESSIONID")
            _company = GetValueFromParameter(oCollection, "company")
            _company_CANBE_CHANGED = GetBolValueFromParameter(oCollection, "company_CANBE_CHANGED")
            _company_CANBE_BROWSED = GetBolValueFromParameter(oCollection, "company_CANBE_BROWSED")
        End If

        DgvMstDepartment.DataSource = tbl_MstDepartment

        ' True when the form is hosted under the name MainControl, or when it runs without a
        ' Browser under an application whose ProductName differs from the one tested. In other
        ' cases the combos stay empty and Page keeps its value.
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
            (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

            'Load Company Application Settings
            MergeProgramSetting(_PROGID)

            'Company
            DataFillFromCache(tbl_MstDepartment_company, "gc_MstCompany_SelectComboDefault", "", "")
            ComboLink(Me.obj_Company_id, "company_id", "company_name", tbl_MstDepartment_company, True)

            'Office
            DataFillFromCache(tbl_MstDepartment_office, "gc_MstOffice_SelectComboDefault", "", "")
            ComboLink(Me.obj_Office_id, "office_id", "office_name", tbl_MstDepartment_office, True)

            'Division
            DataFillFromCache(tbl_MstDepartment_division, "gc_MstDivision_SelectComboDefault", "", "")
            ComboLink(Me.obj_Division_id, "division_id", "division_name", tbl_MstDepartment_division, True)

        End If

        ' Must be set before any wsDataset call; the first such call happens when a record is
        ' opened, saved or deleted.
        wsDataset.Url = ServiceUrl
        FormatToolbarList()

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or _
            (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

            Page = GetSetting("page")

        End If

        bnrow.Text = Page

        InitLayoutUI()
        ' Stop runs before Start so the bindings are never added twice.
        BindingStop()
        BindingStart()

        ' The form starts in the same list-tab state that ftabMain_SelectedIndexChanged sets for
        ' tab 0.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True
        ' _company_CANBE_CHANGED drives the checkbox and _company_CANBE_BROWSED drives the combo;
        ' both stay False without host parameters.
        Me.chkSearchcompany.Enabled = _company_CANBE_CHANGED
        Me.cboSearchcompany.Enabled = _company_CANBE_BROWSED

        FormatToolbarList()

    End Sub

    ''' <summary>
    ''' Tab 0 is the list: save, delete and row buttons off, load and query on. Tab 1 is the detail:
    ''' the reverse, and it loads the list's current row, or a blank record when the list has no
    ''' current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ftabMain.SelectedIndexChanged


        Select Case ftabMain.SelectedIndex

            Case 0

                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages.Item(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro

            Case 1

                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = True
                tbtnRowDel.Enabled = True
                ftabMain.TabPages.Item(0).BackColor = Color.Gainsboro
                ftabMain.TabPages.Item(1).BackColor = Color.WhiteSmoke
                If DgvMstDepartment.CurrentRow Is Nothing = False Then
                    uiMstDepartment_OpenRow(DgvMstDepartment.CurrentRow.Index)
                Else
                    uiMstDepartment_NewData()
                End If


        End Select
    End Sub

    ''' <summary>
    ''' Runs the save prompt only when the event fires while ftabMain.SelectedIndex is 0. A False
    ''' from uiMstDepartment_ConfirmSaveBeforeMove sets e.Cancel, and the tab does not change.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim Message As String
        Dim bolresult As Boolean

        Select Case ftabMain.SelectedIndex

            Case 0

                Message = "Data has been changed. " & vbNewLine & "Save data changes ?"
                bolresult = uiMstDepartment_ConfirmSaveBeforeMove(Message)
                If bolresult = False Then
                    e.Cancel = True
                End If

            Case 1

        End Select
    End Sub

    Private Sub DgvMstDepartment_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstDepartment.CellDoubleClick
        ' Header cells report index -1. Only real cells switch to the detail tab, and the tab
        ' switch then opens the row.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        Else
            If Not DgvMstDepartment.CurrentRow Is Nothing Then
                ftabMain.SelectedIndex = 1

            End If
        End If
    End Sub


    ''' <summary>
    ''' Refills the office list each time it drops down, filtered to the chosen company, so company
    ''' A1 gives the filter company_id='A1'. An unset company formats as company_id=''.
    ''' </summary>
    Private Sub obj_Office_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Office_id.DropDown
        DataFillFromCache(tbl_MstDepartment_office, "gc_MstOffice_SelectComboDefault", String.Format("company_id='{0}'", obj_Company_id.SelectedValue), "")
        ComboLink(Me.obj_Office_id, "office_id", "office_name", tbl_MstDepartment_office, True)
    End Sub

    ''' <summary>
    ''' Division is filtered by the chosen office, so picking company, then office, then division
    ''' narrows each list in turn.
    ''' </summary>
    Private Sub obj_Division_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Division_id.DropDown
        obj_Division_id.Enabled = True
        DataFillFromCache(tbl_MstDepartment_division, "gc_MstDivision_SelectComboDefault", String.Format("office_id='{0}'", obj_Office_id.SelectedValue), "")
        ComboLink(Me.obj_Division_id, "division_id", "division_name", tbl_MstDepartment_division, True)
    End Sub

    ''' <summary>
    ''' The company list is reloaded unfiltered on each drop-down.
    ''' </summary>
    Private Sub obj_Company_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Company_id.DropDown
        obj_Company_id.Enabled = True
        DataFillFromCache(tbl_MstDepartment_company, "gc_MstCompany_SelectComboDefault", "", "")
        ComboLink(Me.obj_Company_id, "company_id", "company_name", tbl_MstDepartment_company, True)
    End Sub


#Region "Format Grid"
    ''' <summary>
    ''' Locks the id and audit columns, leaving only area, name, description, city and ext editable.
    ''' The method is Overridable, so a derived form can change the set.
    ''' </summary>
    Public Overridable Sub Formatdgv_ReadOnly(ByRef objDgv As DataGridView)

        objDgv.Columns("unit_id").ReadOnly = True
        objDgv.Columns("company_id").ReadOnly = True
        objDgv.Columns("division_id").ReadOnly = True
        objDgv.Columns("department_id").ReadOnly = True
        objDgv.Columns("area_id").ReadOnly = False
        objDgv.Columns("unit_name").ReadOnly = False
        objDgv.Columns("unit_description").ReadOnly = False
        objDgv.Columns("unit_city").ReadOnly = False
        objDgv.Columns("unit_ext").ReadOnly = False
        objDgv.Columns("unit_createby").ReadOnly = True
        objDgv.Columns("unit_createdate").ReadOnly = True
        objDgv.Columns("unit_modifyby").ReadOnly = True
        objDgv.Columns("unit_modifydate").ReadOnly = True
    End Sub


    ''' <summary>
    ''' FormatDgvMstUnit hides department_id and area_id again after this runs, so area_id ends
    ''' hidden despite the True here.
    ''' </summary>
    Public Overridable Sub Formatdgv_Visibility(ByRef objDgv As DataGridView)
        objDgv.Columns("unit_id").Visible = True
        objDgv.Columns("company_id").Visible = False
        objDgv.Columns("division_id").Visible = False
        objDgv.Columns("department_id").Visible = False
        objDgv.Columns("area_id").Visible = True
        objDgv.Columns("unit_name").Visible = True
        objDgv.Columns("unit_description").Visible = True
        objDgv.Columns("unit_city").Visible = True
        objDgv.Columns("unit_ext").Visible = True
        objDgv.Columns("unit_createby").Visible = True
        objDgv.Columns("unit_createdate").Visible = True
        objDgv.Columns("unit_modifyby").Visible = True
        objDgv.Columns("unit_modifydate").Visible = True


    End Sub

    ''' <summary>
    ''' Gray matches the columns locked in Formatdgv_ReadOnly, and white the editable ones.
    ''' </summary>
    Private Sub Formatdgv_BackColor(ByRef objDgv As DataGridView)

        objDgv.Columns("unit_id").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("company_id").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("division_id").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("department_id").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("area_id").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_name").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_description").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_city").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_ext").DefaultCellStyle.BackColor = Color.White
        objDgv.Columns("unit_createby").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("unit_createdate").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("unit_modifyby").DefaultCellStyle.BackColor = Color.Gainsboro
        objDgv.Columns("unit_modifydate").DefaultCellStyle.BackColor = Color.Gainsboro
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Stores the worker's result. mdataset is assigned before finish, so by the time the wait loop
    ''' sees finish True, the dataset is already in place.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Fetches the record's header through clsThread_OpenRowDepartment on a worker thread, waits until
    ''' receiveThread reports it, and loads it into tbl_MstDepartment_Temp as the unchanged state.
    ''' </summary>
    Private Function uiMstDepartment_OpenRowMaster(ByVal company_id As String, ByVal id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' A fresh DataSet and finish reset to False must both be in place before the thread
        ' starts; otherwise the loop below would end at once on the previous record's flag.
        mdataset = New DataSet
        finish = False
        objThreadClass = New clsThread_OpenRowDepartment(id, mdataset, ServiceUrl, Me, _CHANNEL, proxy, proxyip, proxyport, UserName, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' DoEvents keeps the form painting while the worker runs, but it also lets other clicks
        ' run during the wait. The 10 ms sleep keeps the loop from spinning at full speed.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' A missing or empty result becomes an exception, which uiMstDepartment_OpenRow shows.
        If mdataset Is Nothing OrElse mdataset.Tables.Count = 0 Then
            Throw New Exception("Cannot open record " & id)
        End If
        ' Clear, Merge and AcceptChanges leave the loaded header Unchanged, and the size taken
        ' next is what ConfirmSaveBeforeMove compares against.
        tbl_MstDepartment_Temp.Clear()
        tbl_MstDepartment_Temp.Merge(mdataset.Tables(0))
        tbl_MstDepartment_Temp.AcceptChanges()
        tbl_MstDepartment_Temp_Size = clsUtil.GetDataTableSize(tbl_MstDepartment_Temp)
        Return True
    End Function

#Region "Toolbar List Event"

    ''' <summary>
    ''' Sets the pager buttons from bnpage and bntotalPages. A page of 0 becomes 1, next and last
    ''' are off when the page equals the total, and previous and first are on past page 1. For
    ''' example, page 3 of 3 turns next and last off and previous and first on. Page 1 of 0 leaves
    ''' next and last on, and bnMoveNextItem_Click then exits because 1 &gt;= 0.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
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
    ''' Each pager handler disables its own button while fetching and re-enables it in Finally,
    ''' which also runs after Exit Sub. Any exception is caught and dropped.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            ' Stops at the last page.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            End If
            bnpage.Text = CInt(bnpage.Text) + 1
            uiMstDepartment_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try

    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' Stops at page 1.
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            End If
            bnpage.Text = CInt(bnpage.Text) - 1
            uiMstDepartment_Retrieve()
        Catch ex As Exception

        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' Jumps to the page count from the last retrieval.
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstDepartment_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub
    Private Sub bnMoveFirstItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            uiMstDepartment_Retrieve()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the current page with the current filter.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bnRefresh.Click
        uiMstDepartment_Retrieve()
    End Sub

#End Region

    Private Sub PnlDfSearch_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlDfSearch.Paint

    End Sub

End Class
