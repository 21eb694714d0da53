' Maintains user groups: a browse grid lists every group, and an edit tab shows one group's header
' fields with two grids for its member users and assigned programs, all loaded from and saved
' through a web service. The browse list comes from DataFill, while opening a row fetches the
' header, user and program tables separately. Saving and record navigation both send only the
' changed rows of those three tables in one DataSet. Each open replaces the three detail table
' references with the service's tables, so bindings and grid data sources are reattached whenever
' that happens. The Load handler must configure the service URL and proxy before any service call
' works.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Text.RegularExpressions

Public Class uiMstGroup
    Inherits SELTETOR.uiBase

#Region "Initialize Form "


    ''' <summary>
    ''' Caption used for every message box on this screen.
    ''' </summary>
    Const mUiName As String = "Group"
    ''' <summary>
    ''' Only gates the informational boxes in Group_Save; the "Data Saved" box in
    ''' ConfirmSaveBeforeMove ignores it.
    ''' </summary>
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Tracks whether the search panel is showing; btnQuery_Click keeps it in step with the panel's
    ''' visibility.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, navigating away from the edit tab skips the save prompt in ConfirmSaveBeforeMove.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean

    ''' <summary>
    ''' Rows shown in the browse grid DgvMain; DeleteRecord removes rows from it locally after a
    ''' service delete.
    ''' </summary>
    Private tblGroup As DataTable = clsDataset.CreateTblGroup


    ''' <summary>
    ''' Holds the single group header row bound to txtID, txtName, txtDescr and chkDisabled.
    ''' Group_OpenRowHeader swaps this reference for the service's table, so the bindings must be
    ''' rebuilt after each swap.
    ''' </summary>
    Private tblGroupTemp As DataTable = clsDataset.CreateTblGroup
    ''' <summary>
    ''' Detail tables for the edit tab's user and program grids; they too are replaced by the
    ''' service's tables on each open.
    ''' </summary>
    Private tblGroupUser As DataTable = clsDataset.CreateTblGroupUser
    Private tblGroupProgram As DataTable = clsDataset.CreateTblGroupProgram


    ''' <summary>
    ''' Web service proxy for open, save and delete calls; its Url and Proxy are set in
    ''' uiGroup_Load.
    ''' </summary>
    Friend wsDataset As New SELTETOR.admWebService.wsADM
    Friend proxyObject As System.Net.WebProxy
    ''' <summary>
    ''' Loading form whose message is updated at the start of each detail load.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading


#End Region


#Region " Toolbar Handler "
    ''' <summary>
    ''' Toggles the search panel and mirrors its visibility in both the query flag and the toolbar
    ''' button's checked state before the base handler runs.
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
    ''' Starts a blank group in the edit controls, then lets the base class finish the toolbar
    ''' action.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Group_NewData()
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads the browse list with a wait cursor; GroupMain_Load reports its own errors, so the
    ''' cursor is always restored.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        GroupMain_Load()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' Saves pending changes of the open group; the result of Group_Save is not passed on, the base
    ''' result is returned.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        Group_Save()
        Return MyBase.btnSave_Click()
    End Function

    ''' <summary>
    ''' The four navigation buttons move DgvMain's current row, possibly prompting to save edits
    ''' first.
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
    ''' Deletes the group under the browse grid's current row; nothing happens when there is no
    ''' current row.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If Not DgvMain.CurrentRow Is Nothing Then
            DeleteRecord(DgvMain.CurrentRow.Index)
        End If
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

#End Region


#Region " Form Layout Settup "
    ''' <summary>
    ''' Builds the browse grid's columns by hand; each DataPropertyName must match a column of
    ''' tblGroup for values to show.
    ''' </summary>
    Private Function FormatDgvMain() As Boolean
        Dim colGroupID As New DataGridViewTextBoxColumn()
        Dim colGroupName As New DataGridViewTextBoxColumn()
        Dim colGDescr As New DataGridViewTextBoxColumn()
        Dim colGDisabled As New DataGridViewCheckBoxColumn()

        colGroupID.Name = "group_id"
        colGroupID.HeaderText = "ID"
        colGroupID.DataPropertyName = "group_id"
        colGroupID.Width = 100
        colGroupID.Visible = True
        colGroupID.ReadOnly = False

        colGroupName.Name = "group_name"
        colGroupName.HeaderText = "Nama"
        colGroupName.DataPropertyName = "group_name"
        colGroupName.Width = 100
        colGroupName.Visible = True
        colGroupName.ReadOnly = False

        colGDescr.Name = "group_description"
        colGDescr.HeaderText = "Descr"
        colGDescr.DataPropertyName = "group_description"
        colGDescr.Width = 100
        colGDescr.Visible = True
        colGDescr.ReadOnly = False

        colGDisabled.Name = "group_isdisabled"
        colGDisabled.HeaderText = "Disabled"
        colGDisabled.DataPropertyName = "group_isdisabled"
        colGDisabled.Width = 100
        colGDisabled.Visible = True
        colGDisabled.ReadOnly = False


        ' Clearing before adding keeps repeated calls from duplicating columns.
        DgvMain.Columns.Clear()
        DgvMain.Columns.AddRange(colGroupID, colGroupName, colGDescr, colGDisabled)
        DgvMain.AllowUserToAddRows = False
        DgvMain.AllowUserToDeleteRows = False
        DgvMain.AllowUserToResizeRows = False
        ' The browse grid is view only; edits happen on the edit tab's bound controls.
        DgvMain.ReadOnly = True
        DgvMain.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Defines the user and program detail grids. Unlike DgvMain these grids are not read-only, so
    ''' the selection check boxes can be toggled and the edits flow into tblGroupUser and
    ''' tblGroupProgram for saving.
    ''' </summary>
    Private Function FormatDgvMainDetil() As Boolean
        Dim colUserisSelected As New DataGridViewCheckBoxColumn()
        Dim colUserName As New DataGridViewTextBoxColumn()
        Dim colUserPassword As New DataGridViewTextBoxColumn()
        Dim colUserFullName As New DataGridViewTextBoxColumn()
        Dim colUserDisabled As New DataGridViewCheckBoxColumn()
        Dim colUserChanID As New DataGridViewTextBoxColumn()
        Dim colUserCanChangeChan As New DataGridViewCheckBoxColumn()
        Dim colUserCanBrowseChan As New DataGridViewCheckBoxColumn()
        Dim colUserIsSystemuser As New DataGridViewCheckBoxColumn()

        ' The selection column drives the row highlight in DgvGroupUser_CellFormatting.
        colUserisSelected.Name = "user_isselected"
        colUserisSelected.HeaderText = "Selected"
        colUserisSelected.DataPropertyName = "user_isselected"
        colUserisSelected.Width = 100
        colUserisSelected.Visible = True
        colUserisSelected.ReadOnly = False

        colUserName.Name = "username"
        colUserName.HeaderText = "Nama User"
        colUserName.DataPropertyName = "username"
        colUserName.Width = 100
        colUserName.Visible = True
        colUserName.ReadOnly = False

        ' The password stays bound to its data column but is hidden and read-only, so it is
        ' neither shown nor editable here.
        colUserPassword.Name = "user_password"
        colUserPassword.HeaderText = "Password"
        colUserPassword.DataPropertyName = "user_password"
        colUserPassword.Width = 100
        colUserPassword.Visible = False
        colUserPassword.ReadOnly = True

        colUserFullName.Name = "user_fullname"
        colUserFullName.HeaderText = "Nama Lengkap"
        colUserFullName.DataPropertyName = "user_fullname"
        colUserFullName.Width = 100
        colUserFullName.Visible = True
        colUserFullName.ReadOnly = False

        colUserDisabled.Name = "user_isdisabled"
        colUserDisabled.HeaderText = "Disabled"
        colUserDisabled.DataPropertyName = "user_isdisabled"
        colUserDisabled.Width = 100
        colUserDisabled.Visible = True
        colUserDisabled.ReadOnly = False

        colUserChanID.Name = "user_default_channel_id"
        colUserChanID.HeaderText = "Channel ID"
        colUserChanID.DataPropertyName = "user_default_channel_id"
        colUserChanID.Width = 100
        colUserChanID.Visible = True
        colUserChanID.ReadOnly = False

        colUserCanChangeChan.Name = "user_can_change_channel"
        colUserCanChangeChan.HeaderText = "Can Change"
        colUserCanChangeChan.DataPropertyName = "user_can_change_channel"
        colUserCanChangeChan.Width = 100
        colUserCanChangeChan.Visible = True
        colUserCanChangeChan.ReadOnly = False


        colUserCanBrowseChan.Name = "user_can_browse_channel"
        colUserCanBrowseChan.HeaderText = "Can Browse"
        colUserCanBrowseChan.DataPropertyName = "user_can_browse_channel"
        colUserCanBrowseChan.Width = 100
        colUserCanBrowseChan.Visible = True
        colUserCanBrowseChan.ReadOnly = False

        colUserIsSystemuser.Name = "systemuser"
        colUserIsSystemuser.HeaderText = "User Sistem"
        colUserIsSystemuser.DataPropertyName = "systemuser"
        colUserIsSystemuser.Width = 100
        colUserIsSystemuser.Visible = True
        colUserIsSystemuser.ReadOnly = False


        ' Column order in AddRange is the display order in the grid.
        DgvGroupUser.Columns.Clear()
        DgvGroupUser.Columns.AddRange( _
        colUserisSelected, _
        colUserName, _
        colUserPassword, _
        colUserFullName, _
        colUserDisabled, _
        colUserChanID, _
        colUserCanChangeChan, _
        colUserCanBrowseChan, _
        colUserIsSystemuser _
         )

        DgvGroupUser.AllowUserToAddRows = False
        DgvGroupUser.AllowUserToDeleteRows = False
        DgvGroupUser.AllowUserToResizeRows = False
        DgvGroupUser.SelectionMode = DataGridViewSelectionMode.FullRowSelect


        ' Same pattern for the program grid: a selection check box first, then the program fields.
        Dim colProgramIsSelected As New DataGridViewCheckBoxColumn()
        Dim colProgramID As New DataGridViewTextBoxColumn()
        Dim colProgramTypeID As New DataGridViewTextBoxColumn()
        Dim colProgramTitle As New DataGridViewTextBoxColumn()
        Dim colProgramIcon As New DataGridViewTextBoxColumn()
        Dim colProgramNS As New DataGridViewTextBoxColumn()
        Dim colProgramDll As New DataGridViewTextBoxColumn()
        Dim colProgramInstance As New DataGridViewTextBoxColumn()
        Dim colProgramCreator As New DataGridViewTextBoxColumn()
        Dim colProgramParameter As New DataGridViewTextBoxColumn()
        Dim colProgramDescr As New DataGridViewTextBoxColumn()
        Dim colProgramDisabled As New DataGridViewCheckBoxColumn()

        colProgramIsSelected.Name = "program_isselected"
        colProgramIsSelected.HeaderText = "Selected"
        colProgramIsSelected.DataPropertyName = "program_isselected"
        colProgramIsSelected.Width = 100
        colProgramIsSelected.Visible = True
        colProgramIsSelected.ReadOnly = False

        colProgramID.Name = "program_id"
        colProgramID.HeaderText = "ID"
        colProgramID.DataPropertyName = "program_id"
        colProgramID.Width = 100
        colProgramID.Visible = True
        colProgramID.ReadOnly = False

        colProgramTypeID.Name = "programtype_id"
        colProgramTypeID.HeaderText = "Type ID"
        colProgramTypeID.DataPropertyName = "programtype_id"
        colProgramTypeID.Width = 100
        colProgramTypeID.Visible = True
        colProgramTypeID.ReadOnly = False

        colProgramTitle.Name = "program_title"
        colProgramTitle.HeaderText = "Judul"
        colProgramTitle.DataPropertyName = "program_title"
        colProgramTitle.Width = 100
        colProgramTitle.Visible = True
        colProgramTitle.ReadOnly = False

        colProgramIcon.Name = "program_icon"
        colProgramIcon.HeaderText = "Icon"
        colProgramIcon.DataPropertyName = "program_icon"
        colProgramIcon.Width = 100
        colProgramIcon.Visible = True
        colProgramIcon.ReadOnly = False

        colProgramNS.Name = "program_ns"
        colProgramNS.HeaderText = "NS"
        colProgramNS.DataPropertyName = "program_ns"
        colProgramNS.Width = 100
        colProgramNS.Visible = True
        colProgramNS.ReadOnly = False

        colProgramDll.Name = "program_dll"
        colProgramDll.HeaderText = "DLL"
        colProgramDll.DataPropertyName = "program_dll"
        colProgramDll.Width = 100
        colProgramDll.Visible = True
        colProgramDll.ReadOnly = False

        colProgramInstance.Name = "program_instance"
        colProgramInstance.HeaderText = "Instance"
        colProgramInstance.DataPropertyName = "program_instance"
        colProgramInstance.Width = 100
        colProgramInstance.Visible = True
        colProgramInstance.ReadOnly = False

        colProgramCreator.Name = "program_creator"
        colProgramCreator.HeaderText = "Pembuat"
        colProgramCreator.DataPropertyName = "program_creator"
        colProgramCreator.Width = 100
        colProgramCreator.Visible = True
        colProgramCreator.ReadOnly = False

        colProgramParameter.Name = "program_parameter"
        colProgramParameter.HeaderText = "Parameter"
        colProgramParameter.DataPropertyName = "program_parameter"
        colProgramParameter.Width = 100
        colProgramParameter.Visible = True
        colProgramParameter.ReadOnly = False

        colProgramDescr.Name = "program_description"
        colProgramDescr.HeaderText = "Descr"
        colProgramDescr.DataPropertyName = "program_description"
        colProgramDescr.Width = 100
        colProgramDescr.Visible = True
        colProgramDescr.ReadOnly = False

        colProgramDisabled.Name = "program_isdisabled"
        colProgramDisabled.HeaderText = "Disabled"
        colProgramDisabled.DataPropertyName = "program_isdisabled"
        colProgramDisabled.Width = 100
        colProgramDisabled.Visible = True
        colProgramDisabled.ReadOnly = False


        ' Replaces any earlier columns so the layout is identical after repeated setup.
        DgvGroupProgram.Columns.Clear()
        DgvGroupProgram.Columns.AddRange( _
        colProgramIsSelected, _
        colProgramID, _
        colProgramTypeID, _
        colProgramTitle, _
        colProgramIcon, _
        colProgramNS, _
        colProgramDll, _
        colProgramInstance, _
        colProgramCreator, _
        colProgramParameter, _
        colProgramDescr, _
        colProgramDisabled _
        )

        DgvGroupProgram.AllowUserToAddRows = False
        DgvGroupProgram.AllowUserToDeleteRows = False
        DgvGroupProgram.AllowUserToResizeRows = False
        DgvGroupProgram.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Sets the starting state of the screen: browse-tab toolbar buttons, stretching layouts, and
    ''' the column definitions of all three grids.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True

        ' Adding the distinct AnchorStyles flags one by one gives the same result as combining
        ' them with Or, so both tab controls resize with the form on all four sides.
        fTabMain.Anchor = AnchorStyles.Bottom
        fTabMain.Anchor += AnchorStyles.Top
        fTabMain.Anchor += AnchorStyles.Right
        fTabMain.Anchor += AnchorStyles.Left

        ftabDetil.Anchor = AnchorStyles.Bottom
        ftabDetil.Anchor += AnchorStyles.Top
        ftabDetil.Anchor += AnchorStyles.Right
        ftabDetil.Anchor += AnchorStyles.Left

        DgvGroupUser.Anchor = AnchorStyles.Top
        DgvGroupUser.Anchor += AnchorStyles.Bottom
        DgvGroupUser.Anchor += AnchorStyles.Left
        DgvGroupUser.Anchor += AnchorStyles.Right
        ' Dock Fill makes each detail grid fill its tab page regardless of the anchors set just
        ' above.
        DgvGroupUser.Dock = DockStyle.Fill

        DgvGroupProgram.Anchor = AnchorStyles.Top
        DgvGroupProgram.Anchor += AnchorStyles.Bottom
        DgvGroupProgram.Anchor += AnchorStyles.Left
        DgvGroupProgram.Anchor += AnchorStyles.Right
        DgvGroupProgram.Dock = DockStyle.Fill

        ' Tab 1 is greyed because the screen opens on the browse tab, matching what
        ' ftabMain_SelectedIndexChanged does for index 0.
        fTabMain.TabPages(1).BackColor = Color.Gainsboro

        PnlDfMain.Dock = DockStyle.Fill
        PnlDfSearch.Visible = False

        ' Columns are created here, before uiGroup_Load assigns the grids' data sources.
        FormatDgvMain()
        FormatDgvMainDetil()

    End Function

    ''' <summary>
    ''' Binds the header controls to whatever table tblGroupTemp currently refers to; calling it
    ''' twice without BindingStop would try to bind the same property again, which WinForms rejects.
    ''' </summary>
    Private Function BindingStart() As Boolean
        txtID.DataBindings.Add(New Binding("text", tblGroupTemp, "group_id"))
        txtName.DataBindings.Add(New Binding("text", tblGroupTemp, "group_name"))
        txtDescr.DataBindings.Add(New Binding("text", tblGroupTemp, "group_description"))
        chkDisabled.DataBindings.Add(New Binding("checked", tblGroupTemp, "group_isdisabled"))

    End Function
    ''' <summary>
    ''' Detaches the header controls, needed before tblGroupTemp is pointed at a different table and
    ''' before rebinding.
    ''' </summary>
    Private Function BindingStop() As Boolean
        txtID.DataBindings.Clear()
        txtName.DataBindings.Clear()
        txtDescr.DataBindings.Clear()
        chkDisabled.DataBindings.Clear()
    End Function
#End Region


#Region "Data Pump"
    ''' <summary>
    ''' Refills the browse list from the stored procedure name given to DataFill; strWhere is always
    ''' empty here, so the search panel does not narrow this load. Errors are shown, not raised.
    ''' </summary>
    Private Function GroupMain_Load() As Boolean
        Dim strWhere As String = ""

        ' Clearing first makes a reload replace the list instead of appending to it.
        tblGroup.Clear()

        Try
            DataFill(tblGroup, "ms_MstGroup_Select", strWhere, "")
            DgvMain.DataSource = tblGroup
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Loads one group into the edit tab by the group_id in the given browse row. The header, user
    ''' and program loads run in that order; if one throws, the later ones are skipped and a single
    ''' error box names the failing step. Always returns True.
    ''' </summary>
    Private Function Group_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim group_id As Integer
        ' The cell value is converted to Integer here, so a row whose group_id is not numeric
        ' throws before the Try.
        group_id = DgvMain.Rows(rowIndex).Cells("group_id").Value
        Try
            Group_OpenRowHeader(group_id)
            Group_OpenRowUser(group_id)
            Group_OpenRowProgram(group_id)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Group: Group_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Fetches the header row for group_id from the service and rebinds the text boxes and check
    ''' box to the returned table.
    ''' </summary>
    Private Function Group_OpenRowHeader(ByVal group_id As Integer) As Boolean
        Dim mDataSet As New DataSet
        ' Clear removes rows outright rather than marking them deleted, so discarded rows never
        ' appear in a later GetChanges.
        tblGroupTemp.Clear()

        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        Try
            ' Bindings point at the old table object, so they are dropped before the reference
            ' changes and rebuilt after it.
            BindingStop()
            wsDataset.uiMstGroup_OpenRowHeader( _
            mDataSet, _
            group_id _
            )
            ' The service fills mDataSet; the header is read by the table name tblGroupTemp, the
            ' same name Group_Save uses when sending it back.
            tblGroupTemp = mDataSet.Tables("tblGroupTemp")

            ' Rebinding afterwards makes the controls show the new table's current row.
            BindingStart()
        Catch ex As Exception
            Throw New Exception("Jurnal: Group_OpenRowHeader()" & vbCrLf & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads the user list for group_id into the user grid; errors are rethrown with the method
    ''' name for Group_OpenRow to show.
    ''' </summary>
    Private Function Group_OpenRowUser(ByVal group_id As Integer) As Boolean
        Dim mDataSet As New DataSet
        tblGroupUser.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data User")
        fLoadingIndicator.Refresh()

        Try
            wsDataset.uiMstGroup_OpenRowUser( _
            mDataSet, _
            group_id _
            )
            ' The field now refers to the service's table, so later GetChanges and EndCurrentEdit
            ' calls work on this table.
            tblGroupUser = mDataSet.Tables("tblGroupUser")

            ' The grid must be pointed at the new table; it would otherwise keep showing the
            ' cleared old one.
            DgvGroupUser.DataSource = tblGroupUser

        Catch ex As Exception
            Throw New Exception("Jurnal: Group_OpenRowUser()" & vbCrLf & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Same flow as Group_OpenRowUser for the program list and grid.
    ''' </summary>
    Private Function Group_OpenRowProgram(ByVal group_id As Integer) As Boolean
        Dim mDataSet As New DataSet
        tblGroupProgram.Clear()

        fLoadingIndicator.SetMessage("Loading Open Row Program ")
        fLoadingIndicator.Refresh()

        Try
            wsDataset.uiMstGroup_OpenRowProgram( _
            mDataSet, _
            group_id _
            )

            ' Replaces the field reference, so saves read changes from the table now shown in
            ' DgvGroupProgram.
            tblGroupProgram = mDataSet.Tables("tblGroupProgram")
            DgvGroupProgram.DataSource = tblGroupProgram

        Catch ex As Exception
            Throw New Exception("Jurnal: Group_OpenRowProgram()" & vbCrLf & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Sends the changed rows of the header, user and program tables to the service in one call.
    ''' Returns False only on failure; with no changes it just reports that everything is saved.
    ''' </summary>
    Private Function Group_Save() As Boolean
        Dim mDataset As New DataSet

        ' Commits cell edits still open in the detail grids, so a check box just clicked is
        ' counted.
        DgvGroupUser.EndEdit()
        DgvGroupProgram.EndEdit()

        ' Commits pending row edits through each table's currency manager; without this the latest
        ' typing in the text boxes would not yet be in the rows and GetChanges would miss it.
        Me.BindingContext(tblGroupTemp).EndCurrentEdit()
        Me.BindingContext(tblGroupUser).EndCurrentEdit()
        Me.BindingContext(tblGroupProgram).EndCurrentEdit()

        ' GetChanges returns Nothing for a table with no added, modified or deleted rows, or a new
        ' table holding only those rows.
        Dim tblTemp As DataTable = tblGroupTemp.GetChanges
        Dim tblUser As DataTable = tblGroupUser.GetChanges
        Dim tblProgram As DataTable = tblGroupProgram.GetChanges

        ' The service is called only when at least one of the three tables has changes.
        If tblTemp IsNot Nothing _
        Or tblUser IsNot Nothing _
        Or tblProgram IsNot Nothing _
        Then
            Try

                ' Each changed table is added only when present and renamed to the name the
                ' service call reads; for example, editing just a user check box sends a DataSet
                ' holding only tblGroupUser.
                If tblTemp IsNot Nothing Then

                    mDataset.Tables.Add(tblTemp)
                    mDataset.Tables(mDataset.Tables.Count - 1).TableName = "tblGroupTemp"
                End If

                If tblUser IsNot Nothing Then

                    mDataset.Tables.Add(tblUser)
                    mDataset.Tables(mDataset.Tables.Count - 1).TableName = "tblGroupUser"
                End If

                If tblProgram IsNot Nothing Then

                    mDataset.Tables.Add(tblProgram)
                    mDataset.Tables(mDataset.Tables.Count - 1).TableName = "tblGroupProgram"
                End If

                Dim success As Boolean
                ' The group id goes as text from txtID; for a group started by Group_NewData that
                ' text is #MANUAL unless the user changed it.
                success = wsDataset.uiMstGroup_Program_Save( _
                            mDataset, _
                            txtID.Text _
                )

                ' A False result is turned into an exception so the shared Catch reports it and
                ' returns False.
                If Not success Then
                    Throw New Exception("Cannot Save Data")
                End If
                ' Changes are accepted only after a successful save, so a failed save leaves them
                ' pending and a retry sends them again.
                tblGroupTemp.AcceptChanges()
                tblGroupUser.AcceptChanges()
                tblGroupProgram.AcceptChanges()

                If SHOW_SAVE_CONFIRMATION Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Finally
            End Try
        Else
            ' Reached when nothing changed since the last open or save.
            If SHOW_SAVE_CONFIRMATION Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return True
        End If

    End Function

    ''' <summary>
    ''' Prepares the edit tab for a new group: one new header row with defaults, plus user and
    ''' program lists loaded for group id 0.
    ''' </summary>
    Private Function Group_NewData() As Boolean
        Dim group_id As Integer = 0

        ' Clear drops the previous header rows without recording deletions, so the next save sends
        ' only the new row.
        tblGroupTemp.Clear()
        ' Defaults must be set before AddNew so the new row is created with them.
        tblGroupTemp.Columns("group_id").DefaultValue = 1
        tblGroupTemp.Columns("group_name").DefaultValue = ""
        tblGroupTemp.Columns("group_description").DefaultValue = ""
        tblGroupTemp.Columns("group_isdisabled").DefaultValue = 0

        ' Commits any pending header edit before a new row is added through the same binding.
        Me.BindingContext(tblGroupTemp).EndCurrentEdit()
        Try
            ' AddNew creates the row through the binding, so the header controls show it at once.
            Me.BindingContext(tblGroupTemp).AddNew()
            ' Group id 0 fetches the user and program lists for a group not yet stored, giving the
            ' selection grids their rows.
            Group_OpenRowUser(group_id)
            Group_OpenRowProgram(group_id)

        Catch ex As Exception
            MessageBox.Show(ex.Source)
        Finally
        End Try
        ' Overwrites the ID text shown to the user after the new row is bound; Group_Save sends
        ' this text as the id.
        txtID.Text = "#MANUAL"

    End Function

#End Region


#Region "Back - End Cover "
    ''' <summary>
    ''' Decides whether navigation may leave the open group. With no current cell in DgvMain it
    ''' returns False. If any of the three tables has changes, asks Yes/No/Cancel: Yes saves and
    ''' allows the move only when the save succeeds, No allows the move and leaves the changes
    ''' unsaved, Cancel blocks it. Without changes the move is allowed.
    ''' </summary>
    Private Function ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim mDataset As New DataSet
        'PERFORMER POINT
        Dim CanMoveRecord As Boolean = False
        ' CanMoveRecord stays False when DgvMain has no current cell, so the callers do not move.
        If Not DgvMain.CurrentCell Is Nothing Then
            'END THE CURRENT EDIT
            DgvGroupUser.EndEdit()
            ' Commits cell and row edits so GetChanges below sees the latest input, as in
            ' Group_Save.
            DgvGroupProgram.EndEdit()

            Me.BindingContext(tblGroupTemp).EndCurrentEdit()
            Me.BindingContext(tblGroupUser).EndCurrentEdit()
            Me.BindingContext(tblGroupProgram).EndCurrentEdit()

            '------------------DETIL CONFORMITY SECTION
            'PERFORMER CONFORMITY 

            Dim tblTemp As DataTable = tblGroupTemp.GetChanges
            ' Nothing means no changes in that table; all three being Nothing skips the prompt.
            Dim tblUser As DataTable = tblGroupUser.GetChanges
            Dim tblProgram As DataTable = tblGroupProgram.GetChanges

            If tblTemp IsNot Nothing _
            Or tblUser IsNot Nothing _
            Or tblProgram IsNot Nothing _
            Then
                ' Message is the caller's text, such as the one about moving to the first record.
                Dim result As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case result

                    'PERFORMER WANT TO SAVE
                    Case Windows.Forms.DialogResult.Yes
                        Try

                            ' The same packing as in Group_Save: only changed tables, each renamed
                            ' for the service.
                            If tblTemp IsNot Nothing Then

                                mDataset.Tables.Add(tblTemp)
                                mDataset.Tables(mDataset.Tables.Count - 1).TableName = "tblGroupTemp"
                            End If

                            If tblUser IsNot Nothing Then

                                mDataset.Tables.Add(tblUser)
                                mDataset.Tables(mDataset.Tables.Count - 1).TableName = "tblGroupUser"
                            End If

                            If tblProgram IsNot Nothing Then

                                mDataset.Tables.Add(tblProgram)
                                mDataset.Tables(mDataset.Tables.Count - 1).TableName = "tblGroupProgram"
                            End If

                            Dim success As Boolean
                            ' The same save call as Group_Save, with the id taken from txtID.
                            success = wsDataset.uiMstGroup_Program_Save( _
                                        mDataset, _
                                        txtID.Text _
                            )

                            If Not success Then
                                Throw New Exception("Cannot Save Data")
                            End If
                            tblGroupTemp.AcceptChanges()
                            tblGroupUser.AcceptChanges()
                            tblGroupProgram.AcceptChanges()
                            ' Set only after a successful save; on failure the Catch leaves it
                            ' False and the move is blocked.
                            CanMoveRecord = True

                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Catch ex As Exception
                            MessageBox.Show(ex.Message & vbCrLf & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End Try

                        'PERFORMER DONT WANT TO SAVE

                    Case Windows.Forms.DialogResult.No
                        ' The move goes ahead; the following Group_OpenRow replaces the tables, so
                        ' the unsaved changes are dropped.
                        CanMoveRecord = True

                        'PERFORMER CANCEL NEXT RECORD
                    Case Windows.Forms.DialogResult.Cancel
                        CanMoveRecord = False
                End Select
            Else
                ' No changes, so the move never needs a prompt.
                CanMoveRecord = True 'allow move record if no changes made
            End If
        End If

        Return CanMoveRecord
    End Function

    ''' <summary>
    ''' Moves to the first browse row. On the edit tab (index 1) an unlocked record may prompt to
    ''' save first; on the browse tab the move is immediate.
    ''' </summary>
    Private Function RecordFirst() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to first record ?"

        Dim CanMoveRecord As Boolean
        ' Tab index 1 is the edit form; any other index is treated as browsing.
        Select Case fTabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED Then
                    'if data is locked then allow to move into others record
                    CanMoveRecord = True
                Else
                    CanMoveRecord = ConfirmSaveBeforeMove(Message)
                End If
            Case Else 'Browse
                CanMoveRecord = True 'turn pointer ON since current tab is browse
        End Select

        'PERFORMER WE CAN MOVE THE RECORD 
        If CanMoveRecord AndAlso DgvMain.Rows.Count > 0 Then
            ' Column 1 (group_name) of row 0 becomes the current cell, which also moves DgvMain's
            ' current row.
            DgvMain.CurrentCell = DgvMain(1, 0)
            ' Reloads the edit tab's contents for the new row; on the browse tab this does
            ' nothing.
            RefreshPosition()
        End If
    End Function

    ''' <summary>
    ''' Steps one row up in the browse grid after the same save check as RecordFirst.
    ''' </summary>
    Private Function RecordPrev() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to previous record ?"

        Dim CanMoveRecord As Boolean
        Select Case fTabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED Then
                    'if data is locked then allow to move into others record
                    CanMoveRecord = True
                Else
                    CanMoveRecord = ConfirmSaveBeforeMove(Message)
                End If
            Case Else 'Browse
                CanMoveRecord = True 'turn pointer ON since current tab is browse
        End Select
        If CanMoveRecord AndAlso Not DgvMain.CurrentCell Is Nothing Then
            Dim CurrentRow As Integer = DgvMain.CurrentCell.RowIndex
            ' At row 0 there is no previous row, so nothing moves or reloads.
            If CurrentRow > 0 Then
                DgvMain.CurrentCell = DgvMain(1, CurrentRow - 1)
                RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Steps one row down after the same save check.
    ''' </summary>
    Private Function RecordNext() As Boolean
        Dim Message As String
        Message = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to next record ?"

        Dim CanMoveRecord As Boolean
        Select Case fTabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED Then
                    'if data is locked then allow to move into others record
                    CanMoveRecord = True
                Else
                    CanMoveRecord = ConfirmSaveBeforeMove(Message)
                End If
            Case Else 'Browse
                CanMoveRecord = True 'turn pointer ON since current tab is browse
        End Select
        If CanMoveRecord AndAlso Not DgvMain.CurrentCell Is Nothing Then
            Dim CurrentRow As Integer = DgvMain.CurrentCell.RowIndex
            ' Moves only when a row exists below; with 5 rows and current row 4, 4 < 4 is False so
            ' the cursor stays.
            If CurrentRow < DgvMain.Rows.Count - 1 Then
                DgvMain.CurrentCell = DgvMain(1, CurrentRow + 1)
                RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Jumps to the last browse row after the same save check.
    ''' </summary>
    Private Function RecordLast() As Boolean
        Dim Message As String = "Data has been changed. " & vbCrLf & _
            "Save data changes before move to next record ?"

        Dim CanMoveRecord As Boolean
        Select Case fTabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED Then
                    'if data is locked then allow to move into others record
                    CanMoveRecord = True
                Else
                    CanMoveRecord = ConfirmSaveBeforeMove(Message)
                End If
            Case Else 'Browse
                CanMoveRecord = True 'turn pointer ON since current tab is browse
        End Select

        If CanMoveRecord AndAlso DgvMain.Rows.Count > 0 Then
            ' With 5 rows the target is row index 4; column 1 is used as in the other moves.
            DgvMain.CurrentCell = DgvMain(1, DgvMain.Rows.Count - 1)
            RefreshPosition()
        End If
    End Function

    ''' <summary>
    ''' Reloads the edit tab from DgvMain's current row when the edit tab is showing; the browse tab
    ''' needs no reload.
    ''' </summary>
    Private Function RefreshPosition() As Boolean
        Select Case fTabMain.SelectedIndex
            Case 0
            Case 1
                Group_OpenRow(DgvMain.CurrentRow.Index)
        End Select
    End Function

    ''' <summary>
    ''' After a confirmed Yes, deletes the group in the given browse row through the service, then
    ''' removes it from tblGroup and opens a neighbouring row in the edit tab. The row to open is
    ''' chosen by position so the edit tab never shows the deleted group.
    ''' </summary>
    Private Function DeleteRecord(ByVal RowIndex As Integer) As Boolean

        If Not DgvMain.CurrentRow Is Nothing Then
            Dim dgvCell As DataGridViewCell
            ' The id is read before any row removal changes which row that index refers to.
            dgvCell = DgvMain.Rows(RowIndex).Cells("group_id")

            Dim group_id As Integer
            group_id = dgvCell.Value

            Dim result As DialogResult = MessageBox.Show("Are you sure want to delete '" & group_id & "' ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then
                Try
                    wsDataset.uiMstGroup_DeleteRow(CStr(group_id))

                    ' Example with 3 rows: deleting index 0 opens index 1 and then removes index
                    ' 0; deleting index 2 opens index 1 and then removes index 2; deleting index 1
                    ' removes it first so that index 1 then holds the former third row, and opens
                    ' that.
                    If DgvMain.Rows.Count > 1 Then
                        ' The first and last rows open their neighbour before removal, while the
                        ' old index still points at the right row.
                        If RowIndex = 0 Then
                            Dim OpenRowIndex As Integer = RowIndex + 1
                            Group_OpenRow(OpenRowIndex)
                            tblGroup.Rows.Remove(tblGroup.DefaultView(RowIndex).Row)
                        ElseIf RowIndex = DgvMain.Rows.Count - 1 Then
                            Dim OpenRowIndex As Integer = RowIndex - 1
                            Group_OpenRow(OpenRowIndex)
                            tblGroup.Rows.Remove(tblGroup.DefaultView(RowIndex).Row)

                        Else
                            ' DefaultView maps the grid's row index to the table row, because the
                            ' grid is bound to tblGroup's default view.
                            tblGroup.Rows.Remove(tblGroup.DefaultView(RowIndex).Row)
                            Group_OpenRow(RowIndex)
                        End If
                    Else
                        ' With only one row left nothing can be opened, so the header table is
                        ' emptied and the row removed.
                        tblGroupTemp.Clear()
                        tblGroup.Rows.Remove(tblGroup.DefaultView(RowIndex).Row)
                    End If

                Catch ex As OleDb.OleDbException
                    MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                End Try
            End If
        End If

    End Function

#End Region


#Region "Eventhandler"

    ''' <summary>
    ''' Runs once when the form loads: points the service proxy at ServiceUrl, sets up any network
    ''' proxy, builds the layout and binds the grids and header controls.
    ''' </summary>
    Private Sub uiGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Web Service Initialization
        wsDataset.Url = ServiceUrl
        ' The text noproxy means calls go directly; any other value makes calls go through proxyip
        ' and proxyport.
        If proxy = "noproxy" Then
        Else
            ' CInt requires proxyport to hold a number, otherwise loading fails here; local
            ' addresses bypass the proxy.
            proxyObject = New System.Net.WebProxy(proxyip, CInt(proxyport))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If

        'layout binding section
        InitLayoutUI()
        ' Clearing before binding keeps each header control to one binding per property.
        BindingStop()
        BindingStart()

        ' Binds the initially empty tables so the grids have a source before any load.
        DgvMain.DataSource = tblGroup
        DgvGroupUser.DataSource = tblGroupUser
        DgvGroupProgram.DataSource = tblGroupProgram

    End Sub

    ''' <summary>
    ''' Double-clicking a data cell switches to the edit tab; the tab change handler then opens the
    ''' row.
    ''' </summary>
    Private Sub DgvMain_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellDoubleClick
        ' Header clicks report index -1 and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        ' Only switches when a row is current, so the edit tab does not open on an empty list from
        ' here.
        If Not DgvMain.CurrentRow Is Nothing Then
            fTabMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Switches toolbar buttons and tab colours with the tab, and fills the edit tab on entry: the
    ''' current browse row is opened, or a new blank group is started when the list has no current
    ''' row.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fTabMain.SelectedIndexChanged
        Select Case fTabMain.SelectedIndex
            Case 0 'Browse
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True

                fTabMain.TabPages(0).BackColor = Color.White
                fTabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1 'edit form
                ' Save and delete work only on the edit tab; load and query only on the browse
                ' tab.
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False

                fTabMain.TabPages(0).BackColor = Color.Gainsboro
                fTabMain.TabPages(1).BackColor = Color.White

                ' With rows present the edit tab shows the current group; otherwise it starts a
                ' new one.
                If Not DgvMain.CurrentRow Is Nothing Then
                    Group_OpenRow(DgvMain.CurrentRow.Index)
                Else
                    Group_NewData()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Highlights user rows whose selection box is ticked in light blue and paints others white.
    ''' </summary>
    Private Sub DgvGroupUser_CellFormatting(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
        Handles DgvGroupUser.CellFormatting

        Dim drv As DataGridViewRow = DgvGroupUser.Rows(e.RowIndex)

        Try
            Dim rowMarked As Boolean
            ' Converting a DBNull cell to Boolean throws; the empty Catch then leaves that row's
            ' colour unchanged.
            rowMarked = drv.Cells("user_isselected").Value
            If rowMarked = True Then
                drv.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                drv.DefaultCellStyle.BackColor = Color.White
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same highlighting for the program grid, based on the program_isselected cell.
    ''' </summary>
    Private Sub DgvGroupProgram_CellFormatting(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
        Handles DgvGroupProgram.CellFormatting

        Dim drv As DataGridViewRow = DgvGroupProgram.Rows(e.RowIndex)

        Try
            Dim rowMarked As Boolean
            rowMarked = drv.Cells("program_isselected").Value
            If rowMarked = True Then
                drv.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                drv.DefaultCellStyle.BackColor = Color.White
            End If
        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
