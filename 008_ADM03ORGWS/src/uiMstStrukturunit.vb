' Maintains Strukturunit master records in a two-tab form: the list tab (index 0) shows rows that
' DataFill loads into tbl_MstStrukturunit, and the detail tab (index 1) edits one header row in
' tbl_MstStrukturunit_Temp plus two child grids of prop and approval lines. Opening, saving and
' deleting a record go through the wsDataset web service. Toolbar overrides call private
' uiMstStrukturunit_ methods, which raise private Before/After events whose handlers refill combo
' sources and recolor the id box. Moves and tab switches first call
' uiMstStrukturunit_ConfirmSaveBeforeMove, which compares table sizes with baselines recorded by
' uiMstStrukturunit_NewData.
#Region " Option Statements "

Option Explicit On

#End Region

#Region " Imports "

Imports C1.C1Zip
Imports System.IO
Imports System.Data.SqlClient
Imports ADM03ORGWS.clsDataset
Imports ADM03ORGWS.clsUtil

#End Region

''' <summary>
''' Each toolbar handler below overrides a uiBase button function, does this form's work first, then
''' returns whatever the base version returns.
''' </summary>
Public Class uiMstStrukturunit
    Inherits uiBase

#Region " Windows Form Designer generated code "

#End Region

#Region " Class Member Declarations "
    '--------------------------------------------------------------------------------------------------------
    '   Form Constants
    '--------------------------------------------------------------------------------------------------------
    Const mUiName As String = "MstStrukturunit"
    Const SHOW_SAVE_CONFIRMATION As Boolean = True
    '--------------------------------------------------------------------------------------------------------
    '   Form Events
    '--------------------------------------------------------------------------------------------------------
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew(ByRef result As Object)
    ''' <summary>
    ''' Unlike the other events this one is Friend, so other code in the same assembly can also
    ''' handle it.
    ''' </summary>
    Friend Event FormAfterNew(ByVal result As Object)
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
    '--------------------------------------------------------------------------------------------------------
    '   Form Variables
    '--------------------------------------------------------------------------------------------------------
    Dim InitID_Manual As String = "#Manual"
    ''' <summary>
    ''' Kept in step with the search panel's visibility by btnQuery_Click.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the four move methods skip the save prompt and move at once.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean
    Dim objFormError As New ErrorProvider
    ''' <summary>
    ''' Baselines from GetDataTableSize, written at the end of uiMstStrukturunit_NewData;
    ''' uiMstStrukturunit_ConfirmSaveBeforeMove treats any size that differs from its baseline as an
    ''' unsaved change.
    ''' </summary>
    Dim tbl_MstStrukturunit_Temp_Size As Long
    Dim tbl_MstStrukturunitprop_Size As Long
    Dim tbl_MstStrukturunitApproval_Size As Long

    ''' <summary>
    ''' tbl_MstStrukturunit holds the list grid's rows; tbl_MstStrukturunit_Temp holds the single
    ''' record the detail controls are bound to, and uiMstStrukturunit_OpenRowMaster replaces it
    ''' with a new table object.
    ''' </summary>
    Dim tbl_MstStrukturunit As DataTable = CreateTblMstStrukturunit()
    Dim tbl_MstStrukturunit_Temp As DataTable = CreateTblMstStrukturunit()
    ''' <summary>
    ''' Combo source tables, filled through DataFillFromCache in Load and again in the FormBeforeNew
    ''' and FormBeforeOpenRow handlers.
    ''' </summary>
    Dim tbl_MstStrukturunit_parent As New DataTable
    Dim tbl_MstStrukturunit_Level As New DataTable
    Dim tbl_MstStrukturunit_CostCenter As New DataTable
    ''' <summary>
    ''' Child tables for the two detail grids; NewData and the OpenRowDetil/OpenRowApproval methods
    ''' replace the whole object, so each of them re-points the grid's DataSource, and
    ''' BindingContext lookups then find the new instance.
    ''' </summary>
    Dim tbl_MstStrukturunitprop As DataTable = CreateTblMstStrukturunitprop()
    Dim tbl_MstStrukturunitApproval As DataTable = CreateTblMstStrukturunitApproval()
    Dim tbl_MstUser As New DataTable
    ''' <summary>
    ''' Loading window shown during uiMstStrukturunit_OpenRow; OpenRowMaster writes its progress
    ''' text into it.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Separate copy of tbl_MstUser that serves as the item source of the approval grid's username
    ''' combo column.
    ''' </summary>
    Dim tbl_MstUserGridD As New DataTable
    ''' <summary>
    ''' Created once and reused by CellFormatting, so no new Font is built each time a cell is
    ''' formatted.
    ''' </summary>
    Dim fntGridRegular As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
    Dim fntGridBold As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
    ''' <summary>
    ''' Web service proxy for every open, save and delete; Load sets its Url and proxy before any
    ''' call is made.
    ''' </summary>
    Friend wsDataset As New WSServices.wsADMORG
    Friend proxyObject As Net.WebProxy

    ''' <summary>
    ''' Defaults used when the form has no Browser; Load overwrites them from the parameter
    ''' collection when a Browser is present, and _CHANNEL is passed to every open call.
    ''' </summary>
    Dim _PROGID As String = ""
    Dim _SESSIONID As String = ""
    Dim _CHANNEL As String = "IXTALOR"
    ''' <summary>
    ''' Copied in Load to the Enabled state of the channel check box and the channel search combo.
    ''' </summary>
    Dim _CHANNEL_CANBE_CHANGED As Boolean = False
    Dim _CHANNEL_CANBE_BROWSED As Boolean = False


#End Region

    ''' <summary>
    ''' Toggles the search panel; the filter mode flag and the toolbar button's check state follow
    ''' the panel's new visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' From the list tab, setting SelectedIndex to 1 raises SelectedIndexChanged, which opens the
    ''' current row or starts new data before NewData below runs in any case; from the detail tab
    ''' the user is asked to save first.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        'Beri kesempatan untuk simpan jika berada di detil 
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        Else
            Dim msg As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
            Dim rslt As Boolean = uiMstStrukturunit_ConfirmSaveBeforeMove(msg)
            ' Cancel in the prompt leaves the current record as it is; Exit Function returns False
            ' without creating new data or calling the base handler.
            If rslt = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        uiMstStrukturunit_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Refills the list grid from the server, using the channel chosen in the search combo.
        uiMstStrukturunit_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' When uiMstStrukturunit_FormError reports an error, the save is skipped and True is
        ' returned without calling the base handler.
        If uiMstStrukturunit_FormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturunit_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturunit_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' The confirmation prompt and the service delete both happen inside
        ' uiMstStrukturunit_Delete.
        uiMstStrukturunit_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Adds a line to whichever child grid's sub-tab is selected.
        uiMstStrukturunit_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Removes the current line from whichever child grid's sub-tab is selected.
        uiMstStrukturunit_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' The four move buttons wrap the matching private move method in a wait cursor; each of
        ' those may ask to save before moving.
        uiMstStrukturunit_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturunit_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturunit_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstStrukturunit_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Builds a fixed column set bound by DataPropertyName; the path and isgroup columns are kept
    ''' in the grid because CellFormatting reads their values to pick indent, font and colors.
    ''' </summary>
    Private Function FormatDgvMstStrukturunit(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_id", "ID", "strukturunit_id", 60), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_name", "Name", "strukturunit_name", 200), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_parent", "Parent", "strukturunit_parent", 50), _
        CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "strukturunit_path", "Path", "strukturunit_path", 30), _
        CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "strukturunit_isgroup", "Gro", "strukturunit_isgroup", 30), _
        CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "strukturunit_isdisabled", "Dis", "strukturunit_isdisabled", 30), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_createby", "Create By", "strukturunit_createby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_createdate", "Create Dt", "strukturunit_createdate", 80))
        With objDgv.Columns("strukturunit_parent")
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With objDgv.Columns("strukturunit_path")
            ' Hidden rather than removed, so CellFormatting can still read the path value from the
            ' row.
            .Visible = False
        End With
        With objDgv.Columns("strukturunit_createdate")
            .DefaultCellStyle.Format = "dd/MM/yyyy"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        ' Read-only with full-row selection: the list is only changed by Retrieve, by save merges
        ' and by DeleteRow, while editing happens on the detail tab.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Prop line grid: the line column is read-only and grey because its values come from the
    ''' AutoIncrement set up in NewData, and the hidden id column is filled from the header id when
    ''' a save succeeds.
    ''' </summary>
    Private Function FormatDgvMstStrukturunitprop(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_id", "ID", "strukturunit_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitprop_line", "Line", "strukturunitprop_line", 30), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitprop_number", "Number", "strukturunitprop_number", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitprop_name", "Name", "strukturunitprop_name", 150), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitprop_value", "Value", "strukturunitprop_value", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitprop_descr", "Descr", "strukturunitprop_descr", 250))
        With objDgv.Columns("strukturunitprop_line")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
        End With
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AutoGenerateColumns = False

        objDgv.Columns("strukturunit_id").Visible = False
    End Function

    ''' <summary>
    ''' Approval line grid; the username combo column gets its items later in Load through
    ''' CreateDataGridViewComboBinding on tbl_MstUserGridD.
    ''' </summary>
    Private Function FormatDgvMstStrukturunitApproval(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_id", "ID", "strukturunit_id", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_line", "Line", "strukturunitapprovalauth_line", 30), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_type", "Trans. Type", "strukturunitapprovalauth_type", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_seq", "Seq", "strukturunitapprovalauth_seq", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_name", "Name", "strukturunitapprovalauth_name", 150), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_position", "Position", "strukturunitapprovalauth_position", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_descr", "Descr", "strukturunitapprovalauth_descr", 250), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_value", "Value", "strukturunitapprovalauth_value", 100), _
         CreateDataGridViewColumn(New DataGridViewCalendarColumn, "strukturunitapprovalauth_date", "Date", "strukturunitapprovalauth_date", 90), _
         CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "strukturunitapprovalauth_isdisabled", "Dis", "strukturunitapprovalauth_isdisabled", 30), _
         CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "username", "User", "username", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_header", "Header", "strukturunitapprovalauth_header", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_minvalues", "Min", "strukturunitapprovalauth_minvalues", 100), _
         CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunitapprovalauth_maxvalues", "Max", "strukturunitapprovalauth_maxvalues", 100))
        With objDgv.Columns("strukturunitapprovalauth_line")
            .ReadOnly = True
            .DefaultCellStyle.BackColor = Color.Gainsboro
        End With
        With objDgv.Columns("strukturunitapprovalauth_date")
            .DefaultCellStyle.Format = "dd/MM/yyyy"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With objDgv.Columns("strukturunitapprovalauth_minvalues")
            ' Shows amounts with thousands separators and two decimals, for example 1234.5 as
            ' 1,234.50.
            .DefaultCellStyle.Format = "#,##0.00"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With objDgv.Columns("strukturunitapprovalauth_maxvalues")
            .DefaultCellStyle.Format = "#,##0.00"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AutoGenerateColumns = False

        objDgv.Columns("strukturunit_id").Visible = False
    End Function

    ''' <summary>
    ''' Called once from Load before any data is bound; += on AnchorStyles adds four distinct flag
    ''' bits, so each control ends up anchored on all sides and stretches with the form.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left

        ftabDataDetil.Anchor = AnchorStyles.Bottom
        ftabDataDetil.Anchor += AnchorStyles.Top
        ftabDataDetil.Anchor += AnchorStyles.Right
        ftabDataDetil.Anchor += AnchorStyles.Left

        DgvMstStrukturunitprop.Anchor = AnchorStyles.Bottom
        DgvMstStrukturunitprop.Anchor += AnchorStyles.Top
        DgvMstStrukturunitprop.Anchor += AnchorStyles.Right
        DgvMstStrukturunitprop.Anchor += AnchorStyles.Left

        DgvMstStrukturunitApproval.Anchor = AnchorStyles.Bottom
        DgvMstStrukturunitApproval.Anchor += AnchorStyles.Top
        DgvMstStrukturunitApproval.Anchor += AnchorStyles.Right
        DgvMstStrukturunitApproval.Anchor += AnchorStyles.Left

        ' Detail tab starts grey, matching the colors SelectedIndexChanged sets when the list tab
        ' is active.
        Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro

        ' The search panel starts hidden and docked at the top; btnQuery_Click toggles it.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill

        DgvMstStrukturunit.Dock = DockStyle.Fill
        ' Column layouts must be in place before Load assigns data sources, because
        ' AutoGenerateColumns is off and only these columns appear.
        FormatDgvMstStrukturunit(DgvMstStrukturunit)
        FormatDgvMstStrukturunitprop(DgvMstStrukturunitprop)
        FormatDgvMstStrukturunitApproval(DgvMstStrukturunitApproval)

        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True
    End Function

    ''' <summary>
    ''' Clears every binding BindingStart adds; it must run before BindingStart whenever
    ''' tbl_MstStrukturunit_Temp is replaced, because adding a second binding to the same control
    ''' property throws, and without it controls would stay bound to the old table.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Strukturunit_id.DataBindings.Clear()
        obj_Strukturunit_name.DataBindings.Clear()
        obj_Strukturunit_nameshort.DataBindings.Clear()
        obj_Strukturunit_namereport.DataBindings.Clear()
        obj_Strukturunit_pic.DataBindings.Clear()
        obj_Strukturunit_parent.DataBindings.Clear()
        obj_Strukturunit_path.DataBindings.Clear()
        obj_Strukturunit_isgroup.DataBindings.Clear()
        obj_Strukturunit_isdisabled.DataBindings.Clear()
        obj_Strukturunit_createby.DataBindings.Clear()
        obj_Strukturunit_createdate.DataBindings.Clear()
        obj_Strukturunit_modifyby.DataBindings.Clear()
        obj_Strukturunit_modifydate.DataBindings.Clear()
        obj_Strukturunitlevel_id.DataBindings.Clear()
        obj_Strukturunitcostcenter_id.DataBindings.Clear()

        obj_Rowid.DataBindings.Clear()
        Return True
    End Function

    ''' <summary>
    ''' Binds the detail controls to the current tbl_MstStrukturunit_Temp object; combos bind
    ''' SelectedValue so the stored column holds the id rather than the displayed name, and check
    ''' boxes bind Checked.
    ''' </summary>
    Private Function BindingStart() As Boolean
        obj_Strukturunit_id.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_id"))
        obj_Strukturunit_name.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_name"))
        obj_Strukturunit_nameshort.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_nameshort"))
        obj_Strukturunit_namereport.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_namereport"))
        obj_Strukturunit_pic.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_pic"))
        obj_Strukturunit_parent.DataBindings.Add(New Binding("SelectedValue", tbl_MstStrukturunit_Temp, "strukturunit_parent"))
        obj_Strukturunit_path.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_path"))
        obj_Strukturunit_isgroup.DataBindings.Add(New Binding("Checked", tbl_MstStrukturunit_Temp, "strukturunit_isgroup"))
        obj_Strukturunit_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstStrukturunit_Temp, "strukturunit_isdisabled"))
        obj_Strukturunit_createby.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_createby"))
        obj_Strukturunit_createdate.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_createdate"))
        obj_Strukturunit_modifyby.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_modifyby"))
        obj_Strukturunit_modifydate.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "strukturunit_modifydate"))
        obj_Strukturunitlevel_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstStrukturunit_Temp, "strukturunitlevel_id"))
        obj_Strukturunitcostcenter_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstStrukturunit_Temp, "strukturunitcostcenter_id"))


        ' The hidden rowid text box is bound like the visible fields, so it always shows the rowid
        ' of the record in the detail controls.
        obj_Rowid.DataBindings.Add(New Binding("Text", tbl_MstStrukturunit_Temp, "rowid"))
        Return True
    End Function

    ''' <summary>
    ''' Starts a blank record: clears the header table, rebuilds both child tables with line
    ''' numbering, commits one empty header row and records the size baselines used by
    ''' uiMstStrukturunit_ConfirmSaveBeforeMove.
    ''' </summary>
    Private Function uiMstStrukturunit_NewData() As Boolean
        Dim args As New Object
        RaiseEvent FormBeforeNew(args)
        ' Cleared rather than replaced, so the controls' existing bindings to this table object
        ' stay valid.
        tbl_MstStrukturunit_Temp.Clear()

        tbl_MstStrukturunitprop.Clear()
        ' A fresh schema replaces the old child table; the grid's DataSource is re-pointed right
        ' after, since it still refers to the old object.
        tbl_MstStrukturunitprop = CreateTblMstStrukturunitprop()
        ' New child rows start with id 0 and are given the header id only after a successful save.
        tbl_MstStrukturunitprop.Columns("strukturunit_id").DefaultValue = CInt(0)
        tbl_MstStrukturunitprop.Columns("strukturunitprop_line").DefaultValue = DBNull.Value
        ' With seed 10 and step 10, lines added through uiMstStrukturunit_RowDetilAdd get 10, 20,
        ' 30 and so on.
        tbl_MstStrukturunitprop.Columns("strukturunitprop_line").AutoIncrement = True
        tbl_MstStrukturunitprop.Columns("strukturunitprop_line").AutoIncrementSeed = 10
        tbl_MstStrukturunitprop.Columns("strukturunitprop_line").AutoIncrementStep = 10
        DgvMstStrukturunitprop.DataSource = tbl_MstStrukturunitprop

        tbl_MstStrukturunitApproval.Clear()
        tbl_MstStrukturunitApproval = CreateTblMstStrukturunitApproval()
        tbl_MstStrukturunitApproval.Columns("strukturunit_id").DefaultValue = CInt(0)
        tbl_MstStrukturunitApproval.Columns("strukturunitapprovalauth_line").DefaultValue = DBNull.Value
        tbl_MstStrukturunitApproval.Columns("strukturunitapprovalauth_line").AutoIncrement = True
        tbl_MstStrukturunitApproval.Columns("strukturunitapprovalauth_line").AutoIncrementSeed = 10
        tbl_MstStrukturunitApproval.Columns("strukturunitapprovalauth_line").AutoIncrementStep = 10
        DgvMstStrukturunitApproval.DataSource = tbl_MstStrukturunitApproval

        ' Any pending edit is ended first; AddNew then creates a header row and EndCurrentEdit
        ' commits it, so the table holds exactly one row in Added state, which Save later reads as
        ' Rows(0).
        Me.BindingContext(tbl_MstStrukturunit_Temp).EndCurrentEdit()
        Try
            Me.BindingContext(tbl_MstStrukturunit_Temp).AddNew()
            Me.BindingContext(tbl_MstStrukturunit_Temp).EndCurrentEdit()
            Me.BindingContext(tbl_MstStrukturunitprop).EndCurrentEdit()
            Me.BindingContext(tbl_MstStrukturunitApproval).EndCurrentEdit()

            ' Measured after the empty row is committed, so an untouched new record compares equal
            ' and no save prompt appears.
            tbl_MstStrukturunit_Temp_Size = GetDataTableSize(tbl_MstStrukturunit_Temp)
            tbl_MstStrukturunitprop_Size = GetDataTableSize(tbl_MstStrukturunitprop)
            tbl_MstStrukturunitApproval_Size = GetDataTableSize(tbl_MstStrukturunitApproval)
        Catch ex As Exception
            ' Only the exception's Source is shown, not its Message.
            MessageBox.Show(ex.Source)
        End Try
        ' The FormAfterNew handler sets the id box to the placeholder and makes it editable.
        RaiseEvent FormAfterNew(args)
    End Function

    ''' <summary>
    ''' Clears the list and refills it through the select procedure with no filter text and the
    ''' channel taken from the search combo; on failure the message is shown and the grid keeps
    ''' showing the cleared table.
    ''' </summary>
    Private Function uiMstStrukturunit_Retrieve() As Boolean
        Dim filters As String = ""
        tbl_MstStrukturunit.Clear()
        Try
            DataFill(tbl_MstStrukturunit, "adm03_MstStrukturunit_Select", filters, CStr(cboSearchChannel.SelectedValue))
            DgvMstStrukturunit.DataSource = tbl_MstStrukturunit
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Sends only the changed rows of the header and both child tables to the service in one
    ''' DataSet, then marks the local tables unchanged and copies the saved header into the list.
    ''' </summary>
    Private Function uiMstStrukturunit_Save() As Boolean
        Dim obj_DS As New DataSet
        Dim idx As Integer = 0
        Dim rowState As DataRowState
        Dim saveResult As FormSaveResult
        Dim id As String = ""
        Me.Cursor = Cursors.WaitCursor


        '----------------
        'Begin Save Data
        '----------------
        Dim objSave As Boolean
        Dim tbl_MstStrukturunit_Temp_CHG As DataTable
        Dim tbl_MstStrukturunitprop_CHG As DataTable
        Dim tbl_MstStrukturunitApproval_CHG As DataTable
        Dim rowPos As Integer

        RaiseEvent FormBeforeSave(id)
        '-------------------------
        'Begin - Validating Child
        '-------------------------
        DgvMstStrukturunitprop.EndEdit()
        Me.BindingContext(tbl_MstStrukturunitprop).EndCurrentEdit()
        tbl_MstStrukturunitprop_CHG = tbl_MstStrukturunitprop.GetChanges

        DgvMstStrukturunitApproval.EndEdit()
        Me.BindingContext(tbl_MstStrukturunitApproval).EndCurrentEdit()
        tbl_MstStrukturunitApproval_CHG = tbl_MstStrukturunitApproval.GetChanges
        '-------------------------
        'End - Validating Child
        '-------------------------
        If Not tbl_MstStrukturunitprop_CHG Is Nothing Or Not tbl_MstStrukturunitApproval_CHG Is Nothing Then
            If tbl_MstStrukturunit_Temp.Rows(0).RowState <> DataRowState.Added Then
                tbl_MstStrukturunit_Temp.Rows(0).Item("strukturunit_modifyby") = UserName
            End If
        End If
        Me.BindingContext(tbl_MstStrukturunit_Temp).EndCurrentEdit()
        tbl_MstStrukturunit_Temp_CHG = tbl_MstStrukturunit_Temp.GetChanges

        ' Nothing is sent when all three tables report no changes; that branch reports Nochanges
        ' instead.
        If Not tbl_MstStrukturunit_Temp_CHG Is Nothing Or Not tbl_MstStrukturunitprop_CHG Is Nothing Or Not tbl_MstStrukturunitApproval_CHG Is Nothing Then
            Try
                rowState = tbl_MstStrukturunit_Temp.Rows(0).RowState
                ' The id is read from the header before the service call and reused below for the
                ' child rows and the FormAfterSave event.
                id = CStr(IsDbNull(tbl_MstStrukturunit_Temp.Rows(0)("strukturunit_id"), ""))
                If Not tbl_MstStrukturunit_Temp_CHG Is Nothing Then
                    ' Each changed table is added under a fixed name; the service call and the
                    ' merge below find tables by these names, so they must not change.
                    obj_DS.Tables.Add(tbl_MstStrukturunit_Temp_CHG)
                    obj_DS.Tables(obj_DS.Tables.Count - 1).TableName = "tbl_MstStrukturunit_Temp"
                End If
                If Not tbl_MstStrukturunitprop_CHG Is Nothing Then
                    obj_DS.Tables.Add(tbl_MstStrukturunitprop_CHG)
                    obj_DS.Tables(obj_DS.Tables.Count - 1).TableName = "tbl_MstStrukturunitprop"
                End If
                If Not tbl_MstStrukturunitApproval_CHG Is Nothing Then
                    obj_DS.Tables.Add(tbl_MstStrukturunitApproval_CHG)
                    obj_DS.Tables(obj_DS.Tables.Count - 1).TableName = "tbl_MstStrukturunitApproval"
                End If

                ' A False result becomes an exception, so the catch block reports SaveError and
                ' the local tables keep their pending changes.
                objSave = wsDataset.uiMstStrukturunit_Save(id, obj_DS, UserName)
                If Not objSave Then
                    Throw New Exception("Cannot Save Data")
                End If

                If Not tbl_MstStrukturunit_Temp_CHG Is Nothing Then
                    ' The header is reloaded from the table named tbl_MstStrukturunit_Temp in
                    ' obj_DS; Merge with preserveChanges True and MissingSchemaAction.Ignore
                    ' leaves out columns that are not in this table's schema, and AcceptChanges
                    ' marks the row clean.
                    tbl_MstStrukturunit_Temp.Clear()
                    tbl_MstStrukturunit_Temp.Merge(obj_DS.Tables("tbl_MstStrukturunit_Temp"), True, MissingSchemaAction.Ignore)
                    tbl_MstStrukturunit_Temp.AcceptChanges()
                End If

                ' Added child rows get the header id before AcceptChanges; for example two new
                ' prop lines numbered 10 and 20 for id A1 both get A1 and become Unchanged, so
                ' they are not sent again.
                For idx = 0 To tbl_MstStrukturunitprop.Rows.Count - 1
                    If tbl_MstStrukturunitprop.Rows(idx).RowState = DataRowState.Added Then
                        tbl_MstStrukturunitprop.Rows(idx).Item("strukturunit_id") = id
                    End If
                Next
                If Not tbl_MstStrukturunitprop Is Nothing Then tbl_MstStrukturunitprop.AcceptChanges()

                For idx = 0 To tbl_MstStrukturunitApproval.Rows.Count - 1
                    If tbl_MstStrukturunitApproval.Rows(idx).RowState = DataRowState.Added Then
                        tbl_MstStrukturunitApproval.Rows(idx).Item("strukturunit_id") = id
                    End If
                Next
                If Not tbl_MstStrukturunitApproval Is Nothing Then tbl_MstStrukturunitApproval.AcceptChanges()

                ' rowState was captured before the reload: a new header is merged into the list
                ' and the list position is aimed at its end, while an edited header is copied into
                ' the list row at the current position through UpdateDataRow.
                If rowState = DataRowState.Added Then
                    tbl_MstStrukturunit.Merge(tbl_MstStrukturunit_Temp)
                    Me.BindingContext(tbl_MstStrukturunit).Position = Me.BindingContext(tbl_MstStrukturunit).Count
                ElseIf rowState = DataRowState.Modified Then
                    rowPos = Me.BindingContext(tbl_MstStrukturunit).Position
                    UpdateDataRow(tbl_MstStrukturunit, rowPos, tbl_MstStrukturunit_Temp.Rows(0))
                End If
                saveResult = FormSaveResult.SaveSuccess
                ' The success message is shown only after the local tables have been updated.
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                saveResult = FormSaveResult.SaveError

                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            ' Reached when none of the three tables has changes.
            saveResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Raised for success, error and no-change results alike; its handler makes the id box
        ' read-only and grey.
        RaiseEvent FormAfterSave(id, saveResult)
        Me.Cursor = Cursors.Arrow
    End Function

    Private Function uiMstStrukturunit_Print() As Boolean

    End Function

    ''' <summary>
    ''' Asks for confirmation only when the list grid has a current row; the id passed to the
    ''' Before/After events is a new Object, not the record's id.
    ''' </summary>
    Private Function uiMstStrukturunit_Delete() As Boolean
        Dim rslt As String = ""
        Dim id As Object = New Object
        Me.Cursor = Cursors.WaitCursor

        '-----------------
        'Begin Delete Row
        '-----------------
        RaiseEvent FormBeforeDelete(id)
        '---------------------------
        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstStrukturunit.CurrentRow Is Nothing Then
            rslt = CStr(MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            ' On Yes the grid's current row index is handed to DeleteRow.
            If rslt = DialogResult.Yes Then
                uiMstStrukturunit_DeleteRow(DgvMstStrukturunit.CurrentRow.Index)
            End If
        End If
        '---------------------------
        RaiseEvent FormAfterDelete(id)

        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes the record on the server first, using the id in the grid row's id cell, and removes
    ''' the local row only after the service reports success; any exception is shown and the list
    ''' stays as it was.
    ''' </summary>
    Private Function uiMstStrukturunit_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim id As String = CType(DgvMstStrukturunit.Rows(rowIndex).Cells("strukturunit_id").Value, String)
        Try
            If Not wsDataset.uiMstStrukturunit_DeleteRow(id) Then
                Throw New Exception("Cannot Delete Data")
            End If
            ' Grid row indexes are used on the table's view, which the grid shows in its own
            ' order, so a sorted list removes the right row. The neighbour to show is picked by
            ' where the deleted row sits.
            If DgvMstStrukturunit.Rows.Count > 1 Then
                ' For the first row the next row is opened while indexes are still unchanged, then
                ' index 0 is removed; with 3 rows, row 1 is opened and afterwards sits at index 0.
                If rowIndex = 0 Then
                    Dim newIndex As Integer = rowIndex + 1
                    uiMstStrukturunit_OpenRow(newIndex)
                    tbl_MstStrukturunit.Rows.Remove(tbl_MstStrukturunit.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstStrukturunit.Rows.Count - 1 Then
                    Dim newIndex As Integer = rowIndex - 1
                    uiMstStrukturunit_OpenRow(newIndex)
                    tbl_MstStrukturunit.Rows.Remove(tbl_MstStrukturunit.DefaultView(rowIndex).Row)
                Else
                    ' For a middle row the row is removed first, so the same index then holds the
                    ' following row; with 5 rows, deleting index 2 moves the old row 3 to index 2,
                    ' which is opened.
                    tbl_MstStrukturunit.Rows.Remove(tbl_MstStrukturunit.DefaultView(rowIndex).Row)
                    uiMstStrukturunit_OpenRow(rowIndex)
                End If
            Else
                ' With only one row there is nothing to open, so the detail table is just cleared.
                tbl_MstStrukturunit_Temp.Clear()
                tbl_MstStrukturunit.Rows.Remove(tbl_MstStrukturunit.DefaultView(rowIndex).Row)
            End If
        Catch ex As OleDb.OleDbException
            MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Loads the header, then the prop lines, then the approval lines for the row at rowIndex in
    ''' the list grid; if one load fails the later ones are skipped, and the error is shown once
    ''' here with the inner method's name prefixed.
    ''' </summary>
    Private Function uiMstStrukturunit_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim id As String = CType(DgvMstStrukturunit.Rows(rowIndex).Cells("strukturunit_id").Value, String)
        fLoadingIndicator.Show()
        Me.Cursor = Cursors.WaitCursor
        ' The FormBeforeOpenRow handler reloads the parent combo before the header binds to it, so
        ' the combo's SelectedValue can find the parent id.
        RaiseEvent FormBeforeOpenRow(id)
        Try
            uiMstStrukturunit_OpenRowMaster(_CHANNEL, id)
            uiMstStrukturunit_OpenRowDetil(_CHANNEL, id)
            uiMstStrukturunit_OpenRowApproval(_CHANNEL, id)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstStrukturunit: uiMstStrukturunit_OpenRow()", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The loading window is hidden whether or not the loads succeeded, and
            ' FormAfterOpenRow is raised in both cases.
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(id)
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Unbinds the detail controls, sends the service a DataSet holding an empty copy of the header
    ''' table named datatable, takes the filled table back by that name as the new
    ''' tbl_MstStrukturunit_Temp, and rebinds the controls to it.
    ''' </summary>
    Private Function uiMstStrukturunit_OpenRowMaster(ByVal channel_id As String, ByVal strukturunit_id As String) As Boolean
        Dim obj_DS As New DataSet
        Dim tbl As New DataTable
        tbl_MstStrukturunit_Temp.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        Try
            BindingStop()

            ' A copy is added because a DataTable can belong to only one DataSet, and after the
            ' first open tbl_MstStrukturunit_Temp is itself a table of an earlier DataSet.
            tbl = tbl_MstStrukturunit_Temp.Copy
            obj_DS.Tables.Add(tbl)
            obj_DS.Tables(0).TableName = "datatable"

            ' The channel sent is the form's _CHANNEL field.
            wsDataset.uiMstStrukturunit_OpenRowMaster(obj_DS, _CHANNEL, strukturunit_id)
            tbl_MstStrukturunit_Temp = obj_DS.Tables("datatable")

            BindingStart()
        Catch ex As Exception
            ' Rethrown with this method's name prefixed, so uiMstStrukturunit_OpenRow can show
            ' which step failed.
            Throw New Exception("MstStrukturunit: uiMstStrukturunit_OpenRowMaster()" & vbCrLf & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The service fills an empty DataSet, and the table named tbl_MstStrukturunitprop replaces the
    ''' prop table; the grid is re-pointed because the table object changes.
    ''' </summary>
    Private Function uiMstStrukturunit_OpenRowDetil(ByVal channel_id As String, ByVal strukturunit_id As String) As Boolean
        Dim obj_DS As New DataSet

        tbl_MstStrukturunitprop.Clear()
        Try
            wsDataset.uiMstStrukturunit_OpenRowDetil(obj_DS, _CHANNEL, strukturunit_id)
            tbl_MstStrukturunitprop = obj_DS.Tables("tbl_MstStrukturunitprop")
            DgvMstStrukturunitprop.DataSource = tbl_MstStrukturunitprop
        Catch ex As Exception
            Throw New Exception("MstStrukturunit: uiMstStrukturunit_OpenRowDetil()" & vbCrLf & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as the prop lines, for the table named tbl_MstStrukturunitApproval and the
    ''' approval grid.
    ''' </summary>
    Private Function uiMstStrukturunit_OpenRowApproval(ByVal channel_id As String, ByVal strukturunit_id As String) As Boolean
        Dim obj_DS As New DataSet

        tbl_MstStrukturunitApproval.Clear()
        Try
            wsDataset.uiMstStrukturunit_OpenRowApproval(obj_DS, _CHANNEL, strukturunit_id)
            tbl_MstStrukturunitApproval = obj_DS.Tables("tbl_MstStrukturunitApproval")
            DgvMstStrukturunitApproval.DataSource = tbl_MstStrukturunitApproval
        Catch ex As Exception
            Throw New Exception("MstStrukturunit: uiMstStrukturunit_OpenRowApproval()" & vbCrLf & ex.Message)
        End Try
    End Function

    Private Function uiMstStrukturunit_RowDetilAdd() As Boolean
        ' The sub-tab's Name picks the table; AddNew goes through the table's BindingContext so
        ' the grid shows the new row, and any other tab name adds nothing.
        Select Case Me.ftabDataDetil.SelectedTab.Name
            Case "ftabDataDetil_Detil" : Me.BindingContext(tbl_MstStrukturunitprop).AddNew()
            Case "ftabDataDetil_Approval" : Me.BindingContext(tbl_MstStrukturunitApproval).AddNew()
        End Select
    End Function

    ''' <summary>
    ''' Removes the current line of the child grid on the selected sub-tab; on a bound grid
    ''' Rows.Remove deletes the underlying DataRow, so a saved line is sent to the service as a
    ''' deletion at the next save.
    ''' </summary>
    Private Function uiMstStrukturunit_RowDetilDelete() As Boolean
        Select Case Me.ftabDataDetil.SelectedTab.Name
            Case "ftabDataDetil_Detil"
                Try
                    ' Reading SelectedCells(0) throws when no cell is selected, and the catch then
                    ' leaves without removing anything.
                    Dim selectedcell = DgvMstStrukturunitprop.SelectedCells(0)
                Catch ex As Exception
                    Exit Function
                End Try
                If DgvMstStrukturunitprop.CurrentRow Is Nothing Then Exit Function
                ' The grid's placeholder new row has no DataRow behind it and cannot be removed.
                If DgvMstStrukturunitprop.CurrentRow.IsNewRow Then Exit Function
                DgvMstStrukturunitprop.Rows.Remove(DgvMstStrukturunitprop.CurrentRow)
            Case "ftabDataDetil_Approval"
                Try
                    Dim selectedcell = DgvMstStrukturunitApproval.SelectedCells(0)
                Catch ex As Exception
                    Exit Function
                End Try
                If DgvMstStrukturunitApproval.CurrentRow Is Nothing Then Exit Function
                If DgvMstStrukturunitApproval.CurrentRow.IsNewRow Then Exit Function
                DgvMstStrukturunitApproval.Rows.Remove(DgvMstStrukturunitApproval.CurrentRow)
        End Select
    End Function

    ''' <summary>
    ''' The four move methods share one pattern: on the detail tab, unless DATA_ISLOCKED is set,
    ''' they ask to save and move only when the answer allows it; on the list tab they move at once.
    ''' </summary>
    Private Function uiMstStrukturunit_First() As Boolean
        Dim Msg As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim SelTabIdx As Integer = Me.ftabMain.SelectedIndex
        Dim rslt As Boolean
        If DgvMstStrukturunit.Rows.Count > 0 Then
            If SelTabIdx = 1 Then
                If DATA_ISLOCKED Then
                    rslt = True
                Else
                    rslt = uiMstStrukturunit_ConfirmSaveBeforeMove(Msg)
                End If
            Else
                rslt = True
            End If
            If rslt Then
                ' Setting CurrentCell to the name column (index 1) of the target row moves the
                ' grid's current row; RefreshPosition then reloads the detail tab if it is shown.
                DgvMstStrukturunit.CurrentCell = DgvMstStrukturunit.Item(1, 0)
                uiMstStrukturunit_RefreshPosition()
            End If
        End If
    End Function

    Private Function uiMstStrukturunit_Prev() As Boolean
        Dim Msg As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        Dim SelTabIdx As Integer = Me.ftabMain.SelectedIndex
        Dim rslt As Boolean
        If DgvMstStrukturunit.Rows.Count > 0 Then
            If SelTabIdx = 1 Then
                If DATA_ISLOCKED Then
                    rslt = True
                Else
                    rslt = uiMstStrukturunit_ConfirmSaveBeforeMove(Msg)
                End If
            Else
                rslt = True
            End If
            If rslt Then
                ' Does nothing at index 0, so the grid stays on the first row.
                If DgvMstStrukturunit.CurrentCell.RowIndex > 0 Then
                    DgvMstStrukturunit.CurrentCell = DgvMstStrukturunit.Item(1, DgvMstStrukturunit.CurrentCell.RowIndex - 1)
                    uiMstStrukturunit_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstStrukturunit_Next() As Boolean
        Dim Msg As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim SelTabIdx As Integer = Me.ftabMain.SelectedIndex
        Dim rslt As Boolean
        If DgvMstStrukturunit.Rows.Count > 0 Then
            If SelTabIdx = 1 Then
                If DATA_ISLOCKED Then
                    rslt = True
                Else
                    rslt = uiMstStrukturunit_ConfirmSaveBeforeMove(Msg)
                End If
            Else
                rslt = True
            End If
            If rslt Then
                ' Does nothing on the last row, so the grid stays on the last row.
                If DgvMstStrukturunit.CurrentCell.RowIndex < DgvMstStrukturunit.Rows.Count - 1 Then
                    DgvMstStrukturunit.CurrentCell = DgvMstStrukturunit.Item(1, DgvMstStrukturunit.CurrentCell.RowIndex + 1)
                    uiMstStrukturunit_RefreshPosition()
                End If
            End If
        End If
    End Function

    Private Function uiMstStrukturunit_Last() As Boolean
        Dim Msg As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim SelTabIdx As Integer = Me.ftabMain.SelectedIndex
        Dim rslt As Boolean
        If DgvMstStrukturunit.Rows.Count > 0 Then
            If SelTabIdx = 1 Then
                If DATA_ISLOCKED Then
                    rslt = True
                Else
                    rslt = uiMstStrukturunit_ConfirmSaveBeforeMove(Msg)
                End If
            Else
                rslt = True
            End If
            If rslt Then
                ' Jumps to the last row, whose index is Rows.Count - 1.
                DgvMstStrukturunit.CurrentCell = DgvMstStrukturunit.Item(1, DgvMstStrukturunit.Rows.Count - 1)
                uiMstStrukturunit_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Reloads the detail tab for the grid's current row only when the detail tab is active; on the
    ''' list tab, moving the selection is enough.
    ''' </summary>
    Private Function uiMstStrukturunit_RefreshPosition() As Boolean
        Dim SelTabIdx As Integer = Me.ftabMain.SelectedIndex
        If SelTabIdx = 1 Then
            uiMstStrukturunit_OpenRow(DgvMstStrukturunit.CurrentRow.Index)
        End If
    End Function

    ''' <summary>
    ''' Returns True when the caller may go on (no changes, the changes were saved, or the user
    ''' chose No) and False when it must stay (Cancel or a failed save).
    ''' </summary>
    Private Function uiMstStrukturunit_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim objConn As New OleDb.OleDbConnection(DSN)
        Dim objTrans As OleDb.OleDbTransaction
        Dim obj_DS As New DataSet
        Dim idx As Integer = 0
        Dim saveResult As FormSaveResult
        Dim rowState As DataRowState
        Dim objSave As Boolean
        Dim rtn As Boolean = True
        Dim NData As Boolean = False
        Dim id As New Object
        Dim Rslt As DialogResult

        ' Pending edits are committed first, so the size comparison below sees values still being
        ' typed.
        Me.BindingContext(tbl_MstStrukturunit_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstStrukturunitprop).EndCurrentEdit()
        Me.BindingContext(tbl_MstStrukturunitApproval).EndCurrentEdit()
        ' Changes are detected by comparing GetDataTableSize against the sizes recorded in NewData.
        ' When all three sizes match and no row is modified, this returns True at once.
        If GetDataTableSize(tbl_MstStrukturunit_Temp) = tbl_MstStrukturunit_Temp_Size And tbl_MstStrukturunit_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
            GetDataTableSize(tbl_MstStrukturunitprop) = tbl_MstStrukturunitprop_Size And tbl_MstStrukturunitprop.GetChanges(DataRowState.Modified) Is Nothing And _
            GetDataTableSize(tbl_MstStrukturunitApproval) = tbl_MstStrukturunitApproval_Size And tbl_MstStrukturunitApproval.GetChanges(DataRowState.Modified) Is Nothing _
            Then
            'SAMA
            NData = False
            Return True
        Else
            'BEDA
            NData = True
            '---------------------------------
        End If

        ' Changed rows are gathered the same way as in uiMstStrukturunit_Save, grid EndEdit before
        ' EndCurrentEdit, so the last typed cell is included.
        If Not DgvMstStrukturunit.CurrentCell Is Nothing Or NData = True Then
            Dim Temp_CHG As DataTable
            Dim Detail_CHG As DataTable
            Me.BindingContext(tbl_MstStrukturunit_Temp).EndCurrentEdit()
            Temp_CHG = tbl_MstStrukturunit_Temp.GetChanges

            DgvMstStrukturunitprop.EndEdit()
            Me.BindingContext(tbl_MstStrukturunitprop).EndCurrentEdit()
            Detail_CHG = tbl_MstStrukturunitprop.GetChanges

            DgvMstStrukturunitApproval.EndEdit()
            Me.BindingContext(tbl_MstStrukturunitApproval).EndCurrentEdit()
            Dim Approval_CHG As DataTable = tbl_MstStrukturunitApproval.GetChanges

            If Not Temp_CHG Is Nothing Or Not Detail_CHG Is Nothing Or Not Approval_CHG Is Nothing Then
                ' Yes saves, No goes on without saving, and Cancel stops the move.
                Rslt = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case Rslt
                    Case DialogResult.Yes
                        RaiseEvent FormBeforeSave(id)
                        '-----------------
                        'Begin - Save Data
                        '-----------------
                        Try
                            ' The save steps match uiMstStrukturunit_Save, but here the id stays
                            ' an Object, and the header reload below uses Merge with its default
                            ' options.
                            rowState = tbl_MstStrukturunit_Temp.Rows(0).RowState
                            id = tbl_MstStrukturunit_Temp.Rows(0)("strukturunit_id")

                            If Not Temp_CHG Is Nothing Then
                                obj_DS.Tables.Add(Temp_CHG)
                                obj_DS.Tables(obj_DS.Tables.Count - 1).TableName = "tbl_MstStrukturunit_Temp"
                            End If

                            If Not Detail_CHG Is Nothing Then
                                obj_DS.Tables.Add(Detail_CHG)
                                obj_DS.Tables(obj_DS.Tables.Count - 1).TableName = "tbl_MstStrukturunitprop"
                            End If

                            If Not Approval_CHG Is Nothing Then
                                obj_DS.Tables.Add(Approval_CHG)
                                obj_DS.Tables(obj_DS.Tables.Count - 1).TableName = "tbl_MstStrukturunitApproval"
                            End If

                            objSave = wsDataset.uiMstStrukturunit_Save(id, obj_DS, UserName)
                            If Not objSave Then
                                Throw New Exception("Cannot Save Data")
                            End If

                            If Not Temp_CHG Is Nothing Then
                                tbl_MstStrukturunit_Temp.Clear()
                                tbl_MstStrukturunit_Temp.Merge(obj_DS.Tables("tbl_MstStrukturunit_Temp"))
                                tbl_MstStrukturunit_Temp.AcceptChanges()
                            End If

                            ' Added child rows get the header id and then all rows are marked
                            ' unchanged, so the following size and change checks treat them as
                            ' saved.
                            For idx = 0 To tbl_MstStrukturunitprop.Rows.Count - 1
                                If tbl_MstStrukturunitprop.Rows(idx).RowState = DataRowState.Added Then
                                    tbl_MstStrukturunitprop.Rows(idx).Item("strukturunit_id") = id
                                End If
                            Next
                            If Not tbl_MstStrukturunitprop Is Nothing Then tbl_MstStrukturunitprop.AcceptChanges()

                            For idx = 0 To tbl_MstStrukturunitApproval.Rows.Count - 1
                                If tbl_MstStrukturunitApproval.Rows(idx).RowState = DataRowState.Added Then
                                    tbl_MstStrukturunitApproval.Rows(idx).Item("strukturunit_id") = id
                                End If
                            Next
                            If Not tbl_MstStrukturunitApproval Is Nothing Then tbl_MstStrukturunitApproval.AcceptChanges()

                            ' A new header is added to the list; an edited one is copied into the
                            ' list row at the current position.
                            If rowState = DataRowState.Added Then
                                tbl_MstStrukturunit.Merge(tbl_MstStrukturunit_Temp)
                                Me.BindingContext(tbl_MstStrukturunit).Position = Me.BindingContext(tbl_MstStrukturunit).Count
                            ElseIf rowState = DataRowState.Modified Then
                                Dim rowPos As Integer = Me.BindingContext(tbl_MstStrukturunit).Position
                                UpdateDataRow(tbl_MstStrukturunit, rowPos, tbl_MstStrukturunit_Temp.Rows(0))
                            End If

                            saveResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                            rtn = True

                        Catch ex As Exception
                            If Not objTrans Is Nothing Then objTrans.Rollback()
                            saveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' A failed save returns False, so the caller does not move and the
                            ' unsaved edits stay in place.
                            rtn = False
                        Finally
                        End Try
                        RaiseEvent FormAfterSave(id, saveResult)
                    Case DialogResult.No
                        ' The changes are neither saved nor undone here; the caller goes on with
                        ' its move.
                        rtn = True
                    Case DialogResult.Cancel
                        ' False makes callers such as ftabMain_Selecting and btnNew_Click stop
                        ' their action.
                        rtn = False
                End Select
            Else
                rtn = True
            End If
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' btnSave_Click skips the save when this returns True; an exception caught here is shown as a
    ''' warning and makes it return True.
    ''' </summary>
    Private Function uiMstStrukturunit_FormError() As Boolean
        Try
            Exit Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function

    '=============================
    Private Sub uiMstStrukturunit_FormAfterNew(ByVal result As Object) Handles Me.FormAfterNew
        '--- Default Data
        obj_Strukturunit_id.Text = InitID_Manual
        ' A new record's id box is editable and colored coral with AutoSetDefault set, so the
        ' length check in the color routine is bypassed.
        obj_Strukturunit_id.ReadOnly = False
        obj_Strukturunit_id_Changecolor(obj_Strukturunit_id, Color.LightCoral, Color.DarkRed, True)

    End Sub

    Private Sub uiMstStrukturunit_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        ' An opened record's id can no longer be edited; the box turns green.
        obj_Strukturunit_id.ReadOnly = True
        obj_Strukturunit_id_Changecolor(obj_Strukturunit_id, Color.PaleGreen, Color.DarkGreen, True)
    End Sub

    Private Sub uiMstStrukturunit_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult) _
   Handles Me.FormAfterSave
        ' After any save result the id box becomes read-only and grey.
        obj_Strukturunit_id.ReadOnly = True
        obj_Strukturunit_id.BackColor = Color.Gainsboro
    End Sub

    Private Sub uiMstStrukturunit_FormBeforeNew(ByRef result As Object) Handles Me.FormBeforeNew
        ' Before a new record the id box is made editable and white, and the parent combo is
        ' refilled with the isgroup filter text and linked again.
        obj_Strukturunit_id.ReadOnly = False
        obj_Strukturunit_id.BackColor = Color.White

        'Combo Sumber Data

        DataFillFromCache(tbl_MstStrukturunit_parent, "adm03_MstStrukturunit_SelectComboDefault", "strukturunit_isgroup=1")
        ComboLink(obj_Strukturunit_parent, "strukturunit_id", "strukturunit_name", tbl_MstStrukturunit_parent, True)

    End Sub

    Private Sub uiMstStrukturunit_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow

        ' All rows are loaded and relinked, then the RowFilter keeps only id '0' and group rows,
        ' so only those can be chosen as parent.
        DataFillFromCache(tbl_MstStrukturunit_parent, "adm03_MstStrukturunit_SelectComboDefault", "")
        ComboLink(obj_Strukturunit_parent, "strukturunit_id", "strukturunit_name", tbl_MstStrukturunit_parent, True)
        tbl_MstStrukturunit_parent.DefaultView.RowFilter = "strukturunit_id='0' or strukturunit_isgroup=1"

    End Sub
    ''' <summary>
    ''' Reads host parameters, points the web service at ServiceUrl, lays out the grids, fills the
    ''' combo sources when hosted as shown below, binds the detail controls and sets the list-tab
    ''' toolbar state.
    ''' </summary>
    Private Sub uiMstStrukturunit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'setting dan constanta from parameter
        Dim ParamCol As New Collection
        Dim dummyCbo As New ComboBox
        ' Parameters are read only when a Browser is present; otherwise the field defaults stay in
        ' force.
        If Not Browser Is Nothing Then
            ParamCol = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(ParamCol, "PROGID")
            _SESSIONID = GetValueFromParameter(ParamCol, "SESSIONID")
            _CHANNEL = GetValueFromParameter(ParamCol, "CHANNEL")
            _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(ParamCol, "CHANNEL_CANBE_CHANGED")
            _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(ParamCol, "CHANNEL_CANBE_BROWSED")
        End If

        wsDataset.Url = ServiceUrl
        ' A proxy is used unless the setting is "noproxy", and local addresses skip it.
        If proxy <> "noproxy" Then
            proxyObject = New Net.WebProxy(proxyip, proxyport)
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        InitLayoutUI()

        DgvMstStrukturunit.DataSource = tbl_MstStrukturunit

        ' VB evaluates And before Or, so this is true either with a Browser and the name
        ' MainControl, or with no Browser and an application product name other than the one
        ' tested; combo data is loaded only then.
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Application.ProductName <> "TransBrowser" Then
            MergeProgramSetting(_PROGID)

            '-------------------------
            '--- Init Combo Sumber Data 
            '-------------------------
            DataFillFromCache(tbl_MstStrukturunit_parent, "adm03_MstStrukturunit_SelectComboDefault", "")
            DataFillFromCache(tbl_MstStrukturunit_Level, "adm03_MstStrukturunit_SelectComboLevel", "")
            DataFillFromCache(tbl_MstStrukturunit_CostCenter, "adm03_MstStrukturunit_SelectComboCostCenter", "")
            DataFillFromCache(tbl_MstUser, "adm03_MstUser_SelectComboDefault", "")
            '--------------------------------------
            '--- Combo Sumber Data    
            ComboLink(obj_Strukturunit_parent, "strukturunit_id", "strukturunit_name", tbl_MstStrukturunit_parent, True)
            ComboLink(obj_Strukturunitlevel_id, "strukturlevel_id", "strukturlevel_name", tbl_MstStrukturunit_Level, True)
            ComboLink(obj_Strukturunitcostcenter_id, "costcenter_id", "costcenter_name", tbl_MstStrukturunit_CostCenter, True)
            ComboLink(dummyCbo, "username", "username_name", tbl_MstUser, True)
            '---------------------
            '--- Init Grid Format
            '---------------------
            tbl_MstUserGridD = tbl_MstUser.Copy
            ' Same parent filter as in FormBeforeOpenRow: id '0' or group rows only.
            tbl_MstStrukturunit_parent.DefaultView.RowFilter = "strukturunit_id='0' or strukturunit_isgroup=1"
            CreateDataGridViewComboBinding(DgvMstStrukturunitApproval, "username", "username", "username_name", tbl_MstUserGridD)
            '--------------------------------------
        End If

        ' Stop before Start leaves exactly one binding per control property, since adding a
        ' binding to an already bound property throws.
        BindingStop()
        BindingStart()

        ' List-tab toolbar state, the same as case 0 in ftabMain_SelectedIndexChanged.
        Me.tbtnSave.Enabled = False 'simpan
        Me.tbtnDel.Enabled = False 'hapus
        Me.tbtnLoad.Enabled = True 'tampilkan
        Me.tbtnRowAdd.Enabled = False 'tambah detil
        Me.tbtnRowDel.Enabled = False 'hapus detil
        Me.tbtnQuery.Enabled = True 'tampilkan
        ' The channel search controls are enabled only when the host parameters allow it.
        Me.chkSearchChannel.Enabled = _CHANNEL_CANBE_CHANGED
        Me.cboSearchChannel.Enabled = _CHANNEL_CANBE_BROWSED
    End Sub

    ''' <summary>
    ''' Case 0 puts the toolbar in list mode; case 1 enables editing and loads the list's current
    ''' row, or starts new data when the list has no current row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                Me.tbtnSave.Enabled = False 'simpan
                Me.tbtnDel.Enabled = False 'hapus
                Me.tbtnLoad.Enabled = True 'tampilkan
                Me.tbtnQuery.Enabled = True 'tampilkan
                Me.tbtnRowAdd.Enabled = False 'tambah detil
                Me.tbtnRowDel.Enabled = False 'hapus detil
                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                Me.tbtnSave.Enabled = True 'simpan
                Me.tbtnDel.Enabled = True 'hapus
                Me.tbtnLoad.Enabled = False 'tampilkan
                Me.tbtnQuery.Enabled = False 'tampilkan
                Me.tbtnRowAdd.Enabled = True 'tambah detil
                Me.tbtnRowDel.Enabled = True 'hapus detil
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                'DATA
                If DgvMstStrukturunit.CurrentRow Is Nothing Then
                    uiMstStrukturunit_NewData()
                Else
                    uiMstStrukturunit_OpenRow(DgvMstStrukturunit.CurrentRow.Index)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' During Selecting, SelectedIndex still holds the tab being left, so the save check runs when
    ''' leaving the list tab, and a False result cancels the switch.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Select Case ftabMain.SelectedIndex
            Case 0
                'BEBAS
                Dim msg As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
                Dim rslt As Boolean = uiMstStrukturunit_ConfirmSaveBeforeMove(msg)
                If rslt = False Then
                    e.Cancel = True
                End If
            Case 1
        End Select
    End Sub

    Private Sub DgvMstStrukturunit_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstStrukturunit.CellDoubleClick
        ' Header cells report index -1 and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvMstStrukturunit.CurrentRow Is Nothing Then Exit Sub
        ' Switching to the detail tab raises SelectedIndexChanged, which opens the double-clicked
        ' row.
        ftabMain.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Styles each list row from its own isgroup, path and isdisabled values: group rows get a bold
    ''' font, the name is indented by tree level, and the back and fore colors follow group level
    ''' and disabled state.
    ''' </summary>
    Private Sub DgvMstStrukturunit_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DgvMstStrukturunit.CellFormatting
        Dim objDgv As DataGridView = CType(sender, DataGridView)
        'SENDER sebagai datagrid
        Dim rowIdx As Integer = e.RowIndex
        Dim colIdx As Integer = e.ColumnIndex
        Dim colNme As String = objDgv.Columns.Item(colIdx).Name
        Dim objFont As Font = fntGridRegular

        Dim isGroup As Boolean = objDgv.Item("strukturunit_isgroup", rowIdx).Value
        If isGroup Then objFont = fntGridBold

        If colNme = "strukturunit_name" Then 'penamaan kolom program misalnya
            Dim cellStyle As DataGridViewCell = objDgv.Item("strukturunit_name", rowIdx)
            ' Level is the path length divided by the id box's MaxLength; with MaxLength 4 a
            ' 12-character path gives level 3, and a null path becomes "0", whose one character
            ' gives 1 / 4 = 0.25, rounded to 0 by CInt.
            Dim strukturunit_path As String = CStr(IsDbNull(objDgv.Item("strukturunit_path", rowIdx).Value, 0))
            Dim strukturunit_level As Integer = CInt(strukturunit_path.Length / obj_Strukturunit_id.MaxLength)
            Dim lvl As Integer = strukturunit_level
            ' Indent is 2 plus 15 per level above the first: level 3 gives 2 + 2 * 15 = 32 pixels,
            ' while levels 0 and 1 both give 2.
            Dim ipaddingLeft As Object = 2 + (IIf(lvl > 0, lvl - 1, lvl) * 15)

            cellStyle.Style.Font = objFont
            cellStyle.Style.Padding = New Padding(CType(ipaddingLeft, Integer), 2, 2, 2)
            '-----------------------------
            Dim objRow As DataGridViewRow = objDgv.Rows(rowIdx)
            ' Non-group rows are pale green; group rows at level 1 and 2 get distinct greens, and
            ' deeper group rows share one color.
            If objDgv.Item("strukturunit_isgroup", rowIdx).Value = 0 Then
                objRow.DefaultCellStyle.BackColor = Color.PaleGreen
            Else
                Select Case lvl
                    Case 1 : objRow.DefaultCellStyle.BackColor = Color.SeaGreen
                    Case 2 : objRow.DefaultCellStyle.BackColor = Color.MediumSeaGreen
                    Case Else : objRow.DefaultCellStyle.BackColor = Color.DarkSeaGreen
                End Select
            End If

            ' Disabled rows are drawn with light gray text.
            If objDgv.Item("strukturunit_isdisabled", rowIdx).Value = 0 Then
                objRow.DefaultCellStyle.ForeColor = Color.Black
            Else
                objRow.DefaultCellStyle.ForeColor = Color.LightGray
            End If
        End If
        ' The id cell gets the same bold or regular font as the name cell.
        If colNme = "strukturunit_id" Then 'penamaan kolom faksi programnya
            Dim cellStyle As DataGridViewCell = objDgv.Item("strukturunit_id", rowIdx)
            cellStyle.Style.Font = objFont
        End If
    End Sub

    ''' <summary>
    ''' With AutoSetDefault the given colors are applied as they are; otherwise the box turns green
    ''' once its text has at least MaxLength characters and coral before that.
    ''' </summary>
    Private Sub obj_Strukturunit_id_Changecolor(ByVal sender As Object, ByVal DefaultBackColor As Color, ByVal DefaultForeColor As Color, Optional ByVal AutoSetDefault As Boolean = False)
        Dim objTextbox As TextBox = CType(sender, TextBox)
        Dim iLen As Integer = CInt(objTextbox.Text.Length)
        If AutoSetDefault Then
            objTextbox.BackColor = DefaultBackColor
            objTextbox.ForeColor = DefaultForeColor
            Exit Sub
        End If
        ' For example, with MaxLength 4, "AB" gives coral and "ABCD" gives green.
        If iLen >= objTextbox.MaxLength Then
            objTextbox.BackColor = Color.PaleGreen
            objTextbox.ForeColor = Color.DarkGreen
        Else
            objTextbox.BackColor = Color.LightCoral
            objTextbox.ForeColor = Color.DarkRed
        End If
    End Sub

    Private Sub obj_Strukturunit_id_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles obj_Strukturunit_id.KeyUp
        Dim objTextbox As TextBox = CType(sender, TextBox)
        ' Recolors by length after each key, except while the box still holds the new-record
        ' placeholder.
        If objTextbox.Text <> InitID_Manual Then
            obj_Strukturunit_id_Changecolor(sender, Color.White, Color.Black)
        End If
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog when a cell value cannot be displayed.
    ''' </summary>
    Private Sub DgvMstStrukturunit_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstStrukturunit.DataError
    End Sub
End Class
