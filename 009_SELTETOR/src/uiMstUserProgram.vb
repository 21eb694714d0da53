' Maintains user records and the programs each user may reach through one of that user's groups,
' on a two-tab form built on uiBase. The browse tab lists users that UserMain_Load puts into
' tblUser. Opening the detail tab, double-clicking a row or using the navigation buttons runs
' User_OpenRow. It loads the user header into tblUserTemp through the web service and raises
' FormAfterOpenRow, which refills the group combo and loads that group's program rows into
' tblUserProgram. Saving sends only the changed program rows, keyed by the username text and the
' selected group. Each toolbar override does this form's work first and then returns the base
' class handler's result.
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Public Class uiMstUserProgram
    Inherits uiBase

    ''' <summary>
    ''' Used as the caption of every message box this form shows.
    ''' </summary>
    Private Const mUiName As String = "User"
    ''' <summary>
    ''' Read only by ConfirmSaveBeforeMove. When True, a successful save made from the navigation
    ''' prompt is followed by a "Data Saved" box.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    'Flag Input
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' Read by the four navigation methods. When True, they move between records on the detail tab
    ''' without calling ConfirmSaveBeforeMove, so pending program edits are neither saved nor
    ''' prompted for.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    Dim objFormError As New System.Windows.Forms.ErrorProvider

    'Declare of table used
    Private tblUser As DataTable = clsDataset.CreateTblUser()
    ''' <summary>
    ''' Holds the single user opened on the detail tab, and the username, full name and disabled
    ''' controls bind to it. User_OpenRowHeader replaces this reference with the service's table, so
    ''' the bindings must be rebuilt each time it changes.
    ''' </summary>
    Private tblUserTemp As DataTable = clsDataset.CreateTblUser()
    ''' <summary>
    ''' Program rows for the opened user and the selected group, each with a "selected" flag. Its
    ''' pending row changes are exactly what the save paths send. User_OpenRowProgram replaces the
    ''' whole table on every load.
    ''' </summary>
    Private tblUserProgram As DataTable = clsDataset.CreateTblUserProgram()

    'Table combo
    Dim tblGroup As New DataTable
    Dim md5 As IXRORA.DataHash.MD5 = New IXRORA.DataHash.MD5

    ''' <summary>
    ''' Web service client behind every header load, program load, save and delete on this form.
    ''' uiUser_Load sets its URL and optional proxy before any of those calls can run.
    ''' </summary>
    Friend wsDataset As New admWebService.wsADM
    ''' <summary>
    ''' Created only when the proxy setting is not "noproxy"; otherwise the service client keeps its
    ''' default proxy behaviour.
    ''' </summary>
    Friend proxyObject As Net.WebProxy
    ''' <summary>
    ''' Shows progress text during loads. Each load sets a message and calls Refresh so the text
    ''' repaints before the blocking service call.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

#Region " ** Events Handler ** "

    ''' <summary>
    ''' Raised by User_OpenRow around the header load with the username passed ByRef. The
    ''' FormAfterOpenRow handler is what reloads groups and programs.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)

    'Buat Save Event
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)

    'Form New Data Event
    Private Event FormBeforeNew()

    'Form Delete Event
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

#End Region

#Region " ** Methods/Functions ** "

    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the toolbar button's checked state
    ''' in step with the panel's new visibility.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not (PnlDfSearch.Visible)
        If (PnlDfSearch.Visible) Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' Starts a blank user row in tblUserTemp before the base handler runs.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        User_NewData()
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' UserMain_Load catches its own errors, so the cursor is always set back to the arrow here.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        UserMain_Load()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' Saves program assignments only; the header fields are not sent by User_Save.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        User_Save()
        Return MyBase.btnSave_Click()
    End Function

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
    ''' Deletion acts on the grid's current row. With no current row nothing is deleted, but the
    ''' base handler still runs.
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
#Region " ** Form's Defined Function ** "

    ''' <summary>
    ''' Rebuilds the browse grid's columns. Each column binds through DataPropertyName to the
    ''' tblUser column of the same name. Columns are cleared first so repeated calls do not
    ''' duplicate them. The navigation methods set CurrentCell at column index 1, so this grid needs
    ''' at least two visible columns in this order.
    ''' </summary>
    Private Function FormatDgvMain() As Boolean
        Dim colusername, coluser_password, coluser_fullname As New DataGridViewTextBoxColumn
        Dim coluser_isdisabled As New DataGridViewCheckBoxColumn
        Dim coluser_default_channel_id As New DataGridViewTextBoxColumn
        Dim coluser_can_change_channel, coluser_can_browse_channel, colsystemuser As New DataGridViewCheckBoxColumn

        colusername.Name = "username"
        colusername.HeaderText = "Nama User"
        colusername.DataPropertyName = "username"
        colusername.Width = 100
        colusername.Visible = True
        colusername.ReadOnly = False

        coluser_password.Name = "user_password"
        coluser_password.HeaderText = "Password"
        coluser_password.DataPropertyName = "user_password"
        coluser_password.Width = 100
        coluser_password.Visible = True
        coluser_password.ReadOnly = False

        coluser_fullname.Name = "user_fullname"
        coluser_fullname.HeaderText = "Nama Lengkap"
        coluser_fullname.DataPropertyName = "user_fullname"
        coluser_fullname.Width = 100
        coluser_fullname.Visible = True
        coluser_fullname.ReadOnly = False

        coluser_isdisabled.Name = "user_isdisabled"
        coluser_isdisabled.HeaderText = "Disabled"
        coluser_isdisabled.DataPropertyName = "user_isdisabled"
        coluser_isdisabled.Width = 100
        coluser_isdisabled.Visible = True
        coluser_isdisabled.ReadOnly = False

        coluser_default_channel_id.Name = "user_default_channel_id"
        coluser_default_channel_id.HeaderText = "Channel ID"
        coluser_default_channel_id.DataPropertyName = "user_default_channel_id"
        coluser_default_channel_id.Width = 100
        coluser_default_channel_id.Visible = True
        coluser_default_channel_id.ReadOnly = False

        coluser_can_change_channel.Name = "user_can_change_channel"
        coluser_can_change_channel.HeaderText = "Can Change"
        coluser_can_change_channel.DataPropertyName = "user_can_change_channel"
        coluser_can_change_channel.Width = 100
        coluser_can_change_channel.Visible = True
        coluser_can_change_channel.ReadOnly = False

        coluser_can_browse_channel.Name = "user_can_browse_channel"
        coluser_can_browse_channel.HeaderText = "Can Browse"
        coluser_can_browse_channel.DataPropertyName = "user_can_browse_channel"
        coluser_can_browse_channel.Width = 100
        coluser_can_browse_channel.Visible = True
        coluser_can_browse_channel.ReadOnly = False

        colsystemuser.Name = "systemuser"
        colsystemuser.HeaderText = "User Sistem"
        colsystemuser.DataPropertyName = "systemuser"
        colsystemuser.Width = 100
        colsystemuser.Visible = True
        colsystemuser.ReadOnly = False

        DgvMain.Columns.Clear()
        DgvMain.Columns.AddRange( _
                                       colusername, coluser_password, coluser_fullname, _
                                       coluser_isdisabled, _
                                       coluser_default_channel_id, _
                                       coluser_can_change_channel, coluser_can_browse_channel, _
                                       colsystemuser _
                                       )
        DgvMain.AllowUserToAddRows = False
        DgvMain.AllowUserToDeleteRows = False
        DgvMain.AllowUserToResizeRows = False
        ' The whole grid is read-only regardless of each column's ReadOnly setting, so users are
        ' edited only on the detail tab.
        DgvMain.ReadOnly = True
        DgvMain.SelectionMode = DataGridViewSelectionMode.FullRowSelect


    End Function

    ''' <summary>
    ''' Rebuilds the program grid's five columns. The "selected" check box is the value users
    ''' toggle, and the CellFormatting handler colours rows from it.
    ''' </summary>
    Private Function FormatDgvMainDetil_Program() As Boolean
        Dim colselected As New DataGridViewCheckBoxColumn
        Dim colprogram_id As New DataGridViewTextBoxColumn
        Dim colprogram_title As New DataGridViewTextBoxColumn
        Dim colprogram_description As New DataGridViewTextBoxColumn
        Dim colprogram_isdisabled As New DataGridViewCheckBoxColumn

        colselected.Name = "selected"
        colselected.HeaderText = "Sel"
        colselected.DataPropertyName = "selected"
        colselected.Width = 40
        colselected.Visible = True
        colselected.ReadOnly = False

        colprogram_id.Name = "program_id"
        colprogram_id.HeaderText = "ID"
        colprogram_id.DataPropertyName = "program_id"
        colprogram_id.Width = 90
        colprogram_id.Visible = True
        colprogram_id.ReadOnly = False

        colprogram_title.Name = "program_title"
        colprogram_title.HeaderText = "Nama"
        colprogram_title.DataPropertyName = "program_title"
        colprogram_title.Width = 200
        colprogram_title.Visible = True
        colprogram_title.ReadOnly = False

        colprogram_description.Name = "program_description"
        colprogram_description.HeaderText = "Description"
        colprogram_description.DataPropertyName = "program_description"
        colprogram_description.Width = 100
        colprogram_description.Visible = True
        colprogram_description.ReadOnly = False

        colprogram_isdisabled.Name = "program_isdisabled"
        colprogram_isdisabled.HeaderText = "Disabled"
        colprogram_isdisabled.DataPropertyName = "program_isdisabled"
        colprogram_isdisabled.Width = 100
        colprogram_isdisabled.Visible = True
        colprogram_isdisabled.ReadOnly = False

        DgvUserProgram.Columns.Clear()
        DgvUserProgram.Columns.AddRange( _
                                        colselected, colprogram_id, colprogram_title, _
                                        colprogram_description, _
                                        colprogram_isdisabled _
                                       )
        ' With generation off, binding the service's table shows only these five columns even if
        ' that table carries more.
        DgvUserProgram.AutoGenerateColumns = False
        DgvUserProgram.AllowUserToAddRows = False
        DgvUserProgram.AllowUserToDeleteRows = False
        DgvUserProgram.AllowUserToResizeRows = False
        DgvUserProgram.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function


    ''' <summary>
    ''' Runs once from Load before any data exists. It puts the toolbar in the same state as the
    ''' browse-tab case of the tab handler, then builds both grids' columns.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True

        ' Each anchor starts from a plain assignment, which discards the designer value. Adding
        ' the four distinct flags gives the same result as combining them with Or.
        fTabMain.Anchor = AnchorStyles.Bottom
        fTabMain.Anchor += AnchorStyles.Top
        fTabMain.Anchor += AnchorStyles.Right
        fTabMain.Anchor += AnchorStyles.Left
        ftabDetil.Anchor = AnchorStyles.Bottom
        ftabDetil.Anchor += AnchorStyles.Top
        ftabDetil.Anchor += AnchorStyles.Right
        ftabDetil.Anchor += AnchorStyles.Left
        DgvUserProgram.Anchor = AnchorStyles.Top
        DgvUserProgram.Anchor += AnchorStyles.Bottom
        DgvUserProgram.Anchor += AnchorStyles.Left
        DgvUserProgram.Anchor += AnchorStyles.Right

        ' Dock Fill takes precedence over the anchors just set on this grid.
        DgvUserProgram.Dock = DockStyle.Fill

        fTabMain.TabPages(1).BackColor = Color.Gainsboro

        PnlDfMain.Dock = DockStyle.Fill
        ' The panel starts hidden, so the first query click shows it and turns filter mode on.
        PnlDfSearch.Visible = False

        'Call subroutine
        FormatDgvMain()
        FormatDgvMainDetil_Program()

    End Function

    ''' <summary>
    ''' Binds the three header controls to the current tblUserTemp reference. It must follow
    ''' BindingStop, because adding a second binding to the same control property throws an
    ''' ArgumentException.
    ''' </summary>
    Private Function BindingStart() As Boolean

        txtUsername.DataBindings.Add(New Binding( _
                "text", tblUserTemp, "username"))
        txtFullname.DataBindings.Add(New Binding( _
                "text", tblUserTemp, "user_fullname"))
        chkDisabled.DataBindings.Add(New Binding( _
                "checked", tblUserTemp, "user_isdisabled"))

    End Function

    ''' <summary>
    ''' Detaches the header controls so tblUserTemp can be swapped for a new table and rebound.
    ''' </summary>
    Private Function BindingStop() As Boolean
        txtUsername.DataBindings.Clear()
        txtFullname.DataBindings.Clear()
        chkDisabled.DataBindings.Clear()

    End Function

    ''' <summary>
    ''' Empties tblUser and refills it from the user-select procedure with an empty selection mode
    ''' and filter. A failure is shown in a message box and leaves the table empty.
    ''' </summary>
    Private Function UserMain_Load() As Boolean
        Dim selection_mode As String = ""

        'Clear table first
        tblUser.Clear()
        Try
            DataFill(tblUser, "ms_MstUser_Select", selection_mode, "")
            DgvMain.DataSource = tblUser

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Reads the username from the given grid row and loads that user's header. FormAfterOpenRow is
    ''' raised even after a failed header load, so the group and program lists are rebuilt from
    ''' whatever txtUsername then shows. The function always returns True.
    ''' </summary>
    Private Function User_OpenRow(ByVal rowIndex As Integer) As Boolean
        Dim strname As String = DgvMain.Rows(rowIndex).Cells("username").Value
        RaiseEvent FormBeforeOpenRow(strname)
        Try

            'Exec LoadFromDb method
            Call User_OpenRowHeader(strname)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "User: User_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

        End Try

        RaiseEvent FormAfterOpenRow(strname)
        Return True
    End Function

    ''' <summary>
    ''' Order matters: bindings stop, the service fills a DataSet, the table named "tblUserTemp"
    ''' replaces the field, and bindings restart on the new reference. Without the restart, the
    ''' controls would stay bound to the old, cleared table.
    ''' </summary>
    Private Function User_OpenRowHeader(ByVal username As String) As Boolean

        Dim ds As New DataSet
        Dim tblTemp As DataTable

        ' Clearing the old table first blanks the bound controls while the service call runs.
        tblUserTemp.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        Try
            BindingStop()

            'ws            
            '1. User Ms_MstUser 
            wsDataset.uiMstUser_OpenRowHeader(ds, username)

            'open
            tblTemp = ds.Tables("tblUserTemp")
            tblUserTemp = tblTemp

            BindingStart()

        Catch ex As Exception
            ' The wrapped message reaches User_OpenRow, which shows it in an error box.
            Throw New Exception("GEN: User_OpenRowHeader()" & vbNewLine & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Uses the same swap pattern as the header load, but rebinds by assigning the grid's
    ''' DataSource directly. group_id arrives from a combo's SelectedValue through implicit
    ''' conversion; for example, a Nothing SelectedValue becomes 0.
    ''' </summary>
    Private Function User_OpenRowProgram(ByVal username As String, ByVal group_id As Integer) As Boolean
        Dim ds As New DataSet
        Dim tblTemp As DataTable

        tblUserProgram.Clear()

        fLoadingIndicator.SetMessage("Loading User_OpenRowGroup")
        fLoadingIndicator.Refresh()

        Try

            'ws            
            '1. User Programs
            wsDataset.uiMstUser_OpenRowProgram(ds, username, group_id)

            'open            
            tblTemp = ds.Tables("tblUserProgram")
            tblUserProgram = tblTemp
            DgvUserProgram.DataSource = tblUserProgram

        Catch ex As Exception
            ' This rethrow is not caught by the combo handlers that call this method.
            Throw New Exception("User_OpenRowProgram()" & vbNewLine & ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Sets column defaults so the row that AddNew creates starts as a blank, enabled user. Its
    ''' flags and channel are 0, and its region, branch and structure-unit ids are the string "0".
    ''' On failure, only the exception's Source is shown.
    ''' </summary>
    Private Function User_NewData() As Boolean

        Dim username As String = ""

        tblUserTemp.Clear()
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

        ' Commits any edit still open on the currency manager so AddNew starts a fresh row.
        BindingContext(tblUserTemp).EndCurrentEdit()

        Try
            ' Adding through the BindingContext, not the table, moves the bound header controls
            ' onto the new row at once.
            BindingContext(tblUserTemp).AddNew()

        Catch ex As Exception
            MessageBox.Show(ex.Source)

        Finally

        End Try


    End Function

    ''' <summary>
    ''' Sends changed program rows for the username in the text box and the selected group. If
    ''' nothing has changed, it only reports that and returns True. A service result of False is
    ''' turned into an exception, so both failure kinds show the same error box and return False.
    ''' </summary>
    Private Function User_Save() As Boolean

        Dim ds As New DataSet
        Dim tblTemp As DataTable
        Dim result As Boolean


        ' A check box still in edit mode has not been pushed to its DataRow yet, so without this
        ' the last click would be missing from GetChanges.
        DgvUserProgram.EndEdit()
        BindingContext(tblUserProgram).EndCurrentEdit()


        ' GetChanges returns Nothing when no row changed. A row whose box is ticked and then
        ' unticked still counts, because its RowState stays Modified after the value is restored.
        tblTemp = tblUserProgram.GetChanges
        If Not tblTemp Is Nothing Then
            Try
                If Not tblTemp Is Nothing Then
                    ds.Tables.Add(tblTemp)
                    ' The service receives the changes under the table name "tblUserProgram".
                    ds.Tables(ds.Tables.Count - 1).TableName = "tblUserProgram"
                End If

                result = wsDataset.uiMstUserProgram_Save(ds, txtUsername.Text, cboGroup.SelectedValue)

                If result = False Then Throw New Exception("Cannot Save Data")
                ' Clears the Modified states so the next save or record move finds nothing
                ' pending.
                tblUserProgram.AcceptChanges()

                If True Then
                    MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False

            End Try

        Else
            If True Then
                MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Return True

        End If

    End Function

    Private Function User_SaveGroup(ByVal username As String, ByVal objTbl As DataTable) As Boolean
        Dim oleCOnn As New OleDb.OleDbConnection(DSN)
        Dim oleCmd As New OleDb.OleDbCommand("ms_MstGroup_User_Attach", oleCOnn)

        oleCmd.CommandType = CommandType.StoredProcedure
        ' OLE DB passes stored-procedure parameters by position, not by name, so these three must
        ' stay in the procedure's parameter order.
        oleCmd.Parameters.Add(New OleDb.OleDbParameter("@group_id", OleDb.OleDbType.Integer, 4, "group_id"))
        oleCmd.Parameters.Add(New OleDb.OleDbParameter("@username", OleDb.OleDbType.VarWChar, 16))
        oleCmd.Parameters.Add(New OleDb.OleDbParameter("@attach", OleDb.OleDbType.TinyInt, 1, "selected"))
        oleCmd.Parameters("@username").Value = username

        Dim oleDa As New OleDb.OleDbDataAdapter
        oleDa.UpdateCommand = oleCmd

        Try
            oleCOnn.Open()
            oleDa.Update(objTbl)
        Catch exOle As OleDb.OleDbException
            MessageBox.Show(exOle.Message, "OLE DB Error", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' Runs on success and on both early returns, so the connection is closed on every
            ' path.
            oleCOnn.Close()
        End Try

        tblUserProgram.AcceptChanges()
        Return True

    End Function

    ''' <summary>
    ''' Returns whether a record move may go ahead. With no current cell in the browse grid it
    ''' returns False and blocks the move. With no pending program changes it returns True without
    ''' asking. Yes saves first and returns True only if the save succeeded. No returns True, and
    ''' the unsaved rows are lost when the next user's programs replace the table. Cancel returns
    ''' False.
    ''' </summary>
    Private Function ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        Dim ds As New DataSet
        Dim retval As Boolean = False

        Dim tblTemp As DataTable
        Dim result As Boolean

        If Not DgvMain.CurrentCell Is Nothing Then
            DgvUserProgram.EndEdit()
            ' Header edits are committed too, but only tblUserProgram's changes decide whether the
            ' prompt appears.
            BindingContext(tblUserTemp).EndCurrentEdit()
            BindingContext(tblUserProgram).EndCurrentEdit()

            tblTemp = tblUserProgram.GetChanges

            If Not tblTemp Is Nothing Then
                Dim sel As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case sel
                    Case DialogResult.Yes
                        Try
                            If Not tblTemp Is Nothing Then
                                ds.Tables.Add(tblTemp)
                                ds.Tables(ds.Tables.Count - 1).TableName = "tblUserProgram"
                            End If

                            ' This is the same service call and payload as User_Save, so the two
                            ' must change together.
                            result = wsDataset.uiMstUserProgram_Save(ds, txtUsername.Text, cboGroup.SelectedValue)

                            If result = False Then Throw New Exception("Cannot Save Data")
                            tblUserProgram.AcceptChanges()
                            retval = True

                            If SHOW_SAVE_CONFIRMATION Then
                                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                        Catch ex As Exception
                            ' A failed save leaves the return value False, so the move is
                            ' cancelled and the edits stay in the table.
                            MessageBox.Show(ex.Message & vbNewLine & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End Try
                    Case DialogResult.No

                        retval = True
                    Case DialogResult.Cancel
                        retval = False

                End Select

            Else
                retval = True
            End If
        End If


        Return (retval)

    End Function

    ''' <summary>
    ''' Asks about unsaved changes only on the detail tab (index 1), where edits can exist; the
    ''' browse tab moves freely. Setting CurrentCell moves the grid's current row, and
    ''' RefreshPosition reopens the user when the detail tab is showing. An empty grid causes no
    ''' move.
    ''' </summary>
    Private Function RecordFirst() As Boolean
        Dim senderTabIndex As Integer
        Const msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"

        Dim IsOk As Boolean
        senderTabIndex = fTabMain.SelectedIndex
        If senderTabIndex = 1 Then          'Detil
            If DATA_ISLOCKED Then
                IsOk = True
            Else
                ' Cek before move to other data record
                IsOk = ConfirmSaveBeforeMove(msg)
            End If
        Else
            IsOk = True
        End If

        If IsOk AndAlso DgvMain.Rows.Count > 0 Then
            DgvMain.CurrentCell = DgvMain(1, 0)
            RefreshPosition()
        End If

    End Function

    ''' <summary>
    ''' The save prompt comes before the bounds check, so it can appear even at row 0, where no move
    ''' follows. From row 4 the current cell moves to row 3.
    ''' </summary>
    Private Function RecordPrev() As Boolean
        Dim senderTabIndex, currIndex As Integer
        Const msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"

        Dim IsOk As Boolean
        senderTabIndex = fTabMain.SelectedIndex
        If senderTabIndex = 1 Then
            If DATA_ISLOCKED Then
                IsOk = True
            Else
                ' Cek before move to other data record
                IsOk = ConfirmSaveBeforeMove(msg)
            End If
        Else
            IsOk = True
        End If

        If IsOk AndAlso Not DgvMain.CurrentCell Is Nothing Then
            currIndex = DgvMain.CurrentCell.RowIndex
            If currIndex > 0 Then
                DgvMain.CurrentCell = DgvMain(1, currIndex - 1)
                RefreshPosition()
            End If
        End If

    End Function

    ''' <summary>
    ''' Moves only while a later row exists. With 5 rows, row 3 moves to row 4, and row 4 stays
    ''' because 4 &lt; 4 is false.
    ''' </summary>
    Private Function RecordNext() As Boolean
        Dim senderTabIndex, currIndex As Integer
        Const msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        Dim IsOk As Boolean
        senderTabIndex = fTabMain.SelectedIndex
        If senderTabIndex = 1 Then
            If DATA_ISLOCKED Then
                IsOk = True
            Else
                ' Cek before move to other data record
                IsOk = ConfirmSaveBeforeMove(msg)
            End If
        Else
            IsOk = True
        End If

        If IsOk AndAlso Not DgvMain.CurrentCell Is Nothing Then
            currIndex = DgvMain.CurrentCell.RowIndex
            If currIndex < (DgvMain.Rows.Count - 1) Then
                DgvMain.CurrentCell = DgvMain(1, currIndex + 1)
                RefreshPosition()
            End If
        End If


    End Function

    ''' <summary>
    ''' Jumps to the row at Rows.Count - 1; with 6 rows, that is row 5.
    ''' </summary>
    Private Function RecordLast() As Boolean
        Dim senderTabIndex As Integer
        Const msg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        Dim IsOk As Boolean
        senderTabIndex = fTabMain.SelectedIndex
        If senderTabIndex = 1 Then          'Detil
            If DATA_ISLOCKED Then
                IsOk = True
            Else
                ' Cek before move to other data record
                IsOk = ConfirmSaveBeforeMove(msg)
            End If
        Else
            IsOk = True
        End If

        If IsOk AndAlso DgvMain.Rows.Count > 0 Then
            DgvMain.CurrentCell = DgvMain(1, DgvMain.Rows.Count - 1)
            RefreshPosition()
        End If

    End Function

    ''' <summary>
    ''' Reopens the user only when the detail tab is showing. On the browse tab only the selection
    ''' moves, and the later tab switch opens the current row.
    ''' </summary>
    Private Function RefreshPosition() As Boolean
        Dim senderTabIndex As Integer

        senderTabIndex = fTabMain.SelectedIndex

        If senderTabIndex = 1 Then          'Detil
            'Exec LoadFromDb method
            Call User_OpenRow(DgvMain.CurrentRow.Index)
        End If


    End Function


    ''' <summary>
    ''' Deletes the user through the service, then removes the row locally and opens a neighbouring
    ''' user. The order differs by position because removing a row shifts every later row index down by
    ''' one. Row 0 opens row 1 first, while it still has that index. A middle row is removed first,
    ''' so the same RowIndex then points at the following user. Example: deleting row 3 of 6 removes
    ''' it, and the old row 4 becomes row 3 and is opened.
    ''' </summary>
    Private Function DeleteRecord(ByVal RowIndex As Integer) As Boolean
        Dim oCell As DataGridViewCell
        Dim iCurrentRow As Integer
        Dim RetVal As DialogResult

        If Not DgvMain.CurrentRow Is Nothing Then
            'Untuk temp
            oCell = DgvMain.Rows(RowIndex).Cells("username")
            ' Read before anything is removed, because the prompt, the service delete and the grid
            ' updates all use this name.
            Dim chk_name As String = oCell.Value
            RetVal = MessageBox.Show("Are you sure want to delete '" & chk_name & "' ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If RetVal = DialogResult.Yes Then
                Try
                    ' The service delete runs first, so if it throws, the grid and tables are left
                    ' unchanged and only the error is shown.
                    wsDataset.uiMstUser_DeleteRow(chk_name)

                    ' With a single row left, there is no neighbour to open, so the header table
                    ' is cleared instead.
                    If DgvMain.Rows.Count > 1 Then
                        If RowIndex = 0 Then
                            'current row dgv move to next record
                            iCurrentRow = RowIndex + 1
                            ' The grid row and tblUser.DefaultView(RowIndex) must refer to the
                            ' same user. This holds because the grid is bound to tblUser and any
                            ' grid sort is applied to that same default view.
                            User_OpenRow(iCurrentRow)
                            'record dihapus 
                            tblUser.Rows.Remove(tblUser.DefaultView(RowIndex).Row)
                        ElseIf RowIndex = (DgvMain.Rows.Count - 1) Then
                            'current row dgv move to previous record
                            iCurrentRow = RowIndex - 1
                            ' For the last row, the previous row's index is not changed by the
                            ' removal. For example, deleting row 5 of 6 opens row 4 first.
                            User_OpenRow(iCurrentRow)
                            'record dihapus 
                            tblUser.Rows.Remove(tblUser.DefaultView(RowIndex).Row)
                        Else
                            tblUser.Rows.Remove(tblUser.DefaultView(RowIndex).Row)
                            User_OpenRow(RowIndex)
                        End If
                    Else
                        tblUserTemp.Clear()
                        tblUser.Rows.Remove(tblUser.DefaultView(RowIndex).Row)
                    End If

                Catch exOle As OleDb.OleDbException
                    ' OLE DB errors get their own titled box; every other failure shows only its
                    ' message.
                    MessageBox.Show(exOle.Message, "OLE DB Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally

                End Try


            End If

        End If

    End Function

    Private Sub uiMstUser_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        ' The opened user's groups, and the programs of his first group (none when he has no group), replace the previous user's.
        cboGroup_DropDown(cboGroup, EventArgs.Empty)
        ' Picks index 1 when two or more groups are listed, 0 with one group and -1 with none. For
        ' example, 3 groups select the second entry shown.
        cboGroup.SelectedIndex = Math.Min(1, cboGroup.Items.Count - 1)
        ' With index -1, SelectedValue is Nothing, so programs are requested with group_id 0.
        cboGroup_DropDownClosed(cboGroup, EventArgs.Empty)
    End Sub

    Private Sub uiMstUser_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow


    End Sub
#End Region

#Region " ** Form's Event Handler ** "

    ''' <summary>
    ''' Points the service client at ServiceUrl and applies the configured proxy unless the setting
    ''' is "noproxy". It then builds the layout, loads every group into the combo, binds the header
    ''' controls and attaches both grids to their empty tables. Data arrives later through Load and
    ''' the detail tab.
    ''' </summary>
    Private Sub uiUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        wsDataset.Url = ServiceUrl
        If proxy <> "noproxy" Then
            ' proxyport must convert to an integer port number, and local addresses skip the
            ' proxy.
            proxyObject = New Net.WebProxy(proxyip, CType(proxyport, Integer))
            proxyObject.BypassProxyOnLocal = True
            wsDataset.Proxy = proxyObject
        End If
        InitLayoutUI()


        Try

            ' This first list holds all groups; cboGroup_DropDown later replaces it with only the
            ' opened user's groups.
            DataFillForCombo("group_id", "group_name", tblGroup, "ms_MstGroup_Select", "", "")

            Dim cbo As ComboBox = Me.cboGroup
            'Call Component
            ComboLink(cbo, "group_id", "group_name", tblGroup, False)
            cboGroup = cbo
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

        'Call subroutine
        BindingStop()
        ' Stopping first means the start never adds a second binding to the same property.
        BindingStart()

        ' Both grids are attached to still-empty tables. Later loads either refill tblUser or
        ' replace tblUserProgram and rebind the grid.
        DgvMain.DataSource = tblUser
        DgvUserProgram.DataSource = tblUserProgram


    End Sub

    ''' <summary>
    ''' Header cells report index -1 and are ignored. A double-click on a data cell switches to the
    ''' detail tab, and the tab handler then opens that row.
    ''' </summary>
    Private Sub DgvMain_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMain.CellDoubleClick
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then

        Else
            If Not DgvMain.CurrentRow Is Nothing Then
                fTabMain.SelectedIndex = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' The browse tab allows load and query only. The detail tab allows save and opens the current
    ''' user, or starts a new user when the grid has no current row, for example before any load.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fTabMain.SelectedIndexChanged

        Select Case fTabMain.SelectedIndex
            Case 0  'Browse Tab
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                fTabMain.TabPages(0).BackColor = Color.White
                fTabMain.TabPages(1).BackColor = Color.Gainsboro

            Case 1  'Detail Tab
                tbtnSave.Enabled = True

                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                fTabMain.TabPages(0).BackColor = Color.Gainsboro
                fTabMain.TabPages(1).BackColor = Color.White

                If Not DgvMain.CurrentRow Is Nothing Then
                    User_OpenRow(DgvMain.CurrentRow.Index)
                Else
                    User_NewData()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Colours each program row light blue when its "selected" flag is true and white otherwise. A
    ''' value that cannot convert to Boolean, such as DBNull, throws inside the Try and leaves the
    ''' row's previous colour.
    ''' </summary>
    Private Sub DgvUserMember_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvUserProgram.CellFormatting

        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim row As DataGridViewRow = dgv.Rows(e.RowIndex)

        Try
            If CType(row.Cells("selected").Value, Boolean) = True Then
                row.DefaultCellStyle.BackColor = Color.LightBlue
            Else
                row.DefaultCellStyle.BackColor = Color.White

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Keeps at most one row flagged as default when the clicked row is selected. For example, with
    ''' A as the default and B clicked, the filtered view holds only A. B's id differs, so B gets
    ''' default 1, the combo takes B's id, and A's flag is cleared in tblDefault. When no default
    ''' exists, the clicked row simply becomes the default. The loop visits every row but acts only
    ''' at RowIndex. All exceptions are swallowed.
    ''' </summary>
    Private Function MemberDefault(ByVal dgv As DataGridView, ByVal tbl As DataTable, ByVal tblDefault As DataTable, ByVal RowIndex As Integer, ByVal selected As String, ByVal id As String, ByVal id_default As String, ByVal cbo As ComboBox) As Boolean

        Dim i, j As Integer
        i = 0

        Try

            If RowIndex > -1 Then

                If dgv.Rows(RowIndex).Cells(selected).Value = True Then
                    dgv.Rows(RowIndex).Cells(id_default).ReadOnly = False

                    ' This filter is still set on tbl's default view after the method returns, so
                    ' anything else reading that view sees only default rows.
                    tbl.DefaultView.RowFilter = id_default & "=1"
                    For i = 0 To dgv.Rows.Count - 1
                        If tbl.DefaultView.Count = 1 Then
                            If i = RowIndex Then

                                ' When the clicked row is already the default, its id matches the
                                ' view's single row, and the cell is only locked read-only.
                                If dgv.Rows(i).Cells(id).Value <> tbl.DefaultView.Item(0)(id).ToString Then
                                    dgv.Rows(i).Cells(id_default).Value = 1
                                    cbo.SelectedValue = dgv.Rows(i).Cells(id).Value
                                    dgv.Rows(i).Cells(id_default).ReadOnly = True


                                    'dan read only jadi false semua
                                    For j = 0 To tblDefault.Rows.Count - 1
                                        If tblDefault.Rows(j)(id).ToString = tbl.DefaultView.Item(0)(id).ToString Then
                                            tblDefault.Rows(j)(id_default) = False
                                        End If
                                    Next
                                Else
                                    dgv.Rows(i).Cells(id_default).ReadOnly = True
                                End If
                            End If
                        ElseIf tbl.DefaultView.Count = 0 Then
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
    ''' Reloads tblGroup on every drop-down with the groups of the username in the text box. The
    ''' filter is built by placing that text inside quotes.
    ''' </summary>
    Private Sub cboGroup_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cboGroup.DropDown
        Dim cbo As ComboBox = CType(sender, ComboBox)
        Dim filter As String = String.Format("username='{0}'", txtUsername.Text)
        Me.Cursor = Cursors.WaitCursor
        tblGroup.Clear()
        DataFillForCombo("group_id", "group_name", tblGroup, "ms_MstUserGroup_Select", filter, "")
        ComboLink(cboGroup, "group_id", "group_name", tblGroup, False)
        tblGroup.DefaultView.Sort = "group_name"

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Loads programs for the selected group even when the list closes without a change.
    ''' tblUserProgram is replaced without checking it for pending changes.
    ''' </summary>
    Private Sub cboGroup_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles cboGroup.DropDownClosed
        Dim cbo As ComboBox = CType(sender, ComboBox)
        User_OpenRowProgram(txtUsername.Text, cbo.SelectedValue)

    End Sub

#End Region


End Class
