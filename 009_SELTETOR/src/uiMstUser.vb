Imports System.Data.OleDb

''' <summary>
''' Maintains user records with two tabs. The list tab shows DgvMain, bound to tblUser. The detail
''' tab holds the header row in tblUserTemp and four membership grids (group, region, branch,
''' strukturunit). Both are loaded from and saved back through the wsDataset web service. Tab index
''' 1 is the detail tab, and many methods act only while it is selected.
''' </summary>
Public Class uiMstUser
    Inherits uiBase
    ''' <summary>
    ''' Caption for every message box this form shows.
    ''' </summary>
    Const mUiName As String = "User"

    ''' <summary>
    ''' When True, User_Save shows a message after a successful save and also when nothing changed;
    ''' ConfirmSaveBeforeMove shows its own save message regardless of this flag.
    ''' </summary>
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Of these events, FormBeforeOpenRow and FormAfterOpenRow are raised by User_OpenRow around
    ''' loading a record, and their handlers are in the Events region.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    ''' <summary>
    ''' Mirrors whether the search panel is visible; set by btnQuery_Click on each toggle.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the four record navigation methods move without asking to save pending changes.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' tblUser holds the list shown in DgvMain; tblUserTemp holds the single header row that the
    ''' edit controls are bound to.
    ''' </summary>
    Private tblUser As DataTable = clsDataset.CreateTblUser
    ''' <summary>
    ''' Replaced by the table returned from the web service on each User_OpenRowHeader, which is why
    ''' bindings are rebuilt there; the instance created here only gives the controls a schema to
    ''' bind to before any record is opened.
    ''' </summary>
    Private tblUserTemp As DataTable = clsDataset.CreateTblUser
    ''' <summary>
    ''' The four membership tables are likewise replaced on each open, and each grid's DataSource is
    ''' reassigned to the new instance; the save code reads these fields, so it always acts on the
    ''' tables loaded last.
    ''' </summary>
    Private tblUserGroup As DataTable = clsDataset.CreateTblUserGroup
    Private tblUserRegion As DataTable = clsDataset.CreateTblUserRegion
    Private tblUserBranch As DataTable = clsDataset.CreateTblUserBranch
    Private tblUserStrukturunit As DataTable = clsDataset.CreateTblUserStrukturunit
    ''' <summary>
    ''' Lookup tables filled once in uiUser_Load to feed the channel, region, branch and
    ''' strukturunit combo boxes.
    ''' </summary>
    Private tblChannel As DataTable = clsDataset.CreateTblChannel
    Private tblRegion As DataTable = clsDataset.CreateTblMstRegion
    Private tblBranch As DataTable = clsDataset.CreateTblMstBranch
    Private tblStrukturunit As DataTable = clsDataset.CreateTblMstStrukturunit
    ''' <summary>
    ''' Used only by Button1_Click to produce the password text.
    ''' </summary>
    Private md5 As IXRORA.DataHash.MD5 = New IXRORA.DataHash.MD5

    ''' <summary>
    ''' Web service used to open, save and delete users; its Url and Proxy are set in uiUser_Load,
    ''' which must run before any call through it.
    ''' </summary>
    Friend wsDataset As admWebService.wsADM = New admWebService.wsADM
    Friend proxyObject As Net.WebProxy
    ''' <summary>
    ''' Each open step updates and repaints its message so progress shows while the blocking web
    ''' calls run.
    ''' </summary>
    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading


#Region "Override Functions"
    ''' <summary>
    ''' Toggles the search panel, then keeps FILTER_QUERY_MODE and the toolbar button's check state
    ''' in step with its new visibility before deferring to the base handler.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not (PnlDfSearch.Visible)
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
    ''' Starts a blank header row with fresh membership lists; see User_NewData for the defaults it
    ''' applies.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        User_NewData()
        Return MyBase.btnNew_Click()
    End Function
    ''' <summary>
    ''' UserMain_Load catches and shows its own errors, so the wait cursor is always restored
    ''' afterwards.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Cursor = Cursors.WaitCursor
        UserMain_Load()
        Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    Public Overrides Function btnSave_Click() As Boolean
        User_Save()
        Return MyBase.btnSave_Click()
    End Function
    ''' <summary>
    ''' Each navigation button delegates to its Record method, which may ask to save pending changes
    ''' and may refuse to move.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        RecordFirst()
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        RecordNext()
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        RecordPrev()
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        RecordLast()
        Return MyBase.btnLast_Click()
    End Function
    ''' <summary>
    ''' Deletes the row focused in the list grid; nothing happens when the grid has no current row.
    ''' DeleteRecord handles its own errors, so the cursor is restored in every case.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        If DgvMain.CurrentRow IsNot Nothing Then
            DeleteRecord(DgvMain.CurrentRow.Index)
        End If
        Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
#End Region

#Region "Init Layout UI"
    ''' <summary>
    ''' Builds the list grid's eight columns in a fixed order. The navigation methods select column
    ''' index 1 (the password column) of the target row, and User_OpenRow and DeleteRecord read the
    ''' cell named username, so reordering or renaming columns must keep those in step.
    ''' </summary>
    Private Function FormatDgvMain() As Boolean
        Dim itmDef As New DataGridViewTextBoxColumn
        Dim itmPassword As New DataGridViewTextBoxColumn
        Dim itmFullname As New DataGridViewTextBoxColumn
        Dim itmDisabled As New DataGridViewCheckBoxColumn
        Dim itmChannel As New DataGridViewTextBoxColumn
        Dim itmChange As New DataGridViewCheckBoxColumn
        Dim itmBrowse As New DataGridViewCheckBoxColumn
        Dim itmSystemUser As New DataGridViewCheckBoxColumn
        With itmDef
            .Name = "username"
            .HeaderText = "Nama User"
            .DataPropertyName = "username"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With itmPassword
            .Name = "user_password"
            .HeaderText = "Password"
            .DataPropertyName = "user_password"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With itmFullname
            .Name = "user_fullname"
            .HeaderText = "Nama Lengkap"
            .DataPropertyName = "user_fullname"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With itmDisabled
            .Name = "user_isdisabled"
            .HeaderText = "Disabled"
            .DataPropertyName = "user_isdisabled"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With itmChannel
            .Name = "user_default_channel_id"
            .HeaderText = "Channel ID"
            .DataPropertyName = "user_default_channel_id"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With itmChange
            .Name = "user_can_change_channel"
            .HeaderText = "Can Change"
            .DataPropertyName = "user_can_change_channel"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With itmBrowse
            .Name = "user_can_browse_channel"
            .HeaderText = "Can Browse"
            .DataPropertyName = "user_can_browse_channel"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With itmSystemUser
            .Name = "systemuser"
            .HeaderText = "User Sistem"
            .DataPropertyName = "systemuser"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        ' Clearing first lets the method run again without duplicating columns.
        DgvMain.Columns.Clear()
        With DgvMain.Columns
            .AddRange(New DataGridViewColumn() { _
                        CType(itmDef, DataGridViewColumn) _
                        , CType(itmPassword, DataGridViewColumn) _
                        , CType(itmFullname, DataGridViewColumn) _
                        , CType(itmDisabled, DataGridViewColumn) _
                        , CType(itmChannel, DataGridViewColumn) _
                        , CType(itmChange, DataGridViewColumn) _
                        , CType(itmBrowse, DataGridViewColumn) _
                        , CType(itmSystemUser, DataGridViewColumn) _
                        })
        End With
        DgvMain.AllowUserToAddRows = False
        DgvMain.AllowUserToDeleteRows = False
        DgvMain.AllowUserToResizeRows = False
        ' Grid-level ReadOnly makes every cell read-only despite the per-column ReadOnly False
        ' above, so the list is only used to choose a row.
        DgvMain.ReadOnly = True

        DgvMain.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function
    ''' <summary>
    ''' Builds the group grid, where the selected check column decides whether the user is attached
    ''' to the group when saved. Unlike the other three membership grids, no column is locked here
    ''' and there is no default column.
    ''' </summary>
    Private Function FormatDgvMainDetil_Group() As Boolean
        Dim itmDef As New DataGridViewCheckBoxColumn
        Dim itmId As New DataGridViewTextBoxColumn
        Dim itmName As New DataGridViewTextBoxColumn
        Dim itmDescription As New DataGridViewTextBoxColumn
        Dim itmDisabled As New DataGridViewCheckBoxColumn
        With itmDef
            .Name = "selected"
            .HeaderText = "Sel"
            .DataPropertyName = "selected"
            .Width = 40
            .Visible = True
            .ReadOnly = False
        End With
        With itmId
            .Name = "group_id"
            .HeaderText = "ID"
            .DataPropertyName = "group_id"
            .Width = 90
            .Visible = True
            .ReadOnly = False
        End With
        With itmName
            .Name = "group_name"
            .HeaderText = "Nama"
            .DataPropertyName = "group_name"
            .Width = 200
            .Visible = True
            .ReadOnly = False
        End With
        With itmDescription
            .Name = "group_description"
            .HeaderText = "Description"
            .DataPropertyName = "group_description"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With
        With itmDisabled
            .Name = "group_isdisabled"
            .HeaderText = "Disabled"
            .DataPropertyName = "group_isdisabled"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        DgvUserGroup.Columns.Clear()
        With DgvUserGroup.Columns
            .AddRange(New DataGridViewColumn() { _
                        CType(itmDef, DataGridViewColumn) _
                        , CType(itmId, DataGridViewColumn) _
                        , CType(itmName, DataGridViewColumn) _
                        , CType(itmDescription, DataGridViewColumn) _
                        , CType(itmDisabled, DataGridViewColumn) _
                        })
        End With
        ' Without this, binding a DataTable would also add columns for every table field beyond
        ' the ones defined here.
        DgvUserGroup.AutoGenerateColumns = False
        DgvUserGroup.AllowUserToAddRows = False
        DgvUserGroup.AllowUserToDeleteRows = False
        DgvUserGroup.AllowUserToResizeRows = False
        DgvUserGroup.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function
    ''' <summary>
    ''' Builds the region grid, where only the selected column is meant to be edited directly; the
    ''' default flag is set through DgvUserRegion_CellClick and MemberDefault instead.
    ''' </summary>
    Private Function FormatDgvMainDetil_Region() As Boolean
        With DgvUserRegion
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() { _
                        CType(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "selected", "Sel", "selected", 40), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_id", "ID", "region_id", 90), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "region_name", "Name", "region_name", 200), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "region_isdisabled", "Disabled", "region_isdisabled", 50), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "userregion_isdefault", "Default", "userregion_isdefault", 50), DataGridViewColumn) _
                        })
            .AutoGenerateColumns = False
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            ' Columns are looked up by name here, so these names must match those given when the
            ' columns are created above.
            .Columns("region_id").ReadOnly = True
            .Columns("region_name").ReadOnly = True
            .Columns("userregion_isdefault").ReadOnly = True

        End With
    End Function
    ''' <summary>
    ''' Builds the branch grid the same way as the region grid, locking id, name and the default
    ''' flag.
    ''' </summary>
    Private Function FormatDgvMainDetil_Branch() As Boolean
        With DgvUserBranch
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() { _
                        CType(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "selected", "Sel", "selected", 40), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "branch_id", "ID", "branch_id", 90), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "branch_name", "Name", "branch_name", 200), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "branch_isdisabled", "Disabled", "branch_isdisabled", 50), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "userbranch_isdefault", "Default", "userbranch_isdefault", 50), DataGridViewColumn) _
                        })
            .AutoGenerateColumns = False
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .Columns("branch_id").ReadOnly = True
            .Columns("branch_name").ReadOnly = True
            .Columns("userbranch_isdefault").ReadOnly = True
        End With
    End Function
    ''' <summary>
    ''' Builds the strukturunit grid the same way as the region grid, locking id, name and the
    ''' default flag.
    ''' </summary>
    Private Function FormatDgvMainDetil_Strukturunit() As Boolean
        With DgvUserStrukturunit
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() { _
                        CType(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "selected", "Sel", "selected", 40), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_id", "ID", "strukturunit_id", 90), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "strukturunit_name", "Name", "strukturunit_name", 200), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "strukturunit_isdisabled", "Disabled", "strukturunit_isdisabled", 50), DataGridViewColumn) _
                        , CType(CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "userstrukturunit_isdefault", "Default", "userstrukturunit_isdefault", 50), DataGridViewColumn) _
                        })
            .AutoGenerateColumns = False
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .Columns("strukturunit_id").ReadOnly = True
            .Columns("strukturunit_name").ReadOnly = True
            .Columns("userstrukturunit_isdefault").ReadOnly = True
        End With
    End Function
    ''' <summary>
    ''' Puts the form in its list-tab state and lays out all grids; called once from uiUser_Load,
    ''' before any data source is assigned.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ' Save and delete stay off until the detail tab is shown, matching case 0 of
        ' ftabMain_SelectedIndexChanged.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True

        'Main Panel
        fTabMain.Anchor = AnchorStyles.Bottom
        ' Adding distinct AnchorStyles flags once each gives the same value as combining them with
        ' Or; adding the same flag twice would produce a different value.
        fTabMain.Anchor += AnchorStyles.Top
        fTabMain.Anchor += AnchorStyles.Right
        fTabMain.Anchor += AnchorStyles.Left
        ftabDetil.Anchor = AnchorStyles.Bottom
        ftabDetil.Anchor += AnchorStyles.Top
        ftabDetil.Anchor += AnchorStyles.Right
        ftabDetil.Anchor += AnchorStyles.Left

        DgvUserGroup.Anchor = AnchorStyles.Top
        DgvUserGroup.Anchor += AnchorStyles.Bottom
        DgvUserGroup.Anchor += AnchorStyles.Left
        DgvUserGroup.Anchor += AnchorStyles.Right

        ' Dock Fill takes precedence over the anchors set just above.
        DgvUserGroup.Dock = DockStyle.Fill

        DgvUserRegion.Anchor = AnchorStyles.Top
        DgvUserRegion.Anchor += AnchorStyles.Bottom
        DgvUserRegion.Anchor += AnchorStyles.Left
        DgvUserRegion.Anchor += AnchorStyles.Right
        DgvUserRegion.Dock = DockStyle.Fill

        DgvUserBranch.Anchor = AnchorStyles.Top
        DgvUserBranch.Anchor += AnchorStyles.Bottom
        DgvUserBranch.Anchor += AnchorStyles.Left
        DgvUserBranch.Anchor += AnchorStyles.Right
        DgvUserBranch.Dock = DockStyle.Fill

        DgvUserStrukturunit.Anchor = AnchorStyles.Top
        DgvUserStrukturunit.Anchor += AnchorStyles.Bottom
        DgvUserStrukturunit.Anchor += AnchorStyles.Left
        DgvUserStrukturunit.Anchor += AnchorStyles.Right
        DgvUserStrukturunit.Dock = DockStyle.Fill

        ' Tab 1 starts grey because tab 0 is active; ftabMain_SelectedIndexChanged swaps the two
        ' colors afterwards.
        fTabMain.TabPages(1).BackColor = Color.Gainsboro

        PnlDfMain.Dock = DockStyle.Fill
        ' The search panel starts hidden, so the first btnQuery_Click shows it and sets
        ' FILTER_QUERY_MODE to True.
        PnlDfSearch.Visible = False

        'Format Dgv Main and Detil
        FormatDgvMain()
        FormatDgvMainDetil_Group()
        FormatDgvMainDetil_Region()
        FormatDgvMainDetil_Branch()
        FormatDgvMainDetil_Strukturunit()

    End Function
#End Region

#Region "Binding"
    ''' <summary>
    ''' Binds the edit controls to the current row of tblUserTemp through the form's BindingContext.
    ''' Combo boxes bind SelectedValue, so they hold ids, while check boxes bind the flag columns.
    ''' Because tblUserTemp is replaced on each open, this must run after that replacement and only
    ''' after BindingStop, since a second binding on the same control property throws.
    ''' </summary>
    Private Function BindingStart() As Boolean
        txtUsername.DataBindings.Add(New Binding("text", tblUserTemp, "username"))
        txtFullname.DataBindings.Add(New Binding("text", tblUserTemp, "user_fullname"))
        txtPassword.DataBindings.Add(New Binding("text", tblUserTemp, "user_password"))
        cboChannel.DataBindings.Add(New Binding("SelectedValue", tblUserTemp, "user_default_channel_id"))

        objRegion_id.DataBindings.Add(New Binding("SelectedValue", tblUserTemp, "region_id"))
        objBranch_id.DataBindings.Add(New Binding("SelectedValue", tblUserTemp, "branch_id"))
        objStrukturunit_id.DataBindings.Add(New Binding("SelectedValue", tblUserTemp, "strukturunit_id"))

        chkBrowse.DataBindings.Add(New Binding("checked", tblUserTemp, "user_can_browse_channel"))
        chkChange.DataBindings.Add(New Binding("checked", tblUserTemp, "user_can_change_channel"))
        chkDisabled.DataBindings.Add(New Binding("checked", tblUserTemp, "user_isdisabled"))
    End Function
    ''' <summary>
    ''' Removes every binding BindingStart adds, so the pair can be called again against a new
    ''' tblUserTemp.
    ''' </summary>
    Private Function BindingStop() As Boolean
        txtUsername.DataBindings.Clear()
        txtFullname.DataBindings.Clear()
        txtPassword.DataBindings.Clear()
        cboChannel.DataBindings.Clear()
        chkBrowse.DataBindings.Clear()
        chkChange.DataBindings.Clear()
        chkDisabled.DataBindings.Clear()
        objRegion_id.DataBindings.Clear()
        objBranch_id.DataBindings.Clear()
        objStrukturunit_id.DataBindings.Clear()
    End Function
#End Region

#Region "Retrieve Data"

    ''' <summary>
    ''' Refreshes the whole user list by filling tblUser from ms_MstUser_Select with an empty where
    ''' clause. Errors are shown and swallowed, leaving the grid bound to whatever tblUser then
    ''' holds.
    ''' </summary>
    Private Function UserMain_Load() As Boolean
        Dim whereClause As String = ""
        ' Emptied first so rows from an earlier load do not remain.
        tblUser.Clear()

        Try
            DataFill(tblUser, "ms_MstUser_Select", whereClause, "")
            DgvMain.DataSource = tblUser
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Loads the header and all four membership lists for the user in the given list row, keyed by
    ''' its username cell. Each loader rethrows with its own name, so the first failure stops the
    ''' loads after it and one message shows the chain. The after event is still raised, and True is
    ''' returned even then.
    ''' </summary>
    Private Function User_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim id As String = CStr(DgvMain.Rows(rowIndex).Cells("username").Value)

        RaiseEvent FormBeforeOpenRow(id)

        Try
            User_OpenRowHeader(id)
            User_OpenRowGroup(id)
            User_OpenRowRegion(id)
            User_OpenRowBranch(id)
            User_OpenRowStrukturunit(id)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "User: User_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try

        RaiseEvent FormAfterOpenRow(id)
        Return True
    End Function
    ''' <summary>
    ''' Fetches the header row into a fresh DataSet and makes its tblUserTemp table the field's new
    ''' instance. Bindings are detached before the swap and reattached after it, so the controls
    ''' follow the new table rather than the cleared old one.
    ''' </summary>
    Private Function User_OpenRowHeader(ByVal username As String) As Boolean
        Dim dsMasterUserTemp As New DataSet
        ' Clearing the old table discards any unsaved header edits, which is why navigation asks
        ' first through ConfirmSaveBeforeMove.
        tblUserTemp.Clear()

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()
        Try

            BindingStop()

            'Ambil data header
            wsDataset.uiMstUser_OpenRowHeader(dsMasterUserTemp, username)
            ' Assumes the returned DataSet contains a table with this exact name; the same name is
            ' used when the changes are saved.
            tblUserTemp = dsMasterUserTemp.Tables("tblUserTemp")

            BindingStart()

        Catch ex As Exception
            Throw New Exception("GEN: User_OpenRowHeader()" & vbCrLf & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads the user's group list, replacing the current table; the save path later sends only the
    ''' changed rows of this table.
    ''' </summary>
    Private Function User_OpenRowGroup(ByVal username As String) As Boolean
        Dim dsMasterUserGroup As New DataSet
        tblUserGroup.Clear()

        fLoadingIndicator.SetMessage("Loading User_OpenRowGroup")
        fLoadingIndicator.Refresh()
        Try
            'Ambil data group
            wsDataset.uiMstUser_OpenRowGroup(dsMasterUserGroup, username)
            ' Reassigning the field means later EndCurrentEdit and GetChanges calls act on this
            ' new table, not the cleared one.
            tblUserGroup = dsMasterUserGroup.Tables("tblUserGroup")
            DgvUserGroup.DataSource = tblUserGroup

        Catch ex As Exception
            Throw New Exception("User_OpenRowGroup()" & vbCrLf & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as the group loader, for the user's regions.
    ''' </summary>
    Private Function User_OpenRowRegion(ByVal username As String) As Boolean
        Dim dsMasterUserRegion As New DataSet
        tblUserRegion.Clear()

        fLoadingIndicator.SetMessage("Loading User_OpenRowRegion")
        fLoadingIndicator.Refresh()
        Try
            'Ambil data region
            wsDataset.uiMstUser_OpenRowRegion(dsMasterUserRegion, username)
            tblUserRegion = dsMasterUserRegion.Tables("tblUserRegion")
            DgvUserRegion.DataSource = tblUserRegion
        Catch ex As Exception
            Throw New Exception("User_OpenRowRegion()" & vbCrLf & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as the group loader, for the user's branches.
    ''' </summary>
    Private Function User_OpenRowBranch(ByVal username As String) As Boolean
        Dim dsMasterUserBranch As New DataSet
        tblUserBranch.Clear()

        fLoadingIndicator.SetMessage("Loading User_OpenRowRegion")
        fLoadingIndicator.Refresh()
        Try
            'Ambil data branch
            wsDataset.uiMstUser_OpenRowBranch(dsMasterUserBranch, username)
            tblUserBranch = dsMasterUserBranch.Tables("tblUserBranch")
            DgvUserBranch.DataSource = tblUserBranch
        Catch ex As Exception
            Throw New Exception("User_OpenRowBranch()" & vbCrLf & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as the group loader, for the user's strukturunit list.
    ''' </summary>
    Private Function User_OpenRowStrukturunit(ByVal username As String) As Boolean
        Dim dsMasterUserStrukturunit As New DataSet
        tblUserStrukturunit.Clear()

        fLoadingIndicator.SetMessage("Loading User_OpenRowStrukturunit")
        fLoadingIndicator.Refresh()
        Try
            'Ambil data strukturunit
            wsDataset.uiMstUser_OpenRowStrukturunit(dsMasterUserStrukturunit, username)
            tblUserStrukturunit = dsMasterUserStrukturunit.Tables("tblUserStrukturunit")
            DgvUserStrukturunit.DataSource = tblUserStrukturunit
        Catch ex As Exception
            Throw New Exception("User_OpenRowStrukturunit()" & vbCrLf & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Prepares a blank header row for a new user. It then loads the four membership lists with an
    ''' empty username, so there are lists to pick from for a user not yet saved.
    ''' </summary>
    Private Function User_NewData() As Boolean
        'Clear Binding
        Dim username As String = ""
        tblUserTemp.Clear()

        ' Column defaults fill the row AddNew creates, so the bound controls start with empty
        ' text, unchecked boxes and an id of "0" in each combo.
        tblUserTemp.Columns("username").DefaultValue = ""
        tblUserTemp.Columns("user_fullname").DefaultValue = ""
        tblUserTemp.Columns("user_isdisabled").DefaultValue = 0
        tblUserTemp.Columns("user_default_channel_id").DefaultValue = 0
        tblUserTemp.Columns("user_can_change_channel").DefaultValue = 0
        tblUserTemp.Columns("user_can_browse_channel").DefaultValue = 0
        tblUserTemp.Columns("systemuser").DefaultValue = 0
        tblUserTemp.Columns("region_id").DefaultValue = "0"
        tblUserTemp.Columns("branch_id").DefaultValue = "0"
        tblUserTemp.Columns("strukturunit_id").DefaultValue = "0"

        ' Commits any pending edit on the old current row before the new one is added.
        BindingContext(tblUserTemp).EndCurrentEdit()

        Try
            ' AddNew on the table's currency manager adds the row the bound controls then edit.
            ' Once EndCurrentEdit in User_Save commits it, the row is Added, so GetChanges picks
            ' it up.
            BindingContext(tblUserTemp).AddNew()
            User_OpenRowGroup(username)
            User_OpenRowRegion(username)
            User_OpenRowBranch(username)
            User_OpenRowStrukturunit(username)
        Catch ex As Exception
            ' Only the exception's source is shown here, not its message.
            MessageBox.Show(ex.Source)
        Finally
        End Try
    End Function

#End Region

#Region "Save Validation"
    ''' <summary>
    ''' Saves all pending edits of the open user in one web service call. Pending cell and control
    ''' edits are committed first, then only the changed rows of each table are collected, and
    ''' nothing is sent when no table changed. Returns True on success or when there are no changes,
    ''' and False when the save fails.
    ''' </summary>
    Private Function User_Save() As Boolean
        Dim dsMasterUser As New DataSet
        Dim result As Boolean

        'End Current Edit
        DgvUserGroup.EndEdit()
        DgvUserRegion.EndEdit()
        DgvUserBranch.EndEdit()
        DgvUserStrukturunit.EndEdit()
        BindingContext(tblUserTemp).EndCurrentEdit()
        BindingContext(tblUserGroup).EndCurrentEdit()
        BindingContext(tblUserRegion).EndCurrentEdit()
        BindingContext(tblUserBranch).EndCurrentEdit()
        BindingContext(tblUserStrukturunit).EndCurrentEdit()


        'Get Changes
        Dim dtMaster As DataTable = tblUserTemp.GetChanges
        Dim dtGroup As DataTable = tblUserGroup.GetChanges
        Dim dtRegion As DataTable = tblUserRegion.GetChanges
        Dim dtBranch As DataTable = tblUserBranch.GetChanges
        Dim dtStrukturunit As DataTable = tblUserStrukturunit.GetChanges

        ' Or evaluates all five tests, and the result is True if any table has changes.
        If dtMaster IsNot Nothing Or dtGroup IsNot Nothing Or dtRegion IsNot Nothing Or dtBranch IsNot Nothing Or dtStrukturunit IsNot Nothing Then
            Try
                If dtMaster IsNot Nothing Then
                    ' The table from GetChanges belongs to no DataSet, so it can be added here. It
                    ' is renamed to the name the open methods read back, so the service can tell
                    ' the tables apart.
                    dsMasterUser.Tables.Add(dtMaster)
                    dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserTemp"
                End If
                If dtGroup IsNot Nothing Then
                    dsMasterUser.Tables.Add(dtGroup)
                    dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserGroup"
                End If
                If dtRegion IsNot Nothing Then
                    dsMasterUser.Tables.Add(dtRegion)
                    dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserRegion"
                End If
                If dtBranch IsNot Nothing Then
                    dsMasterUser.Tables.Add(dtBranch)
                    dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserBranch"
                End If
                If dtStrukturunit IsNot Nothing Then
                    dsMasterUser.Tables.Add(dtStrukturunit)
                    dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserStrukturunit"
                End If

                ' The typed username is sent alongside the changes; for an existing user it is the
                ' name loaded in the header.
                result = wsDataset.uiMstUser_Save(dsMasterUser, txtUsername.Text)
                If result = False Then
                    Throw New Exception("Cannot Save Data")
                End If
                ' Rows are marked unchanged only after the service reports success, so after a
                ' failure they stay pending and the next save resends them.
                tblUserTemp.AcceptChanges()
                tblUserGroup.AcceptChanges()
                tblUserRegion.AcceptChanges()
                tblUserBranch.AcceptChanges()
                tblUserStrukturunit.AcceptChanges()

                If SHOW_SAVE_CONFIRMATION Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Return True

            Catch ex As Exception
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        Else
            If SHOW_SAVE_CONFIRMATION Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return True
        End If
    End Function
    ''' <summary>
    ''' Writes header changes straight to the database over OleDb using DSN. The adapter runs
    ''' ms_MstUser_Insert for Added rows and ms_MstUser_Update for Modified rows, each parameter
    ''' taking its value from the source column named last. No DeleteCommand is set, so the table
    ''' passed must hold no deleted rows. On error it shows the message and returns False.
    ''' </summary>
    Private Function User_SaveMain(ByVal objTbl As DataTable) As Boolean

        Dim cnMain As New OleDbConnection(DSN)
        Dim cmdInsert As OleDbCommand
        Dim cmdUpdate As OleDbCommand

        'INSERT Command
        cmdInsert = New OleDbCommand("ms_MstUser_Insert", cnMain)
        cmdInsert.CommandType = CommandType.StoredProcedure

        cmdInsert.Parameters.Add(New OleDbParameter("@username", OleDbType.VarWChar, 16, "username"))
        cmdInsert.Parameters.Add(New OleDbParameter("@user_password", OleDbType.VarWChar, 255, "user_password"))
        cmdInsert.Parameters.Add(New OleDbParameter("@user_fullname", OleDbType.VarWChar, 255, "user_fullname"))
        cmdInsert.Parameters.Add(New OleDbParameter("@user_isdisabled", OleDbType.TinyInt, 1, "user_isdisabled"))
        cmdInsert.Parameters.Add(New OleDbParameter("@user_default_channel_id", OleDbType.VarWChar, 10, "user_default_channel_id"))
        cmdInsert.Parameters.Add(New OleDbParameter("@user_can_change_channel", OleDbType.TinyInt, 1, "user_can_change_channel"))
        cmdInsert.Parameters.Add(New OleDbParameter("@user_can_browse_channel", OleDbType.TinyInt, 1, "user_can_browse_channel"))
        cmdInsert.Parameters.Add(New OleDbParameter("@region_id", OleDbType.VarWChar, 10, "region_id"))
        cmdInsert.Parameters.Add(New OleDbParameter("@branch_id", OleDbType.VarWChar, 14, "branch_id"))
        cmdInsert.Parameters.Add(New OleDbParameter("@strukturunit_id", OleDbType.VarWChar, 14, "strukturunit_id"))


        'UPDATE Command
        cmdUpdate = New OleDbCommand("ms_MstUser_Update", cnMain)
        cmdUpdate.CommandType = CommandType.StoredProcedure

        cmdUpdate.Parameters.Add(New OleDbParameter("@username", OleDbType.VarWChar, 16, "username"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@user_password", OleDbType.VarWChar, 255, "user_password"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@user_fullname", OleDbType.VarWChar, 255, "user_fullname"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@user_isdisabled", OleDbType.TinyInt, 1, "user_isdisabled"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@user_default_channel_id", OleDbType.VarWChar, 10, "user_default_channel_id"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@user_can_change_channel", OleDbType.TinyInt, 1, "user_can_change_channel"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@user_can_browse_channel", OleDbType.TinyInt, 1, "user_can_browse_channel"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@region_id", OleDbType.VarWChar, 10, "region_id"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@branch_id", OleDbType.VarWChar, 14, "branch_id"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@strukturunit_id", OleDbType.VarWChar, 14, "strukturunit_id"))

        'UPDATE ADAPTER
        Dim daTrans As New OleDbDataAdapter
        daTrans.UpdateCommand = cmdUpdate
        daTrans.InsertCommand = cmdInsert


        Try
            'SAVE MAIN---------------------------------------------------------------
            cnMain.Open()

            ' DataAdapter.Update works row by row, so a failure part way through leaves the
            ' earlier rows already written.
            daTrans.Update(objTbl)
            tblUserTemp.Clear()
            ' The saved rows are copied back into tblUserTemp, replacing its previous content.
            tblUserTemp.Merge(objTbl)

        Catch oleExc As OleDbException

            MessageBox.Show(oleExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        Catch ex As Exception

            MessageBox.Show(ex.Message)
            Return False

        Finally
            cnMain.Close()

        End Try

        ' Reached only on success, since both catch blocks return.
        tblUserTemp.AcceptChanges()

        Return True
    End Function
    Private Function User_SaveGroup(ByVal username As String, ByVal objTbl As DataTable) As Boolean

        Dim cnMain As New OleDbConnection(DSN)
        Dim cmdUpdate As OleDbCommand

        'UPDATE Command
        cmdUpdate = New OleDbCommand("ms_MstGroup_User_Attach", cnMain)
        cmdUpdate.CommandType = CommandType.StoredProcedure

        cmdUpdate.Parameters.Add(New OleDbParameter("@group_id", OleDbType.Integer, 4, "group_id"))
        ' This parameter has no source column; its value is fixed below and reused for every row.
        cmdUpdate.Parameters.Add(New OleDbParameter("@username", OleDbType.VarWChar, 16))
        cmdUpdate.Parameters.Add(New OleDbParameter("@attach", OleDbType.TinyInt, 1, "selected"))
        cmdUpdate.Parameters("@username").Value = username

        'UPDATE ADAPTER
        Dim daTrans As New OleDbDataAdapter
        daTrans.UpdateCommand = cmdUpdate

        Try
            'SAVE MAIN---------------------------------------------------------------
            cnMain.Open()

            daTrans.Update(objTbl)

        Catch oleExc As OleDbException

            MessageBox.Show(oleExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        Catch ex As Exception

            MessageBox.Show(ex.Message)
            Return False

        Finally
            cnMain.Close()

        End Try

        tblUserGroup.AcceptChanges()

        Return True
    End Function
    ''' <summary>
    ''' Same pattern as User_SaveGroup, for regions; it also passes the row's default flag.
    ''' </summary>
    Private Function User_SaveRegion(ByVal username As String, ByVal objTbl As DataTable) As Boolean
        Dim cnMain As New OleDbConnection(DSN)
        Dim cmdUpdate As OleDbCommand

        'UPDATE Command
        cmdUpdate = New OleDbCommand("ms_MstUser_AttachRegion", cnMain)
        cmdUpdate.CommandType = CommandType.StoredProcedure

        cmdUpdate.Parameters.Add(New OleDbParameter("@region_id", OleDbType.VarWChar, 5, "region_id"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@username", OleDbType.VarWChar, 16))
        cmdUpdate.Parameters.Add(New OleDbParameter("@userregion_isdefault", OleDbType.TinyInt, 1, "userregion_isdefault"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@attach", OleDbType.TinyInt, 1, "selected"))
        cmdUpdate.Parameters("@username").Value = username

        'UPDATE ADAPTER
        Dim daTrans As New OleDbDataAdapter
        daTrans.UpdateCommand = cmdUpdate

        Try
            'SAVE MAIN---------------------------------------------------------------
            cnMain.Open()

            daTrans.Update(objTbl)

        Catch oleExc As OleDbException

            MessageBox.Show(oleExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        Catch ex As Exception

            MessageBox.Show(ex.Message)
            Return False

        Finally
            cnMain.Close()

        End Try

        tblUserRegion.AcceptChanges()

        Return True
    End Function
    ''' <summary>
    ''' Same pattern as User_SaveRegion, for branches, including the default flag.
    ''' </summary>
    Private Function User_SaveBranch(ByVal username As String, ByVal objTbl As DataTable) As Boolean
        Dim cnMain As New OleDbConnection(DSN)
        Dim cmdUpdate As OleDbCommand

        'UPDATE Command
        cmdUpdate = New OleDbCommand("ms_MstUser_AttachBranch", cnMain)
        cmdUpdate.CommandType = CommandType.StoredProcedure

        cmdUpdate.Parameters.Add(New OleDbParameter("@branch_id", OleDbType.VarWChar, 7, "branch_id"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@username", OleDbType.VarWChar, 16))
        cmdUpdate.Parameters.Add(New OleDbParameter("@userbranch_isdefault", OleDbType.TinyInt, 1, "userbranch_isdefault"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@attach", OleDbType.TinyInt, 1, "selected"))
        cmdUpdate.Parameters("@username").Value = username

        'UPDATE ADAPTER
        Dim daTrans As New OleDbDataAdapter
        daTrans.UpdateCommand = cmdUpdate

        Try
            'SAVE MAIN---------------------------------------------------------------
            cnMain.Open()

            daTrans.Update(objTbl)

        Catch oleExc As OleDbException

            MessageBox.Show(oleExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        Catch ex As Exception

            MessageBox.Show(ex.Message)
            Return False

        Finally
            cnMain.Close()

        End Try

        tblUserBranch.AcceptChanges()

        Return True

    End Function
    ''' <summary>
    ''' Same pattern as User_SaveRegion, for strukturunit, including the default flag.
    ''' </summary>
    Private Function User_SaveStrukturunit(ByVal username As String, ByVal objTbl As DataTable) As Boolean
        Dim cnMain As New OleDbConnection(DSN)
        Dim cmdUpdate As OleDbCommand

        'UPDATE Command
        cmdUpdate = New OleDbCommand("ms_MstUser_AttachStrukturunit", cnMain)
        cmdUpdate.CommandType = CommandType.StoredProcedure

        cmdUpdate.Parameters.Add(New OleDbParameter("@strukturunit_id", OleDbType.VarWChar, 7, "strukturunit_id"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@username", OleDbType.VarWChar, 16))
        cmdUpdate.Parameters.Add(New OleDbParameter("@userstrukturunit_isdefault", OleDbType.TinyInt, 1, "userstrukturunit_isdefault"))
        cmdUpdate.Parameters.Add(New OleDbParameter("@attach", OleDbType.TinyInt, 1, "selected"))
        cmdUpdate.Parameters("@username").Value = username

        'UPDATE ADAPTER
        Dim daTrans As New OleDbDataAdapter
        daTrans.UpdateCommand = cmdUpdate

        Try
            'SAVE MAIN---------------------------------------------------------------
            cnMain.Open()

            daTrans.Update(objTbl)

        Catch oleExc As OleDbException

            MessageBox.Show(oleExc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        Catch ex As Exception

            MessageBox.Show(ex.Message)
            Return False

        Finally
            cnMain.Close()

        End Try

        tblUserStrukturunit.AcceptChanges()

        Return True
    End Function
    ''' <summary>
    ''' Asks whether to save pending changes before leaving the current record and returns whether
    ''' the move may go ahead. It returns True when nothing changed, when the user answers No, or
    ''' after a successful save. It returns False on Cancel, on a failed save, or when the list grid
    ''' has no current cell, since Exit Function leaves the default False.
    ''' </summary>
    Private Function ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dsMasterUser As New DataSet
        Dim result As Boolean
        Dim res_click As Boolean = False

        If DgvMain.CurrentCell Is Nothing Then Exit Function

        'Get Changes
        DgvUserGroup.EndEdit()
        DgvUserRegion.EndEdit()
        DgvUserBranch.EndEdit()
        DgvUserStrukturunit.EndEdit()
        BindingContext(tblUserTemp).EndCurrentEdit()
        BindingContext(tblUserGroup).EndCurrentEdit()
        BindingContext(tblUserRegion).EndCurrentEdit()
        BindingContext(tblUserBranch).EndCurrentEdit()
        BindingContext(tblUserStrukturunit).EndCurrentEdit()
        Dim dtMaster As DataTable = tblUserTemp.GetChanges
        Dim dtGroup As DataTable = tblUserGroup.GetChanges
        Dim dtRegion As DataTable = tblUserRegion.GetChanges
        Dim dtBranch As DataTable = tblUserBranch.GetChanges
        Dim dtStrukturunit As DataTable = tblUserStrukturunit.GetChanges

        If dtMaster IsNot Nothing Or dtGroup IsNot Nothing Or dtRegion IsNot Nothing Or dtBranch IsNot Nothing Or dtStrukturunit IsNot Nothing Then
            ' On No the changes are not saved, and the next User_OpenRow clears the tables, so
            ' those edits are lost.
            Select Case MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    Try
                        If dtMaster IsNot Nothing Then
                            dsMasterUser.Tables.Add(dtMaster)
                            dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserTemp"
                        End If
                        If dtGroup IsNot Nothing Then
                            dsMasterUser.Tables.Add(dtGroup)
                            dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserGroup"
                        End If
                        If dtRegion IsNot Nothing Then
                            dsMasterUser.Tables.Add(dtRegion)
                            dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserRegion"
                        End If
                        If dtBranch IsNot Nothing Then
                            dsMasterUser.Tables.Add(dtBranch)
                            dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserBranch"
                        End If
                        If dtStrukturunit IsNot Nothing Then
                            dsMasterUser.Tables.Add(dtStrukturunit)
                            dsMasterUser.Tables(dsMasterUser.Tables.Count - 1).TableName = "tblUserStrukturunit"
                        End If
                        result = wsDataset.uiMstUser_Save(dsMasterUser, txtUsername.Text)
                        If result = False Then
                            Throw New Exception("Cannot Save Data")
                        End If
                        ' Unlike in User_Save, this confirmation always shows.
                        MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        tblUserTemp.AcceptChanges()
                        tblUserGroup.AcceptChanges()
                        tblUserRegion.AcceptChanges()
                        tblUserBranch.AcceptChanges()
                        tblUserStrukturunit.AcceptChanges()
                        ' Set only after every step succeeds; a thrown error leaves it False, so
                        ' the caller stays on the record.
                        res_click = True
                    Catch ex As Exception
                        MessageBox.Show(ex.Message & vbCrLf & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Case DialogResult.No
                    res_click = True
                Case DialogResult.Cancel
                    res_click = False
            End Select
        Else
            res_click = True
        End If
        Return res_click
    End Function
    ''' <summary>
    ''' Moves to the first list row. It asks to save first only when the detail tab is shown and
    ''' data is not locked, and a refusal leaves the position unchanged.
    ''' </summary>
    Private Function RecordFirst() As Boolean
        Dim check As Boolean
        Dim MessageText As String = "Data has been changed. " & vbCrLf & _
                                    "Save data changes before move to first record ?"

        Select Case fTabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    check = True
                Else
                    check = ConfirmSaveBeforeMove(MessageText)
                End If
            Case Else
                check = True
        End Select

        If check = True AndAlso Me.DgvMain.Rows.Count > 0 Then
            ' Setting the current cell moves CurrentRow, which RefreshPosition then opens.
            Me.DgvMain.CurrentCell = DgvMain.Item(1, 0)
            RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' Moves one row up, and does nothing on row 0. For example, from row 3 the current cell goes
    ''' to row 2, and that user is opened if the detail tab is shown.
    ''' </summary>
    Private Function RecordPrev() As Boolean
        Dim check As Boolean
        Dim move_to As Integer
        Dim MessageText As String = "Data has been changed. " & vbCrLf & _
                                    "Save data changes before move to previous record ?"

        Select Case fTabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    check = True
                Else
                    check = ConfirmSaveBeforeMove(MessageText)
                End If
            Case Else
                check = True
        End Select

        If check = True AndAlso Me.DgvMain.CurrentCell IsNot Nothing Then
            move_to = Me.DgvMain.CurrentCell.RowIndex
            If move_to > 0 Then
                Me.DgvMain.CurrentCell = DgvMain.Item(1, move_to - 1)
                RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves one row down. With 5 rows, nothing moves from row 4, which is Count - 1.
    ''' </summary>
    Private Function RecordNext() As Boolean
        Dim check As Boolean
        Dim move_to As Integer
        Dim MessageText As String = "Data has been changed. " & vbCrLf & _
                                    "Save data changes before move to next record ?"

        Select Case fTabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    check = True
                Else
                    check = ConfirmSaveBeforeMove(MessageText)
                End If
            Case Else
                check = True
        End Select

        If check = True AndAlso Me.DgvMain.CurrentCell IsNot Nothing Then
            move_to = Me.DgvMain.CurrentCell.RowIndex
            If move_to < Me.DgvMain.Rows.Count - 1 Then
                Me.DgvMain.CurrentCell = DgvMain.Item(1, move_to + 1)
                RefreshPosition()
            End If
        End If
    End Function
    ''' <summary>
    ''' Moves to the last list row, Count - 1, provided the grid has rows.
    ''' </summary>
    Private Function RecordLast() As Boolean
        Dim check As Boolean
        Dim MessageText As String = "Data has been changed. " & vbCrLf & _
                                    "Save data changes before move to next record ?"

        Select Case fTabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    check = True
                Else
                    check = ConfirmSaveBeforeMove(MessageText)
                End If
            Case Else
                check = True
        End Select

        If check = True AndAlso Me.DgvMain.Rows.Count > 0 Then
            Me.DgvMain.CurrentCell = DgvMain.Item(1, Me.DgvMain.Rows.Count - 1)
            RefreshPosition()
        End If
    End Function
    ''' <summary>
    ''' Reloads the detail only on the detail tab. On the list tab a move just highlights the row,
    ''' and the detail loads later when the tab changes.
    ''' </summary>
    Private Function RefreshPosition() As Boolean
        Select Case fTabMain.SelectedIndex
            Case 1
                User_OpenRow(Me.DgvMain.CurrentRow.Index)
        End Select
    End Function
    ''' <summary>
    ''' After confirmation, deletes the user in the given row on the service. It then removes the
    ''' row from tblUser and opens a neighbour, so the detail never shows the deleted user. If the
    ''' service call throws, the local list is untouched and False is returned.
    ''' </summary>
    Private Function DeleteRecord(ByVal RowIndex As Integer) As Boolean
        If DgvMain.CurrentRow IsNot Nothing Then

            Dim dgvCell As DataGridViewCell = DgvMain.Rows(RowIndex).Cells("username")
            Dim dgvValue As String = CStr(dgvCell.Value)
            ' The DataRow is captured before any removal, since row indexes shift afterwards.
            Dim rowToRemove As DataRow = CType(DgvMain.Rows(RowIndex).DataBoundItem, DataRowView).Row
            Dim result As DialogResult = MessageBox.Show("Are you sure want to delete '" & _
                dgvValue & "' ?", _
                mUiName, MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question)
            Dim move_to As Integer

            If result = DialogResult.Yes Then

                Try
                    'Delete Row
                    wsDataset.uiMstUser_DeleteRow(dgvValue)

                    ' Example with rows A, B, C. Deleting A (index 0) opens index 1 (B) and then
                    ' removes A. Deleting C (index 2) opens index 1 (B) and then removes C.
                    ' Deleting B removes it first, so index 1 then holds C, which is opened.
                    If DgvMain.Rows.Count > 1 Then
                        If RowIndex = 0 Then

                            move_to = RowIndex + 1
                            User_OpenRow(move_to)
                            tblUser.Rows.Remove(rowToRemove)
                        ElseIf RowIndex = DgvMain.Rows.Count - 1 Then

                            move_to = RowIndex - 1
                            User_OpenRow(move_to)
                            tblUser.Rows.Remove(rowToRemove)
                        Else

                            tblUser.Rows.Remove(rowToRemove)
                            User_OpenRow(RowIndex)
                        End If
                    Else

                        ' The only row is going away, so the header is emptied instead of another
                        ' user being opened.
                        tblUserTemp.Clear()
                        tblUser.Rows.Remove(rowToRemove)
                    End If

                Catch oleexc As OleDbException
                    MessageBox.Show(oleexc.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False

                Catch ex As Exception

                    MessageBox.Show(ex.Message)
                    Return False

                Finally

                End Try

            End If
        End If
    End Function
#End Region

#Region "Events"
    ''' <summary>
    ''' After a record loads, the default columns are locked again, since MemberDefault may have
    ''' unlocked a cell. TextBox1 is emptied so text typed for the previous user does not carry
    ''' over.
    ''' </summary>
    Private Sub uiMstUser_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        DgvUserRegion.Columns("userregion_isdefault").ReadOnly = True
        DgvUserBranch.Columns("userbranch_isdefault").ReadOnly = True
        DgvUserStrukturunit.Columns("userstrukturunit_isdefault").ReadOnly = True

        TextBox1.Text = ""

    End Sub
    ''' <summary>
    ''' Locks the default columns before the grids are refilled.
    ''' </summary>
    Private Sub uiMstUser_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
        DgvUserRegion.Columns("userregion_isdefault").ReadOnly = True
        DgvUserBranch.Columns("userbranch_isdefault").ReadOnly = True
        DgvUserStrukturunit.Columns("userstrukturunit_isdefault").ReadOnly = True

    End Sub

    ''' <summary>
    ''' Sets up the service, the layout, the lookup combos and the bindings, and the order matters.
    ''' The service URL and proxy come before any call, the columns before the data sources, and the
    ''' combo items before BindingStart so bound ids can match an item.
    ''' </summary>
    Private Sub uiUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        wsDataset.Url = ServiceUrl
        ' When proxy is anything other than "noproxy", calls go through a WebProxy at proxyip and
        ' proxyport, which is bypassed for local addresses.
        If proxy <> "noproxy" Then
            proxyObject = New Net.WebProxy(proxyip, CInt(proxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        InitLayoutUI()
        ' A failure filling the lookups is shown, but the form still goes on to bind and open.
        Try
            ComboFill(cboChannel, "channel_id", "channel_name", tblChannel, "ms_MstChannel_Select", "", "", "")
            ComboFill(objRegion_id, "region_id", "region_name", tblRegion, "ms_MstRegion_Select", "", "", "")
            ComboFill(objBranch_id, "branch_id", "branch_name", tblBranch, "ms_MstBranch_Select", "", "", "")
            ComboFill(objStrukturunit_id, "strukturunit_id", "strukturunit_name", tblStrukturunit, "ms_MstStrukturunit_Select", "", "", "")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' A combo bound to a DataTable shows its DefaultView, so these sorts order each list by
        ' name.
        tblRegion.DefaultView.Sort = "region_name"
        tblBranch.DefaultView.Sort = "branch_name"
        tblStrukturunit.DefaultView.Sort = "strukturunit_name"

        ' BindingStop runs first so BindingStart never adds a duplicate binding.
        BindingStop()
        BindingStart()
        DgvMain.DataSource = tblUser
        DgvUserGroup.DataSource = tblUserGroup
        DgvUserRegion.DataSource = tblUserRegion
        DgvUserBranch.DataSource = tblUserBranch
        DgvUserStrukturunit.DataSource = tblUserStrukturunit

    End Sub
    ''' <summary>
    ''' Double-clicking a data cell opens that row by switching to the detail tab, whose
    ''' SelectedIndexChanged handler loads it; header clicks, with index -1, are ignored.
    ''' </summary>
    Private Sub DgvMain_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If DgvMain.CurrentRow IsNot Nothing Then
            fTabMain.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Sets the toolbar for the shown tab. On entering the detail tab, it opens the list's current
    ''' row, or starts a new user when the list has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fTabMain.SelectedIndexChanged
        Select Case fTabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True

                fTabMain.TabPages(0).BackColor = Color.White
                fTabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False

                fTabMain.TabPages(0).BackColor = Color.Gainsboro
                fTabMain.TabPages(1).BackColor = Color.White

                If DgvMain.CurrentRow IsNot Nothing Then
                    User_OpenRow(Me.DgvMain.CurrentRow.Index)
                Else
                    User_NewData()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Keeps the default region in step with the clicked row through MemberDefault. The copy lets
    ''' MemberDefault filter rows without filtering the view bound to the grid.
    ''' </summary>
    Private Sub DgvUserRegion_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvUserRegion.CellClick
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim cbo As ComboBox
        Dim i As Integer = 0
        Dim selected, id, id_default As String
        Dim tblTemp As New DataTable
        selected = "selected"
        id = "region_id"
        id_default = "userregion_isdefault"
        cbo = objRegion_id

        tblTemp = tblUserRegion.Copy
        MemberDefault(dgv, tblTemp, tblUserRegion, e.RowIndex, _
                        selected, id, id_default, cbo)

    End Sub
    ''' <summary>
    ''' Same as the region handler, for branches and the branch combo.
    ''' </summary>
    Private Sub DgvUserBranch_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvUserBranch.CellClick
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim cbo As ComboBox
        Dim i As Integer = 0
        Dim selected, id, id_default As String
        selected = "selected"
        id = "branch_id"
        id_default = "userbranch_isdefault"
        cbo = objBranch_id

        Dim tblTemp As DataTable = tblUserBranch.Copy
        MemberDefault(dgv, tblTemp, tblUserBranch, e.RowIndex, _
                        selected, id, id_default, cbo)

    End Sub
    ''' <summary>
    ''' Same as the region handler, for strukturunit and its combo.
    ''' </summary>
    Private Sub DgvUserStrukturunit_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvUserStrukturunit.CellClick
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim cbo As ComboBox
        Dim i As Integer = 0
        Dim selected, id, id_default As String
        selected = "selected"
        id = "strukturunit_id"
        id_default = "userstrukturunit_isdefault"
        cbo = objStrukturunit_id

        Dim tblTemp As DataTable = tblUserStrukturunit.Copy
        MemberDefault(dgv, tblTemp, tblUserStrukturunit, e.RowIndex, _
                        selected, id, id_default, cbo)

    End Sub

    ''' <summary>
    ''' Shades rows whose selected flag is set, in all four membership grids. A value CBool cannot
    ''' convert, such as DBNull, throws and leaves the row's colour as it was.
    ''' </summary>
    Private Sub DgvUserMember_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvUserStrukturunit.CellFormatting, _
     DgvUserRegion.CellFormatting, DgvUserGroup.CellFormatting, DgvUserBranch.CellFormatting
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim dr As DataGridViewRow = dgv.Rows(e.RowIndex)
        Try
            If CBool(dr.Cells("selected").Value) Then
                dr.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                dr.DefaultCellStyle.BackColor = Color.White
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When the clicked row is selected, makes it the single default. tbl is a copy used to find
    ''' the current default, and tblDefault is the live table where the old default is cleared. cbo,
    ''' bound to the header's id column, receives the new default id. Errors are swallowed, keeping
    ''' whatever was already changed.
    ''' </summary>
    Private Function MemberDefault(ByVal dgv As DataGridView, _
    ByVal tbl As DataTable, ByVal tblDefault As DataTable, ByVal RowIndex As Integer, _
    ByVal selected As String, ByVal id As String, ByVal id_default As String, _
    ByVal cbo As ComboBox) As Boolean

        Dim i As Integer = 0
        Try

            If RowIndex > -1 Then
                If dgv.Rows(RowIndex).Cells(selected).Value = True Then
                    dgv.Rows(RowIndex).Cells(id_default).ReadOnly = False

                    ' Filters the copy to rows whose default flag is 1, so Count gives the number
                    ' of defaults. With 1 or 0 the branches below act, and with more than one
                    ' nothing changes.
                    tbl.DefaultView.RowFilter = id_default & "=1"
                    For i = 0 To dgv.Rows.Count - 1
                        ' The loop runs over every row but acts only on the clicked one.
                        If tbl.DefaultView.Count = 1 Then
                            If i = RowIndex Then
                                ' Example: R1 is the default and R2 is clicked. R2's default is
                                ' set, the combo takes R2's id, and R1's flag is cleared in
                                ' tblDefault below. Clicking R1 itself only locks its default
                                ' cell.
                                If dgv.Rows(i).Cells(id).Value <> tbl.DefaultView(0).Item(id).ToString Then
                                    dgv.Rows(i).Cells(id_default).Value = 1
                                    cbo.SelectedValue = dgv.Rows(i).Cells(id).Value
                                    dgv.Rows(i).Cells(id_default).ReadOnly = True
                                    Dim j As Integer
                                    ' Matching by id rather than by position keeps this correct
                                    ' even if the grid's row order differs from the table's.
                                    For j = 0 To tblDefault.Rows.Count - 1
                                        If tblDefault.Rows(j).Item(id).ToString = tbl.DefaultView(0).Item(id).ToString Then
                                            tblDefault.Rows(j).Item(id_default) = False
                                        End If
                                    Next

                                Else
                                    dgv.Rows(i).Cells(id_default).ReadOnly = True
                                End If
                            End If
                        ElseIf tbl.DefaultView.Count = 0 Then
                            ' With no default yet, the clicked row becomes the default, and its id
                            ' goes to the combo.
                            If i = RowIndex Then
                                dgv.Rows(i).Cells(id_default).ReadOnly = False
                                dgv.Rows(i).Cells(id_default).Value = 1
                                cbo.SelectedValue = dgv.Rows(i).Cells(id).Value
                                dgv.Rows(i).Cells(id_default).ReadOnly = True
                            End If
                        End If

                    Next
                End If
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Writes the result of md5.Encrypt for TextBox1's text into txtPassword, whose binding carries
    ''' it to the header's user_password column.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With TextBox1
            txtPassword.Text = CStr(md5.Encrypt(.Text))
        End With
    End Sub
#End Region

End Class
