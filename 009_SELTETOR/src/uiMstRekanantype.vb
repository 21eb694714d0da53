' Maintains one master table through a two-tab form: the list tab shows every loaded row in a grid
' bound to tbl_MstRekanantype, and the data tab edits one row held in tbl_MstRekanantype_Temp,
' whose three columns are bound to text boxes. Loading fills the list through a stored procedure,
' and opening a row re-reads that row by id into the temp table. Saving sends the temp table's
' changes through insert or update procedures and merges the saved row back into the list.
' Deleting calls a delete procedure, then opens a neighbouring row. The uiBase toolbar overrides
' drive these steps, and moving between records on the data tab first offers to save pending
' edits.
Imports System.Data.OleDb
Imports SELTETOR.clsDataset
Imports SELTETOR.clsHandlerFormat

Public Class uiMstRekanantype
    Inherits uiBase

#Region " --- Class Members Declaration --- "

    ''' <summary>
    ''' Used as the caption of the form's message boxes.
    ''' </summary>
    Private Const mUiName As String = "MstRekanantype"

    ''' <summary>
    ''' Raised at fixed points of open, save, new and delete; the ByRef id lets a handler see, and
    ''' change, the id the operation works with.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)


    ''' <summary>
    ''' Mirrors whether the search panel is showing; btnQuery_Click keeps it in step with the panel.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the move routines on the data tab skip the save prompt and move at once.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

#End Region

#Region " --- Declaration Table --- "
    ''' <summary>
    ''' The full list behind the grid; the grid's row indexes are used to find rows in it through
    ''' their bound items.
    ''' </summary>
    Private tbl_MstRekanantype As DataTable = clsDataset.CreateTblMstRekanantype
    ''' <summary>
    ''' Holds the row being edited on the data tab; the text boxes bind to it, and save, delete and
    ''' move all read its Rows(0).
    ''' </summary>
    Private tbl_MstRekanantype_Temp As DataTable = clsDataset.CreateTblMstRekanantype
#End Region


#Region " --- Class Members Functions --- "

    ''' <summary>
    ''' Lays out the two tabs, the hidden search panel and the grid, then defines the grid's
    ''' columns.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        ' Anchor flags are distinct bits, so adding them equals Or: Bottom 2 + Top 1 + Right 8 +
        ' Left 4 gives 15, all four sides, and the tab control stretches with the form.
        ftabMain.Anchor = AnchorStyles.Bottom
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left


        ' The data tab starts grey because the list tab is selected first;
        ' ftabMain_SelectedIndexChanged swaps the two colours on each switch.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro


        PnlDfSearch.Dock = DockStyle.Top
        ' Stays hidden until btnQuery_Click toggles it.
        PnlDfSearch.Visible = False


        PnlDfMain.Dock = DockStyle.Fill
        DgvMstRekanantype.Dock = DockStyle.Fill

        ' Runs before Load sets the grid's DataSource, so the three fixed columns are in place
        ' when the list is bound.
        FormatDgvMstRekanantype(DgvMstRekanantype)
    End Function

    ''' <summary>
    ''' Must run before BindingStart on a control that is already bound, since adding a second Text
    ''' binding to the same control raises an exception.
    ''' </summary>
    Private Function BindingStop() As Boolean
        obj_Rekanantype_id.DataBindings.Clear()
        obj_Rekanantype_name.DataBindings.Clear()
        obj_Rekanantype_descr.DataBindings.Clear()


        Return True
    End Function

    ''' <summary>
    ''' Binds each box's Text to the temp table through the same currency manager that
    ''' EndCurrentEdit and AddNew use, so typed values land in the temp row.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Rekanantype_id.DataBindings.Add(New Binding("Text", tbl_MstRekanantype_Temp, _
                                                "rekanantype_id"))
        obj_Rekanantype_name.DataBindings.Add(New Binding("Text", tbl_MstRekanantype_Temp, _
                                                "rekanantype_name"))
        obj_Rekanantype_descr.DataBindings.Add(New Binding("Text", tbl_MstRekanantype_Temp, _
                                                "rekanantype_descr"))

        Return True
    End Function

    ''' <summary>
    ''' Prepares a blank record on the data tab. The row added here has state Added once an edit is
    ''' ended, so a later save inserts it rather than updating.
    ''' </summary>
    Private Function uiMstRekanantype_NewData() As Boolean
        RaiseEvent FormBeforeNew()

        ' Clearing first leaves the new row as the only row, so Rows(0) in save and delete code
        ' names it.
        tbl_MstRekanantype_Temp.Clear()
        Me.BindingContext(tbl_MstRekanantype_Temp).EndCurrentEdit()
        Try
            ' Until EndCurrentEdit commits it, the added row is not yet in Rows, so the table
            ' still counts zero rows; save and move prompts end the edit before calling
            ' GetChanges.
            Me.BindingContext(tbl_MstRekanantype_Temp).AddNew()
        Catch excpt As Exception
            MessageBox.Show(excpt.Source)
        End Try


    End Function

#Region " --- Data Loading Functions --- "
    ''' <summary>
    ''' Reloads the list by passing the select procedure and an empty criteria string to DataFill.
    ''' On error the message is shown and the list stays cleared.
    ''' </summary>
    Private Function uiMstRekanantype_Retrieve() As Boolean
        Dim Wheres As String = ""

        ' Clearing first makes a reload replace the list rather than add to it.
        tbl_MstRekanantype.Clear()
        Try
            DataFill(tbl_MstRekanantype, "ms_MstRekanantype_Select", Wheres, "")
        Catch exSQL As Exception
            MsgBox(exSQL.Message)
        End Try
    End Function
#End Region

#Region " --- Data Saving Routines --- "
    ''' <summary>
    ''' Saves the data tab's row. It commits the bound edit, takes the changed rows, hands them to
    ''' uiMstRekanantype_SaveMaster with the row state, and reports one of three results to
    ''' FormAfterSave and the user.
    ''' </summary>
    Private Function uiMstRekanantype_Save() As Boolean
        Dim result As FormSaveResult
        ' Starts as a fresh Object. FormBeforeSave sees this placeholder, and only on the changed
        ' path does it become the row's id before FormAfterSave.
        Dim SenderID As Object = New Object
        Dim MasterDataState As DataRowState

#Region " --- Saving State --- "
        '----------------------- Melakukan proses validasi terhadap inputan user -----------------------
        Dim Saveití As Integer = 0
        '-----------------------------------------------------------------------------------------------

#End Region

#Region " --- Data Master Saving --- "
        '----------------------------- Pre Saving Routine off Data Master ------------------------------
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(SenderID)
        Dim success As Boolean

        ' Pushes the value being typed, and a pending AddNew row, into the table; without it
        ' GetChanges could miss the last edit.
        Me.BindingContext(tbl_MstRekanantype_Temp).EndCurrentEdit()
        Dim tbl_MstRekanantype_Temp_Changes As DataTable
        ' GetChanges returns Nothing when no row is Added, Modified or Deleted, which selects the
        ' Nochanges branch.
        tbl_MstRekanantype_Temp_Changes = tbl_MstRekanantype_Temp.GetChanges
        '-----------------------------------------------------------------------------------------------
        If Not tbl_MstRekanantype_Temp_Changes Is Nothing Then

            Try
                ' Read before SaveMaster, which replaces the temp table's rows. Added makes
                ' SaveMaster append the row to the list; Modified makes it replace the list row at
                ' the current position.
                MasterDataState = tbl_MstRekanantype_Temp.Rows(0).RowState
                SenderID = tbl_MstRekanantype_Temp.Rows(0).Item("rekanantype_id")
                If Not tbl_MstRekanantype_Temp_Changes Is Nothing Then
                    success = uiMstRekanantype_SaveMaster(SenderID, tbl_MstRekanantype_Temp_Changes, MasterDataState)
                    ' Throwing sends a failed save into the Catch below, which records SaveError.
                    If Not success Then Throw New Exception("Error: Saving Master Data at Me.uiMstRekanantype_SaveMaster(tbl_MstRekanantype_Temp_Changes)")
                    ' Marks the temp rows unchanged, so the next save or move prompt finds no
                    ' changes.
                    tbl_MstRekanantype_Temp.AcceptChanges()
                End If

                result = FormSaveResult.SaveSuccess
                If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)


            Catch ex As Exception
                result = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        Else
            ' Reached when the bound row matches what was last opened or saved.
            result = FormSaveResult.Nochanges
            If True Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        '----------------------------- Post Saving Routine off Data Master -----------------------------
        RaiseEvent FormAfterSave(SenderID, result)
        Me.Cursor = Cursors.Arrow

#End Region

    End Function

    ''' <summary>
    ''' Writes the changed rows and folds the result into both tables. Each parameter names its
    ''' source column, so during Update the adapter fills it from that column of every row. Added
    ''' rows go through InsertCommand and Modified rows through UpdateCommand. No DeleteCommand is
    ''' set; deletes are sent by uiMstRekanantype_DeleteRow. Returns False after showing the error,
    ''' leaving both tables as they were.
    ''' </summary>
    Private Function uiMstRekanantype_SaveMaster(ByRef rekanantype_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean
        Dim dbConn As New OleDbConnection(DSN)

        Dim InsCommand As New OleDbCommand("ms_MstRekanantype_Insert", dbConn)
        InsCommand.CommandType = CommandType.StoredProcedure
        InsCommand.Parameters.Add(New OleDbParameter("@rekanantype_id", OleDbType.VarWChar, 6, "rekanantype_id"))
        InsCommand.Parameters.Add(New OleDbParameter("@rekanantype_name", OleDbType.VarWChar, 100, "rekanantype_name"))
        InsCommand.Parameters.Add(New OleDbParameter("@rekanantype_descr", OleDbType.VarWChar, 510, "rekanantype_descr"))

        Dim UpdCommand As New OleDbCommand("ms_MstRekanantype_Update", dbConn)
        UpdCommand.CommandType = CommandType.StoredProcedure
        UpdCommand.Parameters.Add(New OleDbParameter("@rekanantype_id", OleDbType.VarWChar, 6, "rekanantype_id"))
        UpdCommand.Parameters.Add(New OleDbParameter("@rekanantype_name", OleDbType.VarWChar, 100, "rekanantype_name"))
        UpdCommand.Parameters.Add(New OleDbParameter("@rekanantype_descr", OleDbType.VarWChar, 510, "rekanantype_descr"))

        Dim DataAdapter As New OleDbDataAdapter
        DataAdapter.UpdateCommand = UpdCommand
        DataAdapter.InsertCommand = InsCommand


        Try
            dbConn.Open()
            DataAdapter.Update(objTbl)
            ' Passes the stored id back through the ByRef argument, so the caller's SenderID names
            ' the saved row.
            rekanantype_id = objTbl.Rows(0).Item("rekanantype_id")
            ' The temp table is refilled from the saved copy, so the bound boxes show the row as
            ' it was sent.
            tbl_MstRekanantype_Temp.Clear()
            tbl_MstRekanantype_Temp.Merge(objTbl)

        Catch exOLE As OleDbException
            MessageBox.Show(exOLE.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            dbConn.Close()

        End Try

        ' Added: Merge appends the saved row to the list. Modified: the list row at the current
        ' binding position is removed first, then the saved copy is appended, so an edited row
        ' moves to the end. The position indexes the DefaultView, so the view is used to find the
        ' row.
        If MasterDataState = DataRowState.Added Then

            tbl_MstRekanantype.Merge(objTbl)

        ElseIf MasterDataState = DataRowState.Modified Then

            Dim position As Integer = Me.BindingContext(tbl_MstRekanantype).Position
            tbl_MstRekanantype.Rows.Remove(tbl_MstRekanantype.DefaultView(position).Row)

            tbl_MstRekanantype.Merge(objTbl)

        End If

        ' Setting Position to Count is clamped by the currency manager to Count - 1. With 5 rows
        ' it becomes 4, the last row, which is where Merge placed the saved row when the view is
        ' unsorted.
        Me.BindingContext(tbl_MstRekanantype).Position = Me.BindingContext(tbl_MstRekanantype).Count
        Return True
    End Function

#End Region

#Region " --- Printing Routines --- "

    Private Function uiMstRekanantype_Print() As Boolean

    End Function

#End Region

#Region " --- Data Delete Routines --- "
    ''' <summary>
    ''' Asks for confirmation and deletes the grid's current row. Both delete events receive a fresh
    ''' Object rather than the row's id.
    ''' </summary>
    Private Function uiMstRekanantype_Delete() As Boolean
        Dim Message As String = ""
        Dim SenderID As Object = New Object

        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(SenderID)
        Me.Cursor = Cursors.WaitCursor

        ' Nothing happens without a current grid row or while an unsaved new record is shown. The
        ' confirmation is asked only otherwise, but the Before/After delete events are raised either way.
        If Not DgvMstRekanantype.CurrentRow Is Nothing AndAlso Not (tbl_MstRekanantype_Temp.Rows.Count = 0 OrElse tbl_MstRekanantype_Temp.Rows(0).RowState = DataRowState.Added) Then

            ' Only a Yes answer reaches uiMstRekanantype_DeleteRow; No leaves everything
            ' unchanged.
            Message = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Message = vbYes Then
                Me.uiMstRekanantype_DeleteRow(DgvMstRekanantype.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(SenderID)
        Me.Cursor = Cursors.Arrow

    End Function

    'Fungsi berikut menghapus data current row pada DataBase 
    Private Function uiMstRekanantype_DeleteRow(ByVal rowIndex As Integer) As Boolean
        ' Runs the delete procedure for the grid row at rowIndex, then removes that row from the
        ' list and opens a neighbour on the data tab. If the procedure fails, the error is shown
        ' and neither table changes.
        Dim dbConn As New OleDbConnection(DSN)

        'Rekanantype Id pada row yang dimaksud
        Dim Rekanantype_id As String = DgvMstRekanantype.Rows(rowIndex).Cells("rekanantype_id").Value

        '---------------- Delete Query String ----------------
        Dim cmDelete As OleDbCommand = New OleDbCommand("ms_MstRekanantype_Delete", dbConn)
        cmDelete.CommandType = CommandType.StoredProcedure
        ' The procedure takes all three parameters; only the id carries a value, and the other two
        ' are sent as nulls.
        cmDelete.Parameters.Add(New OleDbParameter("@rekanantype_id", OleDbType.VarWChar, 6))
        cmDelete.Parameters("@rekanantype_id").Value = Rekanantype_id

        cmDelete.Parameters.Add(New OleDbParameter("@rekanantype_name", OleDbType.VarWChar, 100))
        cmDelete.Parameters("@rekanantype_name").Value = DBNull.Value

        cmDelete.Parameters.Add(New OleDbParameter("@rekanantype_descr", OleDbType.VarWChar, 510))
        cmDelete.Parameters("@rekanantype_descr").Value = DBNull.Value


        Dim newRowIndex As Integer
        ' Taken before the delete so the same DataRow can be removed later, whatever the grid
        ' indexes become in between.
        Dim delRow As DataRow = CType(DgvMstRekanantype.Rows(rowIndex).DataBoundItem, DataRowView).Row
        Try

            dbConn.Open()
            cmDelete.ExecuteNonQuery()

            ' The table row is taken from the grid row's bound item, so grid row order need not
            ' match table row order. OpenRow reads the id from the grid at the given index.
            ' It must run while that index still names the row to show. Example with 5 rows:
            ' deleting index 0 opens index 1, then removes index 0. Deleting index 2 removes it
            ' first, then opens index 2, which now holds the old row 3.
            If DgvMstRekanantype.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    newRowIndex = rowIndex + 1
                    uiMstRekanantype_OpenRow(newRowIndex)
                    tbl_MstRekanantype.Rows.Remove(delRow)
                Else
                    If rowIndex = DgvMstRekanantype.Rows.Count - 1 Then
                        ' Last-row case: with 5 rows, deleting index 4 opens index 3 while it
                        ' still holds the row before, then removes index 4.
                        newRowIndex = rowIndex - 1
                        uiMstRekanantype_OpenRow(newRowIndex)
                        tbl_MstRekanantype.Rows.Remove(delRow)
                    Else
                        tbl_MstRekanantype.Rows.Remove(delRow)
                        uiMstRekanantype_OpenRow(rowIndex)
                    End If
                End If
            Else
                ' Deleting the only row clears the temp table, so the data tab shows empty boxes
                ' and no row is opened.
                tbl_MstRekanantype_Temp.Clear()
                tbl_MstRekanantype.Rows.Remove(delRow)
            End If


        Catch exOLE As OleDbException
            MessageBox.Show(exOLE.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dbConn.Close()
        End Try


    End Function

#End Region

#Region " --- Data Open Routines --- "

#Region " --- General Table GridView - Event handler when User clicks on the selected cell --- "

    ''' <summary>
    ''' Loads the grid row at rowIndex into the temp table. The index must be a valid grid row,
    ''' since the id is read from its "rekanantype_id" cell. The connection is closed in Finally,
    ''' and load errors are shown here.
    ''' </summary>
    Private Function uiMstRekanantype_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim dbConn As New OleDbConnection(DSN)
        Dim rekanantype_id As String = DgvMstRekanantype.Rows(rowIndex).Cells("rekanantype_id").Value

        Me.Cursor = Cursors.WaitCursor
        ' The id goes by reference, so a handler's change would alter which id is loaded.
        RaiseEvent FormBeforeOpenRow(rekanantype_id)

        Try
            dbConn.Open()

            uiMstRekanantype_OpenRowMaster(rekanantype_id, dbConn)


        Catch ex As Exception

            MessageBox.Show(ex.Message, "MstRekanantype: uiMstRekanantype_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            dbConn.Close()

        End Try

        RaiseEvent FormAfterOpenRow(rekanantype_id)
        Me.Cursor = Cursors.Arrow
        Return True

    End Function

    ''' <summary>
    ''' Fills the temp table with the rows that match the id, using the same select procedure as
    ''' Retrieve with a criteria text. Errors are rethrown with this method's name for
    ''' uiMstRekanantype_OpenRow to show.
    ''' </summary>
    Private Function uiMstRekanantype_OpenRowMaster(ByVal rekanantype_id As String, _
                                    ByVal dbConn As OleDbConnection) As Boolean
        Dim cmSelect As New OleDbCommand("ms_MstRekanantype_Select", dbConn)

        cmSelect.Parameters.Add("@Criteria", OleDbType.VarChar)
        ' Single quotes in the id are doubled inside the criteria text: an id ab'c becomes
        ' rekanantype_id='ab''c'.
        cmSelect.Parameters("@Criteria").Value = String.Format("rekanantype_id='{0}'", Replace(rekanantype_id, "'", "''"))
        cmSelect.CommandType = CommandType.StoredProcedure
        Dim daMstRekanantype As New OleDbDataAdapter(cmSelect)

        tbl_MstRekanantype_Temp.Clear()
        Try
            ' The text boxes are unbound while the table is refilled, then bound again to the
            ' newly loaded row.
            BindingStop()
            daMstRekanantype.Fill(tbl_MstRekanantype_Temp)
            BindingStart()

        Catch excpt As Exception
            Throw New Exception("MstRekanantype: uiMstRekanantype_OpenRowMaster()" & vbCrLf & excpt.Message)
        End Try

    End Function

#End Region

#End Region

#Region " --- Move Record --- "
    ''' <summary>
    ''' The move routines share one pattern. On the data tab a move first offers to save unless
    ''' DATA_ISLOCKED is set; on the list tab it moves at once. Setting CurrentCell moves the grid's
    ''' current row, and RefreshPosition then reloads the data tab.
    ''' </summary>
    Private Function uiMstRekanantype_First() As Boolean
        Dim msg As String = "Data has been changed. " & vbCrLf & _
                            "Save data changes before move to first record ?"

        Dim currTabIndex As Integer
        currTabIndex = ftabMain.SelectedIndex
        Dim SaveConfirmation As Boolean
        If currTabIndex = 1 Then
            If DATA_ISLOCKED Then
                SaveConfirmation = True
            Else
                SaveConfirmation = uiMstRekanantype_ConfirmSaveBeforeMove(msg)
            End If

        Else
            SaveConfirmation = True
        End If

        If SaveConfirmation AndAlso DgvMstRekanantype.Rows.Count > 0 Then

            ' Column 1, row 0 makes the first grid row current.
            DgvMstRekanantype.CurrentCell = DgvMstRekanantype.Item(1, 0)

            uiMstRekanantype_RefreshPosition()
        End If
    End Function

    ''' <summary>
    ''' Moves up one grid row; at row 0 nothing moves. Example: current row 3 becomes row 2.
    ''' </summary>
    Private Function uiMstRekanantype_Prev() As Boolean

        Dim msg As String = "Data has been changed. " & vbCrLf & _
                            "Save data changes before move to previous record ?"

        Dim currTabIndex As Integer
        currTabIndex = ftabMain.SelectedIndex
        Dim SaveConfirmation As Boolean
        If currTabIndex = 1 Then
            If DATA_ISLOCKED Then
                SaveConfirmation = True
            Else
                SaveConfirmation = uiMstRekanantype_ConfirmSaveBeforeMove(msg)
            End If

        Else
            SaveConfirmation = True
        End If

        If SaveConfirmation AndAlso Not DgvMstRekanantype.CurrentCell Is Nothing Then
            If DgvMstRekanantype.CurrentCell.RowIndex > 0 Then
                DgvMstRekanantype.CurrentCell = DgvMstRekanantype.Item(1, DgvMstRekanantype.CurrentCell.RowIndex - 1)

                uiMstRekanantype_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Moves down one grid row until the last index, Rows.Count - 1. With 5 rows, row 4 stays put.
    ''' </summary>
    Private Function uiMstRekanantype_Next() As Boolean

        Dim msg As String = "Data has been changed. " & vbCrLf & _
                            "Save data changes before move to next record ?"

        Dim currTabIndex As Integer
        currTabIndex = ftabMain.SelectedIndex
        Dim SaveConfirmation As Boolean
        If currTabIndex = 1 Then
            If DATA_ISLOCKED Then
                SaveConfirmation = True
            Else
                SaveConfirmation = uiMstRekanantype_ConfirmSaveBeforeMove(msg)
            End If

        Else
            SaveConfirmation = True
        End If

        If SaveConfirmation AndAlso Not DgvMstRekanantype.CurrentCell Is Nothing Then
            If DgvMstRekanantype.CurrentCell.RowIndex < DgvMstRekanantype.Rows.Count - 1 Then

                DgvMstRekanantype.CurrentCell = DgvMstRekanantype.Item(1, DgvMstRekanantype.CurrentCell.RowIndex + 1)

                uiMstRekanantype_RefreshPosition()
            End If
        End If
    End Function

    ''' <summary>
    ''' Jumps to index Rows.Count - 1 when the grid has rows; its prompt uses the same text as the
    ''' next-record move.
    ''' </summary>
    Private Function uiMstRekanantype_Last() As Boolean

        Dim msg As String = "Data has been changed. " & vbCrLf & _
                           "Save data changes before move to next record ?"

        Dim currTabIndex As Integer
        currTabIndex = ftabMain.SelectedIndex
        Dim SaveConfirmation As Boolean
        If currTabIndex = 1 Then
            If DATA_ISLOCKED Then
                SaveConfirmation = True
            Else
                SaveConfirmation = uiMstRekanantype_ConfirmSaveBeforeMove(msg)
            End If

        Else
            SaveConfirmation = True
        End If

        If SaveConfirmation AndAlso DgvMstRekanantype.Rows.Count > 0 Then
            DgvMstRekanantype.CurrentCell = DgvMstRekanantype.Item(1, DgvMstRekanantype.Rows.Count - 1)

            uiMstRekanantype_RefreshPosition()
        End If
    End Function

    'Merefresh data pada form jika terjadi perubahan current row pada DataGridView
    'Fungsi ini digunakan pada Method MoveFirst, MoveLast, MoveNext, dan MovePrev
    Private Function uiMstRekanantype_RefreshPosition() As Boolean
        Dim tabIndex As Integer = ftabMain.SelectedIndex
        If tabIndex = 1 Then
            ' Reloads the temp table only on the data tab. On the list tab the row is loaded
            ' later, when switching tabs opens the current row.
            uiMstRekanantype_OpenRow(DgvMstRekanantype.CurrentRow.Index)
        End If

    End Function

    ''' <summary>
    ''' Decides whether a move may go ahead. With no pending changes it returns True without asking.
    ''' Yes saves the same way as uiMstRekanantype_Save and allows the move only when the save
    ''' succeeds. No allows the move, and the edits are then lost when the next row is opened.
    ''' Cancel blocks it. With no current cell, it returns False.
    ''' </summary>
    Private Function uiMstRekanantype_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        '----------------------- Melakukan proses validasi terhadap inputan user -----------------------
        Dim Saveití As Integer = 0
        Dim MasterDataState As DataRowState
        '-----------------------------------------------------------------------------------------------


#Region " --- Saving State --- "
        Dim ConfirmSaveBeforeMove As Boolean = False


        Dim SenderID As Object = New Object
        Dim ConfirmationResult As DialogResult
        If Not DgvMstRekanantype.CurrentCell Is Nothing Then
            Me.BindingContext(tbl_MstRekanantype_Temp).EndCurrentEdit()
            Dim tbl_MstRekanantype_Temp_Changes As DataTable
            tbl_MstRekanantype_Temp_Changes = tbl_MstRekanantype_Temp.GetChanges
            If Not tbl_MstRekanantype_Temp_Changes Is Nothing Then
                ConfirmationResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case ConfirmationResult

                    Case DialogResult.Yes

                        RaiseEvent FormBeforeSave(SenderID)

                        Dim result As FormSaveResult
                        Dim success As Boolean

                        Try
                            If Not tbl_MstRekanantype_Temp_Changes Is Nothing Then
                                MasterDataState = tbl_MstRekanantype_Temp.Rows(0).RowState
                                ' SenderID goes by reference, so after a successful save it holds
                                ' the saved id for FormAfterSave.
                                success = uiMstRekanantype_SaveMaster(SenderID, tbl_MstRekanantype_Temp_Changes, MasterDataState)
                                If Not success Then Throw New Exception("Cannot Save Master Data")
                                tbl_MstRekanantype_Temp.AcceptChanges()

                            End If


                            result = FormSaveResult.SaveSuccess
                            ' Set only after the save and AcceptChanges succeed, so a failed save
                            ' keeps the record in place.
                            ConfirmSaveBeforeMove = True
                            If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Catch ex As Exception
                            result = FormSaveResult.SaveError
                            MessageBox.Show(ex.Message & vbCrLf & "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                        RaiseEvent FormAfterSave(SenderID, result)


                    Case DialogResult.No

                        ' The unsaved edits remain in the temp table only until
                        ' uiMstRekanantype_OpenRow clears it for the next row.
                        ConfirmSaveBeforeMove = True

                    Case DialogResult.Cancel

                        ConfirmSaveBeforeMove = False

                End Select


                Return ConfirmSaveBeforeMove
            Else
                ConfirmSaveBeforeMove = True
                Return ConfirmSaveBeforeMove

            End If
        End If
#End Region

    End Function
#End Region

#Region " --- Miscelaneous Function --- "

    ''' <summary>
    ''' Defines the grid's three columns. Each column's Name equals its table column, which lets
    ''' OpenRow and DeleteRow read Cells("rekanantype_id"). DataPropertyName binds each column to
    ''' its field.
    ''' </summary>
    Private Function FormatDgvMstRekanantype(ByRef objDgv As DataGridView) As Boolean
        Dim dgvColrekanantype_id As New DataGridViewTextBoxColumn
        Dim dgvColrekanantype_name As New DataGridViewTextBoxColumn

        Dim dgvColrekanantype_descr As New DataGridViewTextBoxColumn


        dgvColrekanantype_id.Name = "rekanantype_id"
        dgvColrekanantype_id.HeaderText = "ID"
        dgvColrekanantype_id.DataPropertyName = "rekanantype_id"
        dgvColrekanantype_id.Width = 100
        dgvColrekanantype_id.Visible = True
        dgvColrekanantype_id.ReadOnly = False

        dgvColrekanantype_name.Name = "rekanantype_name"
        dgvColrekanantype_name.HeaderText = "Nama"
        dgvColrekanantype_name.DataPropertyName = "rekanantype_name"
        dgvColrekanantype_name.Width = 100
        dgvColrekanantype_name.Visible = True
        dgvColrekanantype_name.ReadOnly = False


        dgvColrekanantype_descr.Name = "rekanantype_descr"
        dgvColrekanantype_descr.HeaderText = "Descr"
        dgvColrekanantype_descr.DataPropertyName = "rekanantype_descr"
        dgvColrekanantype_descr.Width = 100
        dgvColrekanantype_descr.Visible = True
        dgvColrekanantype_descr.ReadOnly = False


        objDgv.Columns.Clear()


        objDgv.Columns.AddRange(New DataGridViewColumn() {dgvColrekanantype_id, _
                                                          dgvColrekanantype_name, _
                                                          dgvColrekanantype_descr})

        'Setting Property DgvMstRekanantype
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' The grid-wide ReadOnly overrides the per-column False settings, so edits are made only
        ' on the data tab.
        objDgv.ReadOnly = True
        ' Full-row selection keeps CurrentRow on the clicked row for opening and deleting.
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function


    ''' <summary>
    ''' btnSave_Click saves only when this returns False; a True, reached through the Catch, makes
    ''' it return before saving.
    ''' </summary>
    Private Function uiMstRekanantype_FormError() As Boolean
        Try


            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
    End Function

#End Region

#End Region

#Region " --- Class Constructor and Destructor --- "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub


#End Region

#Region " --- Class Events --- "

    ''' <summary>
    ''' Sets up the form on the list tab. Layout comes first so the columns exist before the grid is
    ''' bound. The boxes are then bound, and a blank new row is prepared for the data tab.
    ''' </summary>
    Private Sub uiMstRekanantype_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim selectedParams As New Collection

        If Not IsNothing(Browser) Then
            selectedParams = GetParameterCollection(Parameter)
        End If

        InitLayoutUI()


        ' The grid stays empty until the Load button fills the list.
        DgvMstRekanantype.DataSource = tbl_MstRekanantype

        BindingStop()
        BindingStart()

        ' Leaves a blank Added row, so a save made before any row is opened inserts a new record.
        Me.uiMstRekanantype_NewData()


        ' These button states match the list tab, which is selected at start.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False


        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True
    End Sub

    ''' <summary>
    ''' Enables Save and Delete only on the data tab and Load and Query only on the list tab.
    ''' Entering the data tab opens the grid's current row, or a blank new row when there is none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Dim index As Integer = ftabMain.SelectedIndex

        Select Case index

            Case 0 'Tab List Selected

                tbtnSave.Enabled = False
                tbtnDel.Enabled = False


                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True


                Me.ftabMain.TabPages(0).BackColor = Color.White
                Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro


            Case 1 'Tab Data Selected

                tbtnSave.Enabled = True
                tbtnDel.Enabled = True

                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False

                Me.ftabMain.TabPages(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages(1).BackColor = Color.White

                If Not DgvMstRekanantype.CurrentRow Is Nothing Then
                    uiMstRekanantype_OpenRow(DgvMstRekanantype.CurrentRow.Index)
                Else
                    uiMstRekanantype_NewData()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' A header double-click has index -1 and is ignored. Otherwise the data tab is selected, and
    ''' the tab-change handler opens the current row.
    ''' </summary>
    Private Sub DgvMstRekanantype_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstRekanantype.CellDoubleClick
        Dim colIndex As Integer = e.ColumnIndex
        Dim rowIndex As Integer = e.RowIndex

        If colIndex < 0 Or rowIndex < 0 Then
        Else
            If Not DgvMstRekanantype.CurrentRow Is Nothing Then
                ftabMain.SelectedIndex = 1
            End If
        End If
    End Sub

#Region " --- Toolbar Events --- "
    ''' <summary>
    ''' Each click flips the search panel's visibility and keeps FILTER_QUERY_MODE and the button's
    ''' check state in step with it.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        'Panel Top Filter 
        PnlDfSearch.Visible = Not PnlDfSearch.Visible

        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked

        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' From the list tab, switching tabs first opens the current row, and NewData then replaces it
    ''' with a blank row.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If Me.ftabMain.SelectedIndex = 0 Then

            Me.ftabMain.SelectedIndex = 1 'Active Data Tab
        End If
        Me.uiMstRekanantype_NewData()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads only the list; the data tab's row is left as it was.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstRekanantype_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' uiMstRekanantype_FormError runs first, and a True result skips the save.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If Me.uiMstRekanantype_FormError Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor
        Me.uiMstRekanantype_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstRekanantype_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstRekanantype_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' Each navigation button wraps its move routine in a wait cursor and then runs the base
    ''' handler.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstRekanantype_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstRekanantype_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstRekanantype_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.uiMstRekanantype_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region


#End Region

End Class
