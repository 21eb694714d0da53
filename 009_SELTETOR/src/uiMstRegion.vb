' Maintains region master records through a two-tab form: the first tab shows tbl_MstRegion in
' DgvMstRegion, and the second edits one record held in tbl_MstRegion_Temp through three bound
' controls. Toolbar overrides route to private routines that load the list, open a row into the
' detail table, save it with insert or update stored procedures, or delete it. Opening a row
' always clears the detail table and refills it with the row fetched by id, so the saving code
' reads Rows(0) as the record being edited. After a save or delete the list table is patched in
' place rather than reloaded. Navigation moves the grid's current cell and then reopens that row
' when the detail tab is showing.
Imports System.Data.OleDb

Public Class uiMstRegion
    Inherits SELTETOR.uiBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Class Property"

    ''' <summary>
    ''' Caption used on the form's confirmation and most of its error message boxes.
    ''' </summary>
    Private Const mUiName As String = "MstRegion"
    ''' <summary>
    ''' When True, a message box confirms a successful save and the no-changes case; error messages
    ''' are shown regardless of this setting.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

#End Region

#Region "Class Event"
    ''' <summary>
    ''' Raised around the new, open, save and delete steps; the id arguments are passed ByRef, so a
    ''' handler can change the value the caller holds, and FormAfterSave also receives whether the
    ''' save succeeded, failed or had nothing to save.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
#End Region

#Region "Property Identify"
    ''' <summary>
    ''' Set together with the search panel's visibility by btnQuery_Click.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the navigation routines skip the unsaved-changes prompt on the detail tab.
    ''' </summary>
    Dim DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Backing table for the list grid; it is patched in place after saves and deletes, so the grid
    ''' needs no reload.
    ''' </summary>
    Private tbl_MstRegion As DataTable = clsDataset.CreateTblMstRegion()
    ''' <summary>
    ''' One-record buffer behind the detail controls; it is built by the same factory call as the
    ''' list table, so its rows can be merged into that table after a save.
    ''' </summary>
    Private tbl_MstRegion_Temp As DataTable = clsDataset.CreateTblMstRegion()
#End Region

#Region "Generic Button Method"
    'Data Objects Method
    Overrides Function btnQuery_Click() As Boolean
        ' Each click flips the search panel, and the mode flag and toolbar check state are set to
        ' match, so a second click undoes the first.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        ' The base handler runs after the form's own work in every button override, and its result
        ' is returned to the caller.
        Return MyBase.btnQuery_Click()
    End Function

    Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Switching away from the list tab fires ftabMain_SelectedIndexChanged, which first opens
        ' the grid's current row; the call below then discards that and starts a blank record.
        If ftabMain.SelectedIndex = 0 Then ftabMain.SelectedIndex = 1
        uiMstRegion_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' Reloads only the list table; the detail buffer is left as it is.
        uiMstRegion_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Overrides Function btnSave_Click() As Boolean
        ' A True from the validation routine means errors were already reported, so the save and
        ' the base handler are skipped and True is returned.
        If uiMstRegion_FormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRegion_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region

#Region "Format DGV"

    ''' <summary>
    ''' Replaces the grid's columns with three that are bound to region_id, region_name and
    ''' region_isdisabled by DataPropertyName, so setting DataSource to tbl_MstRegion later fills
    ''' them by column name. The grid-wide ReadOnly set at the end keeps every cell read-only
    ''' whatever the per-column setting, and editing happens only on the detail tab.
    ''' </summary>
    Private Function FormatDgvMstRegion(ByRef objDgv As DataGridView) As Boolean
        Dim dgvcol_id As New DataGridViewTextBoxColumn
        Dim dgvcol_name As New DataGridViewTextBoxColumn
        Dim dgvcol_isdisabled As New DataGridViewCheckBoxColumn

        With dgvcol_id
            .Name = "region_id"
            .HeaderText = "ID"
            .DataPropertyName = "region_id"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With dgvcol_name
            .Name = "region_name"
            .HeaderText = "Nama"
            .DataPropertyName = "region_name"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With dgvcol_isdisabled
            .Name = "region_isdisabled"
            .HeaderText = "Disabled"
            .DataPropertyName = "region_isdisabled"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objDgv
            ' Clearing first lets this run again without duplicating columns.
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() {dgvcol_id, dgvcol_name, dgvcol_isdisabled})
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

    End Function

#End Region

#Region "Init Layout"

    Private Function InitLayoutUI() As Boolean
        'tab control
        ftabMain.Anchor = AnchorStyles.Bottom
        ' Each += adds one distinct flag, which gives all four edges; adding a flag that is
        ' already present would add its value again instead of leaving it set.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ' The detail tab starts grey; ftabMain_SelectedIndexChanged swaps the two colours so the
        ' tab being shown is white.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'search
        PnlDfSearch.Dock = DockStyle.Top
        ' Stays hidden until btnQuery_Click toggles it.
        PnlDfSearch.Visible = False

        'data
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstRegion.Dock = DockStyle.Fill
        FormatDgvMstRegion(DgvMstRegion)

    End Function

#End Region

#Region "Binding Control/dgv"

    ''' <summary>
    ''' Detaching before rebinding is needed because adding a second binding for the same control
    ''' property raises an exception. uiMstRegion_OpenRowMaster also detaches the controls while it
    ''' clears and refills the detail table.
    ''' </summary>
    Private Function BindingStop() As Boolean
        'Data Detail
        obj_Region_id.DataBindings.Clear()
        obj_Region_name.DataBindings.Clear()
        obj_Region_isdisabled.DataBindings.Clear()

        Return True
    End Function

    Private Function BindingStart() As Boolean
        'Data Detail
        obj_Region_id.DataBindings.Add(New Binding("Text", tbl_MstRegion_Temp, "region_id"))
        obj_Region_name.DataBindings.Add(New Binding("Text", tbl_MstRegion_Temp, "region_name"))
        obj_Region_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstRegion_Temp, "region_isdisabled"))

        Return True
    End Function

#End Region

#Region " Form "

#Region "NewData"
    ''' <summary>
    ''' Clears the detail buffer and appends a blank row through the currency manager, which moves
    ''' the bound controls onto it.
    ''' </summary>
    Private Function uiMstRegion_NewData() As Boolean
        RaiseEvent FormBeforeNew()

        tbl_MstRegion_Temp.Clear()

        ' Commits any edit pending on the buffer before a new row is started.
        Me.BindingContext(tbl_MstRegion_Temp).EndCurrentEdit()

        Try
            ' The row added here stays in edit state until EndCurrentEdit is called;
            ' uiMstRegion_Save calls that first, which is what makes GetChanges report the row as
            ' Added.
            Me.BindingContext(tbl_MstRegion_Temp).AddNew()
        Catch XcpNewData As Exception
            ' Only the exception's Source is shown.
            MessageBox.Show(XcpNewData.Source)
        End Try
    End Function
#End Region

#Region "Retrieve Data"
    ''' <summary>
    ''' Empties the list table before the fill, so a failed fill leaves the grid empty rather than
    ''' showing old rows; an empty string is passed as the criteria.
    ''' </summary>
    Private Function uiMstRegion_Retrieve() As Boolean
        'init
        Dim lcCriteria As String = ""
        tbl_MstRegion.Clear()

        'Filling the Data
        Try
            Call DataFill(tbl_MstRegion, "ms_MstRegion_Select", lcCriteria, "")
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
    End Function
#End Region

#Region "Save Data To DB"
    ''' <summary>
    ''' Commits the pending edit, takes the buffer's changes and passes them to
    ''' uiMstRegion_SaveMaster. It then reports the outcome to the user, and through FormAfterSave,
    ''' as SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Function uiMstRegion_Save() As Boolean
        Dim MasterId As New Object
        Dim MasterDataState As DataRowState
        Dim objTblMstChanges As DataTable
        Dim ft As uiBase.FormSaveResult

        Me.Cursor = Cursors.WaitCursor

        ' MasterId is overwritten below with the saved row's region_id, so on the save path
        ' FormAfterSave receives the id that was written.
        RaiseEvent FormBeforeSave(MasterId)

        Me.BindingContext(tbl_MstRegion_Temp).EndCurrentEdit()
        ' GetChanges returns Nothing when the buffer has no pending changes, which selects the
        ' no-changes branch below.
        objTblMstChanges = tbl_MstRegion_Temp.GetChanges()

        If Not objTblMstChanges Is Nothing Then
            Try
                'capture current data state
                MasterDataState = tbl_MstRegion_Temp.Rows(0).RowState
                MasterId = tbl_MstRegion_Temp.Rows(0).Item("region_id")

                ' Saving Header 
                If Not objTblMstChanges Is Nothing Then
                    ' uiMstRegion_SaveMaster shows its own error message before returning False,
                    ' so a failed save shows that message and then the one in the Catch below.
                    If Not uiMstRegion_SaveMaster(MasterId, objTblMstChanges, MasterDataState) Then Throw New Exception("Error: Saving Master Data at Me.uiMstRegion_SaveMaster(tbl_MstRegion_Temp_Changes)")
                    ' Marks the refilled buffer unchanged, so a second save with no edits takes
                    ' the no-changes branch.
                    tbl_MstRegion_Temp.AcceptChanges()
                End If

                ft = FormSaveResult.SaveSuccess

                If SHOW_SAVE_CONFIRMATION Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch exc As Exception

                ft = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & exc.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        Else
            ft = FormSaveResult.Nochanges
            If SHOW_SAVE_CONFIRMATION Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised on all three outcomes, carrying the result chosen above.
        RaiseEvent FormAfterSave(MasterId, ft)
        Me.Cursor = Cursors.Arrow
    End Function

#End Region

#Region "Save MstRegion Header Data To DB"
    ''' <summary>
    ''' Writes the changed rows with an OleDbDataAdapter: Added rows go to the insert stored
    ''' procedure and Modified rows to the update procedure, and each parameter takes its value from
    ''' the row column named as its source column. On success it copies region_id back through the
    ''' ByRef argument, replaces the detail buffer with the written rows and patches the list table;
    ''' any exception is shown here and becomes a False result.
    ''' </summary>
    Private Function uiMstRegion_SaveMaster(ByRef region_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        Dim objDbConn As New OleDbConnection(DSN)

        'Define Sp Insert
        Dim objDbCmdInsert As New OleDbCommand("ms_MstRegion_Insert", objDbConn)
        objDbCmdInsert.CommandType = CommandType.StoredProcedure

        'declare field
        objDbCmdInsert.Parameters.Add(New OleDbParameter("@region_id", OleDbType.VarWChar, 10, "region_id"))
        objDbCmdInsert.Parameters.Add(New OleDbParameter("@region_name", OleDbType.VarWChar, 510, "region_name"))
        objDbCmdInsert.Parameters.Add(New OleDbParameter("@region_isdisabled", OleDbType.Boolean, 1, "region_isdisabled"))
        'end declare

        'Define Sp Update
        Dim objDbCmdUpdate As New OleDbCommand("ms_MstRegion_Update", objDbConn)
        objDbCmdUpdate.CommandType = CommandType.StoredProcedure
        'declare field
        objDbCmdUpdate.Parameters.Add(New OleDbParameter("@region_id", OleDbType.VarWChar, 10, "region_id"))
        objDbCmdUpdate.Parameters.Add(New OleDbParameter("@region_name", OleDbType.VarWChar, 510, "region_name"))
        objDbCmdUpdate.Parameters.Add(New OleDbParameter("@region_isdisabled", OleDbType.Boolean, 1, "region_isdisabled"))
        'end declare

        'Call Update
        Dim objDbAdapter As New OleDbDataAdapter
        objDbAdapter.UpdateCommand = objDbCmdUpdate
        ' Only insert and update commands are assigned, so the table passed in is expected to hold
        ' no Deleted rows.
        objDbAdapter.InsertCommand = objDbCmdInsert

        Try
            objDbConn.Open()
            ' The adapter accepts each row it writes, so the rows in objTbl are Unchanged
            ' afterwards and merge into the buffer without showing as pending changes.
            objDbAdapter.Update(objTbl)

            region_id = objTbl.Rows(0).Item("region_id")

            'merge to temp table after changes has been commited
            tbl_MstRegion_Temp.Clear()
            ' Clear followed by Merge leaves only the written rows in the buffer, which keeps
            ' Rows(0) as the saved record.
            tbl_MstRegion_Temp.Merge(objTbl)

        Catch xcpOleDb As OleDb.OleDbException
            MessageBox.Show(xcpOleDb.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            uiMstRegion_SaveMaster = False
            ' Exit Function inside the Catch still runs the Finally block, so the connection is
            ' closed on every path.
            Exit Function
        Catch xcp As Exception
            MessageBox.Show(xcp.Message)
            uiMstRegion_SaveMaster = False
            Exit Function
        Finally
            objDbConn.Close()
        End Try

        'Merge Changes to Main DGV
        If MasterDataState = DataRowState.Added Then
            tbl_MstRegion.Merge(objTbl)
        ElseIf MasterDataState = DataRowState.Modified Then
            Dim RowIndex As Integer = Me.BindingContext(tbl_MstRegion).Position
            tbl_MstRegion.Rows.Remove(tbl_MstRegion.DefaultView(RowIndex).Row)
            tbl_MstRegion.Merge(objTbl)
        End If

        'set to last position
        Me.BindingContext(tbl_MstRegion).Position = Me.BindingContext(tbl_MstRegion).Count

        Return True
    End Function
#End Region

#Region "Print Data"
    Private Function uiMstRegion_Print() As Boolean

    End Function
#End Region

#Region "Delete Data / Row In Table"
    ''' <summary>
    ''' Deletes the grid's current row after a Yes answer, whichever tab is shown. With no current
    ''' row nothing is asked or deleted, but both delete events are still raised.
    ''' </summary>
    Private Function uiMstRegion_Delete() As Boolean
        'init
        Dim Message As String = ""
        Dim result As New Object

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(result)
        Me.Cursor = Cursors.WaitCursor

        If Not DgvMstRegion.CurrentRow Is Nothing Then
            'ask if want to save
            Message = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            'delete row
            If Message = MsgBoxResult.Yes Then
                ' The grid row index matches the DefaultView index used when the row is removed
                ' from the list table.
                uiMstRegion_DeleteRow(DgvMstRegion.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(result)

        Me.Cursor = Cursors.Arrow
    End Function
#End Region

#Region "Delete Row Detail"
    ''' <summary>
    ''' Deletes the region by id through the stored procedure, passing null for the other two
    ''' parameters, then removes the row from the list table and opens a neighbouring row in the
    ''' detail. Nothing is removed from the list when the procedure fails, because the removal
    ''' follows ExecuteNonQuery inside the same Try.
    ''' </summary>
    Private Function uiMstRegion_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim objDbConn As New OleDbConnection(DSN)
        ' The id is read from the grid cell before any row is removed.
        Dim region_id As String = DgvMstRegion.Rows(rowIndex).Cells("region_id").Value

        'declaring command
        Dim objDbCmd As New OleDbCommand("ms_MstRegion_Delete", objDbConn)
        objDbCmd.CommandType = CommandType.StoredProcedure

        'declare parameter and value [master]
        objDbCmd.Parameters.Add(New OleDbParameter("@region_id", OleDb.OleDbType.VarWChar, 10))
        objDbCmd.Parameters("@region_id").Value = region_id
        objDbCmd.Parameters.Add(New OleDbParameter("@region_name", OleDb.OleDbType.VarWChar, 510))
        objDbCmd.Parameters("@region_name").Value = DBNull.Value
        objDbCmd.Parameters.Add(New OleDbParameter("@region_isdisabled", OleDb.OleDbType.Boolean, 1))
        objDbCmd.Parameters("@region_isdisabled").Value = DBNull.Value
        'end declare

        Try
            objDbConn.Open()
            objDbCmd.ExecuteNonQuery()

            ' The order of opening and removing differs per case because uiMstRegion_OpenRow reads
            ' the id from the grid by index. With 5 rows, deleting index 0 opens index 1 and then
            ' removes index 0; deleting index 4 opens index 3 and then removes 4; deleting index 2
            ' removes it first, so index 2 then holds the former index 3, which is opened.
            If DgvMstRegion.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    Dim newindex As Integer = rowIndex + 1
                    uiMstRegion_OpenRow(newindex)
                    tbl_MstRegion.Rows.Remove(tbl_MstRegion.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvMstRegion.Rows.Count - 1 Then
                    Dim newindex As Integer = rowIndex - 1
                    uiMstRegion_OpenRow(newindex)
                    tbl_MstRegion.Rows.Remove(tbl_MstRegion.DefaultView(rowIndex).Row)
                Else
                    tbl_MstRegion.Rows.Remove(tbl_MstRegion.DefaultView(rowIndex).Row)
                    uiMstRegion_OpenRow(rowIndex)
                End If
            Else

                ' With only one row left, the detail buffer is emptied instead of opening another
                ' row.
                tbl_MstRegion_Temp.Clear()
                tbl_MstRegion.Rows.Remove(tbl_MstRegion.DefaultView(rowIndex).Row)
            End If

        Catch xcpOleDb As OleDb.OleDbException
            MessageBox.Show(xcpOleDb.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Catch xcp As Exception
            MessageBox.Show(xcp.Message)
            Exit Function
        Finally
            objDbConn.Close()
        End Try

    End Function

#End Region

#Region "Open Row Data"
    ''' <summary>
    ''' Opens a row by the id read from the grid at rowIndex, on its own connection that is closed
    ''' in Finally. Failures from uiMstRegion_OpenRowMaster are shown here, and True is returned
    ''' either way.
    ''' </summary>
    Private Function uiMstRegion_OpenRow(ByVal rowIndex As Integer) As Boolean
        'init conn
        Dim objDbConn As New OleDbConnection(DSN)

        Dim region_id As String = DgvMstRegion.Rows(rowIndex).Cells("region_id").Value

        Me.Cursor = Cursors.WaitCursor
        ' A handler can change region_id through the ByRef argument before it is used in the
        ' query.
        RaiseEvent FormBeforeOpenRow(region_id)

        Try
            objDbConn.Open()
            uiMstRegion_OpenRowMaster(region_id, objDbConn)
        Catch exc As Exception
            MessageBox.Show(exc.Message, "MstRegion: uiMstRegion_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            objDbConn.Close()
        End Try

        RaiseEvent FormAfterOpenRow(region_id)

        Me.Cursor = Cursors.Arrow
        Return True
    End Function

#End Region

#Region "Open Row Data MstRegion"
    ''' <summary>
    ''' Fills the detail buffer with the row matching region_id through the select procedure's
    ''' criteria text, on a connection that the caller opens and closes.
    ''' </summary>
    Private Function uiMstRegion_OpenRowMaster(ByVal region_id As String, ByVal dbConn As OleDbConnection) As Boolean
        'declare ADOCommand
        Dim objDbCommand As New OleDbCommand("ms_MstRegion_Select", dbConn)

        'Declare Parameter Stored Procedure
        objDbCommand.Parameters.Add("@Criteria", OleDbType.VarChar)
        ' Single quotes in the id are doubled so the text stays one literal; for example, the id
        ' O'K becomes region_id='O''K'.
        objDbCommand.Parameters("@Criteria").Value = String.Format("region_id='{0}'", Replace(region_id, "'", "''"))

        'Declare CommandType
        objDbCommand.CommandType = CommandType.StoredProcedure

        'Declare Adapter
        Dim objDbAdapter As New OleDbDataAdapter(objDbCommand)

        'Fill The DataTable
        tbl_MstRegion_Temp.Clear()

        Try
            ' The bindings are detached during the refill and reattached afterwards, so the
            ' controls pick up the newly fetched row.
            BindingStop()
            objDbAdapter.Fill(tbl_MstRegion_Temp)
            BindingStart()
        Catch xcp As Exception
            ' Rethrown with this routine's name, so the message shown by uiMstRegion_OpenRow says
            ' where the failure came from.
            Throw New Exception("MstRegion: uiMstRegion_OpenRowMaster()" & vbNewLine & xcp.Message)
        End Try

    End Function
#End Region

#Region "First Move data Save / Cancel"
    ''' <summary>
    ''' Moves to the first grid row. On the detail tab, unsaved edits are confirmed first unless
    ''' DATA_ISLOCKED is set; on the list tab the move is made without asking.
    ''' </summary>
    Private Function uiMstRegion_First() As Boolean
        Dim confirmResult As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"

        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    confirmResult = True
                Else
                    confirmResult = uiMstRegion_ConfirmSaveBeforeMove(Message)
                End If
            Case Else
                confirmResult = True
        End Select

        If confirmResult = True AndAlso DgvMstRegion.Rows.Count > 0 Then
            ' Column 1, region_name, is used as the target cell. Setting CurrentCell also moves
            ' the current row, and uiMstRegion_RefreshPosition reopens that row when the detail
            ' tab is shown.
            DgvMstRegion.CurrentCell = DgvMstRegion.Item(1, 0)
            uiMstRegion_RefreshPosition()
        End If
    End Function
#End Region

#Region "Prev move data Save / Cancel"
    ''' <summary>
    ''' Steps one row up, but only when the confirmation allowed the move and the current row is not
    ''' the first.
    ''' </summary>
    Private Function uiMstRegion_Prev() As Boolean
        Dim confirmResult As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"

        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    confirmResult = True
                Else
                    confirmResult = uiMstRegion_ConfirmSaveBeforeMove(Message)
                End If
            Case Else
                confirmResult = True
        End Select

        If confirmResult = True AndAlso Not DgvMstRegion.CurrentCell Is Nothing Then
            ' At row 0 nothing moves, even after a save was confirmed.
            If DgvMstRegion.CurrentCell.RowIndex > 0 Then
                DgvMstRegion.CurrentCell = DgvMstRegion.Item(1, DgvMstRegion.CurrentCell.RowIndex - 1)
                uiMstRegion_RefreshPosition()
            End If
        End If
    End Function
#End Region

#Region "Next move data Save / Cancel"
    Private Function uiMstRegion_Next() As Boolean
        Dim confirmResult As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    confirmResult = True
                Else
                    confirmResult = uiMstRegion_ConfirmSaveBeforeMove(Message)
                End If

            Case Else
                confirmResult = True
        End Select

        If confirmResult = True AndAlso Not DgvMstRegion.CurrentCell Is Nothing Then
            ' With 3 rows and the current row at index 2, for example, the test 2 < 2 fails and
            ' the grid stays on the last row.
            If DgvMstRegion.CurrentCell.RowIndex < DgvMstRegion.Rows.Count - 1 Then
                DgvMstRegion.CurrentCell = DgvMstRegion.Item(1, DgvMstRegion.CurrentCell.RowIndex + 1)
                uiMstRegion_RefreshPosition()
            End If
        End If
    End Function
#End Region

#Region "Last Move Data Save / Cancel"
    ''' <summary>
    ''' Moves to index Count - 1 after the same confirmation as the other moves.
    ''' </summary>
    Private Function uiMstRegion_Last() As Boolean
        Dim confirmResult As Boolean
        Dim Message As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"

        Select Case ftabMain.SelectedIndex
            Case 1
                If DATA_ISLOCKED = True Then
                    confirmResult = True
                Else
                    confirmResult = uiMstRegion_ConfirmSaveBeforeMove(Message)
                End If
            Case Else
                confirmResult = True
        End Select

        If confirmResult = True AndAlso DgvMstRegion.Rows.Count > 0 Then
            DgvMstRegion.CurrentCell = DgvMstRegion.Item(1, DgvMstRegion.Rows.Count - 1)
            uiMstRegion_RefreshPosition()
        End If
    End Function
#End Region

#Region "Refresh Position / Reload data in detail"

    ''' <summary>
    ''' Only the detail tab needs reloading; on the list tab, moving the grid cell is the whole
    ''' change.
    ''' </summary>
    Private Function uiMstRegion_RefreshPosition() As Boolean
        Select Case ftabMain.SelectedIndex
            Case 1
                uiMstRegion_OpenRow(DgvMstRegion.CurrentRow.Index)
            Case Else
        End Select
    End Function

#End Region

#Region " Confirm Save Before Move"

    ''' <summary>
    ''' Asks whether to save before a move when the detail buffer has pending changes, and returns
    ''' whether the move may go ahead. It returns True for No, for no changes, or after a successful
    ''' save, and False for Cancel, for a failed save, or when the grid has no current cell.
    ''' Choosing No leaves the edits in the buffer, where the next uiMstRegion_OpenRow clears them.
    ''' </summary>
    Private Function uiMstRegion_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        'Confrim
        ' * Yes   : Execute Save function to server, then return true if success, fasle if not
        ' * No    : return true, no save except criteria contraint
        ' * Cancel: no save and return false 

        'init
        Dim id As New Object
        Dim saveResult As Boolean
        Dim dataState As DataRowState
        Dim result As DialogResult
        Dim ft As uiBase.FormSaveResult

        uiMstRegion_ConfirmSaveBeforeMove = False

        If Not DgvMstRegion.CurrentCell Is Nothing Then

            'Checking if the datas has been changed
            Me.BindingContext(tbl_MstRegion_Temp).EndCurrentEdit()
            Dim RowChanges As DataTable = tbl_MstRegion_Temp.GetChanges

            If Not RowChanges Is Nothing Then

                'get message confirmation
                result = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case result
                    Case DialogResult.Yes
                        RaiseEvent FormBeforeSave(id)

                        'save datas
                        Try
                            'Saving Data Master 

                            If Not RowChanges Is Nothing Then
                                'Data has been changed; Add/Update/Delete row
                                dataState = tbl_MstRegion_Temp.Rows(0).RowState
                                ' The state is read before the save for the same reason as in
                                ' uiMstRegion_Save: it tells uiMstRegion_SaveMaster how to patch
                                ' the list table.
                                saveResult = uiMstRegion_SaveMaster(id, RowChanges, dataState)
                                If saveResult = False Then Throw New Exception("Cannot Save Master Data") 'stop code execution
                                tbl_MstRegion_Temp.AcceptChanges()

                            End If

                            ft = FormSaveResult.SaveSuccess
                            ' Set only after the save succeeded, so a failure goes to the Catch
                            ' with False still returned and the move is abandoned.
                            uiMstRegion_ConfirmSaveBeforeMove = True

                            If SHOW_SAVE_CONFIRMATION Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Catch xcp As Exception

                            ft = FormSaveResult.SaveError
                            MessageBox.Show(xcp.Message & vbNewLine & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End Try


                        RaiseEvent FormAfterSave(id, ft)

                    Case DialogResult.No
                        uiMstRegion_ConfirmSaveBeforeMove = True

                    Case DialogResult.Cancel
                        uiMstRegion_ConfirmSaveBeforeMove = False

                End Select

            Else
                uiMstRegion_ConfirmSaveBeforeMove = True
            End If
        End If

    End Function

#End Region

    Private Function uiMstRegion_FormError() As Boolean
        Try

        Catch exc As Exception
            MessageBox.Show(exc.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            uiMstRegion_FormError = True
            Exit Function
        End Try

        Return False
    End Function

#Region " Load "

    ''' <summary>
    ''' On load the layout is built, the grid is bound to the list table, the detail controls are
    ''' bound to the buffer and a blank record is started, so a new row is ready on the detail tab.
    ''' </summary>
    Private Sub uiMstRegion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim prmObj As New Collection

        If Not Browser Is Nothing Then
            prmObj = GetParameterCollection(Parameter)
        End If

        'init
        InitLayoutUI()

        'Format DGV
        DgvMstRegion.DataSource = Me.tbl_MstRegion

        'data stop
        If Not Browser Is Nothing And Me.Name = "MainControl" Or Browser Is Nothing And Not Application.ProductName = "TransBrowser" Then

        End If

        'Data binding
        BindingStop()
        ' The bindings are cleared just above, so this call cannot add a second binding to any
        ' control property.
        BindingStart()

        'Create new data
        uiMstRegion_NewData()

        ' The toolbar state matches the list tab, using the same values that
        ' ftabMain_SelectedIndexChanged sets for tab 0.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True
    End Sub

#End Region

#Region " Tab Page "
    ''' <summary>
    ''' Tab 0 is the list, where saving and deleting are disabled and loading and querying are
    ''' enabled; tab 1 is the detail and reverses them.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                ftabMain.TabPages(0).BackColor = Color.White
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.White


                ' Entering the detail tab reloads the grid's current row into the buffer,
                ' discarding any unsaved edits left there, or starts a blank record when the grid
                ' has no current row.
                If Not DgvMstRegion.CurrentRow Is Nothing Then
                    uiMstRegion_OpenRow(DgvMstRegion.CurrentRow.Index)
                Else
                    uiMstRegion_NewData()
                End If
        End Select
    End Sub

#End Region

#Region "DGV"
    ''' <summary>
    ''' Double-clicking a data cell opens that row by switching to the detail tab, whose change
    ''' handler loads it.
    ''' </summary>
    Private Sub DgvMstRegion_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstRegion.CellDoubleClick
        ' Header cells report an index of -1 and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not DgvMstRegion.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

#End Region

#End Region

End Class
