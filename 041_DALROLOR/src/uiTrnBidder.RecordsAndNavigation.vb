' Drives a master-detail vendor proposal screen. One master record lives in tbl_TrnBidder_Temp,
' its lines in tbl_TrnBidderdetil and its approvals in tbl_TrnBidderapproval, all loaded and saved
' through wsDataset. Opening a record raises FormBeforeOpenRow, loads master, detail and approval
' in that order, then raises FormAfterOpenRow, whose handler totals the lines and locks or unlocks
' editing. Saving gathers the changed rows of both tables into one DataSet, stamps new lines with
' the master's bidder_id, sends the set with UserName and merges the returned tables back. The
' First, Prev, Next and Last commands move DgvTrnBidder's current row; when the second main tab is
' shown they first offer to save pending edits and then reload the record.
Partial Public Class uiTrnBidder
    Inherits uiBase

#Region "BASE PROC"

#Region "1. Form Data Proc"
#Region "1.1. Save"
    ''' <summary>
    ''' Sends the pending changes of the master and detail tables as one DataSet through
    ''' wsDataset.uiTrnBidder_Save. On success it rebuilds both local tables from the tables read
    ''' back out of that DataSet. FormBeforeSave and FormAfterSave bracket the attempt on every
    ''' path, and FormAfterSave receives SaveSuccess, SaveError or Nochanges.
    ''' </summary>
    Private Function uiTrnBidder_Save() As Boolean
        Dim myId As Object = New Object
        Dim myResult As FormSaveResult
        Dim myRowState As DataRowState
        Dim dsCud As DataSet
        Dim rowIndex As Integer = 0                                            'Start variable for Cursor Row Loop
        Dim dtCheck As DataTable
        Dim dtCheck_detil As DataTable

        Dim ReturnSuccess As Boolean
        Dim ReturnError As Exception

        dsCud = New DataSet

        Me.Cursor = Cursors.WaitCursor                                          'Open Cursor Condition as Wait Condition

        RaiseEvent FormBeforeSave(myId)                                         'Execute Delegate BeforeSave

        ' Values typed into bound controls stay in the binding layer until EndCurrentEdit, so
        ' calling GetChanges first would miss the field still being edited.
        BindingContext(tbl_TrnBidder_Temp).EndCurrentEdit()                     'Ensure that any changes take can be work on Temporary Table
        ' GetChanges returns Nothing when the table has no added, modified or deleted rows, and
        ' that Nothing is the no-change signal tested below.
        dtCheck = tbl_TrnBidder_Temp.GetChanges                                 '----------------------------------------------------------------------------------

        ' The grid commits its open cell first and the currency manager then commits the row, so a
        ' half-typed detail cell is counted among the changes.
        DgvTrnBidderdetil.EndEdit()                                             'Ensure that any changes take can be work on Temporary Table
        BindingContext(tbl_TrnBidderdetil).EndCurrentEdit()                     '----------------------------------------------------------------------------------
        dtCheck_detil = tbl_TrnBidderdetil.GetChanges

        ' A change in either table is enough to save; only when both are Nothing does the Else
        ' branch report Nochanges without calling the service.
        If dtCheck IsNot Nothing Or dtCheck_detil IsNot Nothing Then

            Try

                ' Row 0 is taken as the single master record, so an empty master table raises here
                ' and is reported through the Catch as a failed save.
                myRowState = tbl_TrnBidder_Temp.Rows(0).RowState                             '   To Distinguish given data has been Added, Modified Beforehand
                myId = tbl_TrnBidder_Temp.Rows(0).Item("bidder_id")
                '--------------------------------------MASTER-------------------------------------------
                'To Save
                If Not dtCheck Is Nothing Then
                    dsCud.Tables.Add(dtCheck)
                    ' The table is named so that the merge-back below, which looks up dsCud's
                    ' tables by name, can find it.
                    dsCud.Tables(dsCud.Tables.Count - 1).TableName = "tbl_TrnBidder_Temp"
                End If
                '--------------------------------------DETIL-------------------------------------------
                If Not dtCheck_detil Is Nothing Then
                    ' Added detail lines receive the master's bidder_id here; GetChanges is then
                    ' called again because the earlier copy was taken before these ids were
                    ' written.
                    For rowIndex = 0 To tbl_TrnBidderdetil.Rows.Count - 1
                        If tbl_TrnBidderdetil.Rows(rowIndex).RowState = DataRowState.Added Then
                            tbl_TrnBidderdetil.Rows(rowIndex).Item("bidder_id") = myId
                        End If
                    Next
                    dtCheck_detil = tbl_TrnBidderdetil.GetChanges
                    dsCud.Tables.Add(dtCheck_detil)
                    dsCud.Tables(dsCud.Tables.Count - 1).TableName = "tbl_TrnBidderdetil"
                End If

                ' The tables merged back afterwards are read from dsCud after this call, and a
                ' False result is turned into an exception so it takes the same error path as a
                ' thrown one.
                ReturnSuccess = wsDataset.uiTrnBidder_Save(myId, dsCud, UserName)
                If Not ReturnSuccess Then Throw New Exception("Cannot Save Data")

                '--------------------------------------MASTER-------------------------------------------
                'To Save
                If Not dtCheck Is Nothing Then
                    ' Clear, Merge and AcceptChanges leave the master table holding only the saved
                    ' rows, all Unchanged, so GetChanges returns Nothing until the next edit.
                    tbl_TrnBidder_Temp.Clear()
                    tbl_TrnBidder_Temp.Merge(dsCud.Tables("tbl_TrnBidder_Temp"))
                    tbl_TrnBidder_Temp.AcceptChanges()
                End If
                '--------------------------------------DETIL-------------------------------------------
                'To Save
                If Not dtCheck_detil Is Nothing Then
                    ' The same rebuild for the lines; AcceptChanges also drops merged rows that
                    ' were in the Deleted state, so removed lines disappear from the grid.
                    tbl_TrnBidderdetil.Clear()
                    tbl_TrnBidderdetil.Merge(dsCud.Tables("tbl_TrnBidderdetil"))
                    tbl_TrnBidderdetil.AcceptChanges()
                End If
                '--------------------------------------------------------------------------------------

                myResult = FormSaveResult.SaveSuccess
                MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch Exception As Exception
                ' When the failure comes before the merge-back, the local tables keep their
                ' pending changes, so saving again resends them.
                myResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & Exception.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
            End Try
        Else
            ' Nothing was changed, so the service is not called and FormAfterSave is raised with
            ' Nochanges.
            myResult = FormSaveResult.Nochanges
            MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised on every path; the handler in this class reloads the approval grid from
        ' obj_Bidder_id.
        RaiseEvent FormAfterSave(myId, myResult)                                'After Save Delegate

        Me.Cursor = Cursors.Arrow                                               'Retrieve Arrow Mouse Condition

    End Function
#End Region

#Region "1.2. Print"
    Private Function uiTrnBidder_Print() As Boolean

    End Function
#End Region

#Region "1.3. Delete"
    ''' <summary>
    ''' Asks for confirmation and deletes the grid's current record through uiTrnBidder_DeleteRow.
    ''' With no current row nothing is deleted, yet FormBeforeDelete and FormAfterDelete are still
    ''' raised. Both events receive a new empty Object rather than the record's key.
    ''' </summary>
    Private Function uiTrnBidder_Delete() As Boolean
        Dim myId As Object = New Object
        Dim myAnswer As String = ""

        Me.Cursor = Cursors.WaitCursor                                          'Open Cursor Condition as Wait Condition

        RaiseEvent FormBeforeDelete(myId)                                       'Execute Before Delete Delegate


        Me.Cursor = Cursors.WaitCursor                                          'Open Cursor Condition as Wait Condition

        If DgvTrnBidder.CurrentRow IsNot Nothing Then
            myAnswer = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' MessageBox.Show returns a DialogResult, which is held in a String and compared back
            ' with DialogResult.Yes through Visual Basic's implicit conversion.
            If myAnswer = DialogResult.Yes Then uiTrnBidder_DeleteRow(DgvTrnBidder.CurrentRow.Index)
        End If

        RaiseEvent FormAfterDelete(myId)                                        'Execute After Delete Delegate

        Me.Cursor = Cursors.Arrow                                               'Retrieve Arrow Mouse Condition
    End Function

    ''' <summary>
    ''' Deletes the bidder in grid row rowIndex on the server, then removes it from tbl_TrnBidder
    ''' and opens a neighbouring record. The grid index is also used as an index into
    ''' tbl_TrnBidder.DefaultView, so the grid must show that view in the same order.
    ''' </summary>
    Private Function uiTrnBidder_DeleteRow(ByVal rowIndex As Integer) As Boolean
        Dim myId As String = DgvTrnBidder.Rows(rowIndex).Cells("bidder_id").Value
        Dim myRowMove = 0
        Dim myAnswer As String

        Try
            ' A failed server delete throws before any local row is removed, so the grid still
            ' lists the record.
            wsDataset.uiTrnBidder_DeleteRow(myId, UserName)

            ' Example with three rows: deleting row 0 opens row 1 and then removes row 0; deleting
            ' row 2 opens row 1; deleting row 1 removes it first, so the old row 2 slides to index
            ' 1 and is the one opened.
            If DgvTrnBidder.Rows.Count > 1 Then
                If rowIndex = 0 Then
                    ' The neighbour is opened before the removal because uiTrnBidder_OpenRow reads
                    ' bidder_id from the grid row at that index while it still holds the intended
                    ' record.
                    myRowMove = rowIndex + 1
                    uiTrnBidder_OpenRow(myRowMove)
                    tbl_TrnBidder.Rows.Remove(tbl_TrnBidder.DefaultView(rowIndex).Row)
                ElseIf rowIndex = DgvTrnBidder.Rows.Count - 1 Then
                    myRowMove = rowIndex - 1
                    uiTrnBidder_OpenRow(myRowMove)
                    tbl_TrnBidder.Rows.Remove(tbl_TrnBidder.DefaultView(rowIndex).Row)
                Else
                    ' For a middle row the removal comes first, so rowIndex then points at the
                    ' record that followed.
                    tbl_TrnBidder.Rows.Remove(tbl_TrnBidder.DefaultView(rowIndex).Row)
                    uiTrnBidder_OpenRow(rowIndex)
                End If
            Else                                                                          '---------Delete row when Last one
                ' With only one row there is no neighbour to open, so the master record is cleared
                ' from the form instead.
                tbl_TrnBidder_Temp.Clear()
                tbl_TrnBidder.Rows.Remove(tbl_TrnBidder.DefaultView(rowIndex).Row)
            End If

        Catch Ex As OleDb.OleDbException
            ' Errors are reported here and not passed on to uiTrnBidder_Delete.
            MessageBox.Show(Ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch Exception As Exception
            MessageBox.Show(Exception.Message)
        Finally
        End Try
    End Function

#End Region

#Region "1.4. Open Proc"
    ''' <summary>
    ''' Loads the record in grid row rowIndex into the form, showing the loading indicator
    ''' meanwhile. Each Open helper rethrows its error under its own name, so the first failure
    ''' stops the later loads and is shown once here. FormAfterOpenRow is still raised and True is
    ''' returned either way.
    ''' </summary>
    Friend Function uiTrnBidder_OpenRow(ByVal rowIndex As Integer) As Boolean
        ' The key comes from the grid cell, not from tbl_TrnBidder, so rowIndex must be a valid
        ' grid row.
        Dim myId As String = DgvTrnBidder.Rows(rowIndex).Cells("bidder_id").Value

        Me.Cursor = Cursors.WaitCursor                                          'Open Cursor Condition as Wait Condition

        RaiseEvent FormBeforeOpenRow(myId)                              'Execute Before Open Row

        fLoadingIndicator.Show()
        Try
            uiTrnBidder_OpenRowMaster(myId)
            uiTrnBidder_OpenRowDetil(myId)
            uiTrnBidder_OpenRowApproval(myId)                                                  '*   Can be Customized
        Catch Ex As Exception
            MessageBox.Show(Ex.Message, "Vendor Proposal: uiTrnBidder_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Hidden in Finally so the indicator closes even when a load fails.
            fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(myId)                               'Execute After Open Row

        Me.Cursor = Cursors.Arrow                                               'Retrieve Arrow Mouse Condition

        Return True
    End Function

    ''' <summary>
    ''' Replaces the contents of tbl_TrnBidder_Temp with the master row fetched for bidder_id. The
    ''' service fills a fresh DataSet, and only its table named tbl_TrnBidder_Temp is merged in.
    ''' </summary>
    Private Function uiTrnBidder_OpenRowMaster(ByVal bidder_id As String) As Boolean
        Dim tbl As New DataSet                                                 'Temp Variable for Accept Row

        tbl_TrnBidder_Temp.Clear()                                                         '----To Clear Old Record
        fLoadingIndicator.SetMessage("Loading Open Data Master")
        fLoadingIndicator.Refresh()

        Try
            ' The controls are bound to the emptied table first, so the record's values reach them
            ' through the bindings' formatting (Mono formats no value pushed while a binding is added).
            BindingStop()
            wsDataset.uiTrnBidder_OpenRowMaster(tbl, bidder_id)                    '----To Open New Data that has been Selected
            BindingStart()                                                        '----To Begin Binding Property
            ' Merging rather than assigning the fetched table keeps the table instance that the
            ' controls are bound to.
            tbl_TrnBidder_Temp.Merge(tbl.Tables("tbl_TrnBidder_Temp"))
        Catch Exception As Exception
            ' The inner message is kept under the method name, and uiTrnBidder_OpenRow shows it.
            Throw New Exception("Vendor Proposal: uiTrnBidder_OpenRowMaster()" & vbCrLf & Exception.Message)
        End Try

    End Function

    ''' <summary>
    ''' Refills tbl_TrnBidderdetil with the proposal's lines and binds the detail grid to it,
    ''' keeping the screen's own table and column settings.
    ''' </summary>
    Private Function uiTrnBidder_OpenRowDetil(ByVal bidder_id As String) As Boolean
        Dim tbl As New DataSet

        tbl_TrnBidderdetil.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Detil")
        fLoadingIndicator.Refresh()
        Try
            wsDataset.uiTrnBidder_OpenRowDetil(tbl, bidder_id)
            ' Merged into the screen's own table, numbered as uiTrnBidder_NewData numbers it, so its defaults stay
            ' and an added line gets the number after the proposal's last one.
            tbl_TrnBidderdetil.Columns("bidderdetil_line").DefaultValue = DBNull.Value
            tbl_TrnBidderdetil.Columns("bidderdetil_line").AutoIncrement = True
            tbl_TrnBidderdetil.Columns("bidderdetil_line").AutoIncrementSeed = 10
            tbl_TrnBidderdetil.Columns("bidderdetil_line").AutoIncrementStep = 10
            tbl_TrnBidderdetil.Merge(tbl.Tables("tbl_TrnBidderdetil"))
            ' Pointing the grid at the same table again re-binds it after the Clear and Merge.
            DgvTrnBidderdetil.DataSource = tbl_TrnBidderdetil
        Catch Exception As Exception
            Throw New Exception("Vendor Proposal: uiTrnBidder_OpenRowDetil()" & vbCrLf & Exception.Message)
        End Try
    End Function

    ''' <summary>
    ''' Unlike master and detail, the fetched table replaces the tbl_TrnBidderapproval variable
    ''' instead of being merged into it. The grid is therefore re-pointed at the new object straight
    ''' away. FormAfterSave also calls this, passing the id shown in obj_Bidder_id.
    ''' </summary>
    Private Function uiTrnBidder_OpenRowApproval(ByVal bidder_id As String) As Boolean
        Dim tbl As New DataSet

        tbl_TrnBidderapproval.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Approval")
        fLoadingIndicator.Refresh()

        Try
            wsDataset.uiTrnBidder_OpenRowApproval(tbl, bidder_id)
            tbl_TrnBidderapproval = tbl.Tables("tbl_TrnBidderapproval")
            DgvTrnBidderapproval.DataSource = tbl_TrnBidderapproval
        Catch Exception As Exception
            Throw New Exception("Vendor Proposal: uiTrnBidder_OpenRowApproval()" & vbCrLf & Exception.Message)
        End Try

    End Function
#End Region

#End Region

#Region "2. Form Detil Proc"
#Region "2.1 Row Add"
    ''' <summary>
    ''' Adds a detail line only while the detail tab page is selected; on other tabs nothing
    ''' happens. The new row takes its bidderdetil_line from the auto-increment set when the record
    ''' was opened, and its bidder_id at save time.
    ''' </summary>
    Private Function uiTrnBidder_RowDetilAdd() As Boolean
        Dim myTabName As String = ftabDataDetil.SelectedTab.Name

        If myTabName = "ftabDataDetil_Detil" Then
            BindingContext(tbl_TrnBidderdetil).AddNew()
        End If
    End Function

#End Region

#Region "2.2 Delete"
    ''' <summary>
    ''' Removes the detail grid's current line and skips the grid's new-row placeholder. Removing a
    ''' bound row deletes it from tbl_TrnBidderdetil, where an existing line stays as a Deleted row
    ''' that the next save sends.
    ''' </summary>
    Private Function uiTrnBidder_RowDetilDelete() As Boolean

        Dim myCell As DataGridViewCell
        Try
            ' With no selected cell, indexing SelectedCells throws, and the method leaves without
            ' deleting.
            myCell = Me.DgvTrnBidderdetil.SelectedCells(0)
        Catch ex As Exception
            Exit Function
        End Try

        If DgvTrnBidderdetil.CurrentRow IsNot Nothing Then
            If Not DgvTrnBidderdetil.CurrentRow.IsNewRow Then
                DgvTrnBidderdetil.Rows.Remove(DgvTrnBidderdetil.CurrentRow)
            End If
        End If

    End Function
#End Region
#End Region

#Region "3. Form Command Control Proc"
#Region "3.1 First"
    ''' <summary>
    ''' Moves to the first grid row. On the second main tab the move first goes through
    ''' uiTrnBidder_ConfirmSaveBeforeMove unless DATA_ISLOCKED is set, and a False answer keeps the
    ''' current record. On other tabs the move is unconditional.
    ''' </summary>
    Private Function uiTrnBidder_First() As Boolean
        Dim myMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim mySelected As Integer = ftabMain.SelectedIndex
        Dim myChanges As Boolean

        ' With an empty list there is nowhere to move, so neither the prompt nor a reload happens.
        If DgvTrnBidder.Rows.Count <= 0 Then Exit Function

        '   data tab page always move to detail after click. always open data first then move
        If mySelected = 1 Then
            If DATA_ISLOCKED Then
                myChanges = True
            Else
                myChanges = uiTrnBidder_ConfirmSaveBeforeMove(myMessage)
            End If
        Else
            myChanges = True
        End If

        If myChanges Then
            DgvTrnBidder.CurrentCell = DgvTrnBidder.Item(1, 0)
            ' Setting CurrentCell only moves the selection; the reload happens here, and only on
            ' the second tab.
            uiTrnBidder_RefreshPosition()
        End If
    End Function
#End Region
#Region "3.2 Prev"
    ''' <summary>
    ''' Uses the same confirmation as uiTrnBidder_First, then steps one row up.
    ''' </summary>
    Private Function uiTrnBidder_Prev() As Boolean
        Dim myMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        Dim mySelected As Integer = ftabMain.SelectedIndex
        Dim myChanges As Boolean

        If DgvTrnBidder.Rows.Count <= 0 Then Exit Function

        '   data tab page always move to detail after click. always open data first then move.
        If mySelected = 1 Then
            If DATA_ISLOCKED Then
                myChanges = True
            Else
                myChanges = uiTrnBidder_ConfirmSaveBeforeMove(myMessage)
            End If
        Else
            myChanges = True
        End If

        If myChanges Then
            ' From row 3 the move goes to row 2; on row 0 nothing moves and nothing is reloaded,
            ' even after a save was offered.
            If DgvTrnBidder.CurrentCell.RowIndex > 0 Then
                DgvTrnBidder.CurrentCell = DgvTrnBidder.Item(1, DgvTrnBidder.CurrentCell.RowIndex - 1)
                uiTrnBidder_RefreshPosition()
            End If
        End If
    End Function
#End Region
#Region "3.3 Next"
    ''' <summary>
    ''' Uses the same confirmation as uiTrnBidder_First, then steps one row down.
    ''' </summary>
    Private Function uiTrnBidder_Next() As Boolean
        Dim myMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim mySelected As Integer = ftabMain.SelectedIndex
        Dim myChanges As Boolean

        If DgvTrnBidder.Rows.Count <= 0 Then Exit Function

        '   data tab page always move to detail after click. always open data first then move
        If mySelected = 1 Then
            If DATA_ISLOCKED Then
                myChanges = True
            Else
                myChanges = uiTrnBidder_ConfirmSaveBeforeMove(myMessage)
            End If
        Else
            myChanges = True
        End If

        If myChanges Then
            ' With 5 rows the indexes run 0 to 4, so a move is made only from rows 0 to 3.
            If DgvTrnBidder.CurrentCell.RowIndex < DgvTrnBidder.Rows.Count - 1 Then
                DgvTrnBidder.CurrentCell = DgvTrnBidder.Item(1, DgvTrnBidder.CurrentCell.RowIndex + 1)
                uiTrnBidder_RefreshPosition()
            End If
        End If
    End Function
#End Region
#Region "3.4 Last"
    ''' <summary>
    ''' Uses the same confirmation as uiTrnBidder_First, then jumps to the final grid row.
    ''' </summary>
    Private Function uiTrnBidder_Last() As Boolean
        Dim myMessage As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim mySelected As Integer = ftabMain.SelectedIndex
        Dim myChanges As Boolean

        If DgvTrnBidder.Rows.Count <= 0 Then Exit Function

        '   data tab page always move to detail after click. always open data first then move
        If mySelected = 1 Then
            If DATA_ISLOCKED Then
                myChanges = True
            Else
                myChanges = uiTrnBidder_ConfirmSaveBeforeMove(myMessage)
            End If
        Else
            myChanges = True
        End If

        If myChanges Then
            DgvTrnBidder.CurrentCell = DgvTrnBidder.Item(1, DgvTrnBidder.Rows.Count - 1)
            uiTrnBidder_RefreshPosition()
        End If
    End Function
#End Region

#Region "3.5 Refresh Position"
    ''' <summary>
    ''' Reloads the form from the grid's current row only when the second main tab is shown; on
    ''' other tabs a move just changes the selection.
    ''' </summary>
    Private Function uiTrnBidder_RefreshPosition() As Boolean
        Dim mySelected As Integer = ftabMain.SelectedIndex

        If mySelected = 1 Then
            '---------------------------------------------------------------------------------------------------------*When Details Page is active when move one step
            uiTrnBidder_OpenRow(DgvTrnBidder.CurrentRow.Index)
        End If

    End Function

#End Region

#Region "3.6 Move Confirmation "
    ''' <summary>
    ''' Decides whether a record move may go ahead. It returns True at once when the record is
    ''' locked or nothing differs from the loaded state. Otherwise it asks Yes/No/Cancel: Yes saves
    ''' the way uiTrnBidder_Save does and returns True only if the save succeeds, No returns True
    ''' without saving, and Cancel returns False.
    ''' </summary>
    Private Function uiTrnBidder_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        ' obj_Bidder_islocked may be Nothing, so it is checked before its Checked state is read.
        If obj_Bidder_islocked IsNot Nothing Then
            If obj_Bidder_islocked.Checked = True Then
                Return True
            End If
        End If

        Dim myId As Object = New Object
        Dim rowIndex As Integer = 0                                            'Start variable for Cursor Row Loop
        Dim myRowState As DataRowState
        Dim myReturn As Boolean = True                                          'Set Default Return Condition will be true
        Dim myNeedtoSave As Boolean = False                                     'Set Default Need to Save Condition will be false
        Dim dsCud As DataSet
        Dim dtCheck As DataTable
        Dim dtCheck_detil As DataTable
        Dim myResult As FormSaveResult



        dsCud = New DataSet


        BindingContext(tbl_TrnBidder_Temp).EndCurrentEdit()                     'Ensure that any changes take can be work on Temporary Table
        BindingContext(tbl_TrnBidderdetil).EndCurrentEdit()

        ' Added or deleted rows are not in GetChanges(DataRowState.Modified), so they count only
        ' through the GetDataTableSize comparison with the stored sizes. All four tests must hold
        ' for the move to skip the prompt.
        If clsUtil.GetDataTableSize(tbl_TrnBidder_Temp) = tbl_TrnBidder_Temp_Size And tbl_TrnBidder_Temp.GetChanges(DataRowState.Modified) Is Nothing And clsUtil.GetDataTableSize(tbl_TrnBidderdetil) = tbl_TrnBidderdetil_Size And tbl_TrnBidderdetil.GetChanges(DataRowState.Modified) Is Nothing Then
            myNeedtoSave = False
            '-------------------------------------------------------------- To Compare current data with origin data. To determine that there are any changes. then assign to Save Condition
            Return True
        End If
        ' Every path that reaches this point has myNeedtoSave True, so the block below always
        ' runs.
        myNeedtoSave = True
        '-------------------------------------------------------------- Need to save Condition to true

        If DgvTrnBidder.CurrentCell IsNot Nothing Or myNeedtoSave Then
            '-------------------------------------------------------------------------------------------Save Process if Current Cell is notempty

            BindingContext(tbl_TrnBidder_Temp).EndCurrentEdit()                     'Ensure that any changes take can be work on Temporary Table
            ' This time GetChanges covers every row state; when both tables return Nothing, the
            ' move proceeds without a prompt.
            dtCheck = tbl_TrnBidder_Temp.GetChanges                                 '----------------------------------------------------------------------------------

            DgvTrnBidderdetil.EndEdit()                                             'Ensure that any changes take can be work on Temporary Table
            BindingContext(tbl_TrnBidderdetil).EndCurrentEdit()
            dtCheck_detil = tbl_TrnBidderdetil.GetChanges

            'To Ensurance data has been changed, then proceed to save else do not proceed the save
            If dtCheck IsNot Nothing Or dtCheck_detil IsNot Nothing Then

                '   it gives chance for user if there are accidentally click on record that will change data, or any other possibility for user to cancel save.
                Dim myAnswer As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' Yes runs the full save, No lets the move proceed unsaved, and Cancel stops it.
                Select Case myAnswer
                    Case Windows.Forms.DialogResult.Yes

                        RaiseEvent FormBeforeSave(myId)                                         'Execute Delegate BeforeSave
                        '---------------------------------------------------------------*   Execute Delegate BeforeSave
                        Try
                            ' The save steps mirror uiTrnBidder_Save: stamp new lines with the
                            ' master id, send both change tables, then rebuild the local tables
                            ' from the returned ones.
                            myRowState = tbl_TrnBidder_Temp.Rows(0).RowState                   '   To Distinguish given data has been Added, Modified Beforehand.
                            myId = tbl_TrnBidder_Temp.Rows(0).Item("bidder_id")
                            '-------------------------------------------------------------------*   Initiate Value of Primary field to get later to be save on detail Table
                            'To Save
                            If Not dtCheck Is Nothing Then
                                dsCud.Tables.Add(dtCheck)
                                dsCud.Tables(dsCud.Tables.Count - 1).TableName = "tbl_TrnBidder_Temp"
                            End If
                            '-------------------------------------------------------------------*   Insert Changed Data to Query to be Saved

                            'To Ensurance data has been changed, then proceed to save else do not proceed the save
                            If Not dtCheck_detil Is Nothing Then
                                For rowIndex = 0 To tbl_TrnBidderdetil.Rows.Count - 1
                                    If tbl_TrnBidderdetil.Rows(rowIndex).RowState = DataRowState.Added Then
                                        tbl_TrnBidderdetil.Rows(rowIndex).Item("bidder_id") = myId
                                    End If
                                Next
                                dtCheck_detil = tbl_TrnBidderdetil.GetChanges
                                dsCud.Tables.Add(dtCheck_detil)
                                dsCud.Tables(dsCud.Tables.Count - 1).TableName = "tbl_TrnBidderdetil"

                            End If

                            '--------------------------------------------------------------
                            'To Save
                            Dim ReturnSuccess = wsDataset.uiTrnBidder_Save(myId, dsCud, UserName)
                            If Not ReturnSuccess Then
                                Throw New Exception("Cannot Save Data")
                            End If

                            If Not dtCheck Is Nothing Then
                                tbl_TrnBidder_Temp.Clear()
                                tbl_TrnBidder_Temp.Merge(dsCud.Tables("tbl_TrnBidder_Temp"))            '--------------------------------------------------------------------- Cud Dataset with additional new primary key value has been assigned will save to temp table for reflecting back to form
                                tbl_TrnBidder_Temp.AcceptChanges()
                            End If

                            '--------------------------------------------------------------
                            'To Save
                            If Not dtCheck_detil Is Nothing Then
                                tbl_TrnBidderdetil.Clear()
                                tbl_TrnBidderdetil.Merge(dsCud.Tables("tbl_TrnBidderdetil"))
                                tbl_TrnBidderdetil.AcceptChanges()
                            End If

                            '--------------------------------------------------------------

                            myResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)


                            myReturn = True

                        Catch Exception As Exception
                            myResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & Exception.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' False makes the navigation command keep the current record, so a
                            ' reload does not wipe the unsaved edits.
                            myReturn = False

                        Finally
                        End Try

                        ' Raised only for Yes, so a declined or cancelled prompt triggers no
                        ' approval reload.
                        RaiseEvent FormAfterSave(myId, myResult)                                'After Save Delegate

                    Case Windows.Forms.DialogResult.No
                        ' The edits remain in the tables, but the following move reloads the form,
                        ' which clears them.
                        myReturn = True
                    Case Windows.Forms.DialogResult.Cancel
                        myReturn = False
                End Select
            Else
                myReturn = True
            End If
        End If

        Return myReturn
    End Function

#End Region

#End Region

#Region "4. Form Error Control Proc"
    Private Function uiTrnBidder_FormError() As Boolean
        Try

        Catch Exception As Exception
            MessageBox.Show(Exception.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
    End Function
#End Region

#Region "5.  Delegate Proc"
#Region "5.1.Form After New "
    ''' <summary>
    ''' Fills the new master row from the tender picked in the new-record dialog. The result is a
    ''' Collection whose tender item is a DataTable, and that table's first row supplies the
    ''' project, structure unit and tender ids and names. A Nothing result instead marks the dialog
    ''' as cancelled through bolCancelNewDialog.
    ''' </summary>
    Private Sub uiTrnBidder_FormAfterNew(ByVal result) Handles Me.FormAfterNew
        Dim myResult As New Collection
        Dim tbl As New DataTable
        Dim dr As DataRow


        If Not result Is Nothing Then
            myResult = CType(result, Collection)
            tbl = CType(myResult("tender"), DataTable)
            dr = CType(tbl.Rows(0), DataRow)

            tbl_TrnBidder_Temp.Rows(0).Item("project_id") = dr("project_id")
            tbl_TrnBidder_Temp.Rows(0).Item("project_name") = dr("project_name")
            tbl_TrnBidder_Temp.Rows(0).Item("strukturunit_id") = dr("strukturunit_id")
            tbl_TrnBidder_Temp.Rows(0).Item("strukturunit_name") = dr("strukturunit_name")
            tbl_TrnBidder_Temp.Rows(0).Item("tender_id") = dr("tender_id")
            tbl_TrnBidder_Temp.Rows(0).Item("tender_name") = dr("tender_name")

        Else
            bolCancelNewDialog = True
        End If

        BindingContext(tbl_TrnBidder_Temp).EndCurrentEdit()
        ' Shows them in the bound boxes (Mono's bindings do not follow a value set into the row).
        CType(BindingContext(tbl_TrnBidder_Temp), CurrencyManager).Refresh()
        ' This becomes the baseline that uiTrnBidder_ConfirmSaveBeforeMove compares against. The
        ' row is in the Added state, not Modified, so the prefilled tender values alone raise no
        ' save prompt.
        tbl_TrnBidder_Temp_Size = clsUtil.GetDataTableSize(tbl_TrnBidder_Temp)
    End Sub
#End Region

#Region "5.2.Form After Open Row "
    ''' <summary>
    ''' Runs after every uiTrnBidder_OpenRow, even when a load failed. It totals the lines into
    ''' obj_total with thousands separators and two decimals, so 1234567.5 shows as 1,234,567.50 in
    ''' a culture using comma and point. A record marked locked disables delete, save, row editing
    ''' and the detail grid.
    ''' </summary>
    Private Sub uiTrnBidder_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        Dim dblsubtotal As Decimal
        Call uiTrnBidder_RowCalculate(DgvTrnBidderdetil, dblsubtotal)
        obj_total.Text = String.Format("{0:#,##0.00}", dblsubtotal)

        If obj_Bidder_islocked.Checked = True Then
            tbtnDel.Enabled = False
            tbtnSave.Enabled = False
            tbtnRowAdd.Enabled = False
            tbtnRowDel.Enabled = False
            DgvTrnBidderdetil.ReadOnly = True
        Else
            tbtnDel.Enabled = True
            tbtnSave.Enabled = True
            tbtnRowAdd.Enabled = True
            tbtnRowDel.Enabled = True
            DgvTrnBidderdetil.ReadOnly = False
        End If
    End Sub
#End Region

#Region "5.3.Form After Save "
    ''' <summary>
    ''' Runs after every save attempt, including no-change and failed ones, and reloads the approval
    ''' grid for the id shown on the form.
    ''' </summary>
    Private Sub uiTrnBidder_FormAfterSave(ByRef id As Object, ByVal result As FormSaveResult) Handles Me.FormAfterSave
        uiTrnBidder_OpenRowApproval(obj_Bidder_id.Text)
    End Sub
#End Region
#End Region

#End Region

#Region "SEPARATOR FUNCTION"
#Region "   Calculate"

    ''' <summary>
    ''' Sums bidderdetil_subtotal over every row of dgv, counting a Nothing cell or a DBNull value
    ''' as 0, and returns the total through jumlah_idr. Math.Round on a Decimal rounds halves to
    ''' even, so 10.125 becomes 10.12.
    ''' </summary>
    Private Function uiTrnBidder_RowCalculate(ByVal dgv As DataGridView,
                                 ByRef jumlah_idr As Decimal) As Boolean

        Dim celljumlah_idr As DataGridViewCell
        Dim rowIdx As Integer

        Dim vjumlah_idr As Decimal = 0
        Dim ok As Boolean

        With dgv
            For rowIdx = 0 To .Rows.Count - 1              'Go through all the rows.
                celljumlah_idr = clsUtil.IsDbNull(.Rows(rowIdx).Cells("bidderdetil_subtotal"), 0)
                If celljumlah_idr Is Nothing Then
                    vjumlah_idr = vjumlah_idr + 0 '-----------------------------------------------------Handles new Rows and Empty cells
                Else
                    If celljumlah_idr.Value Is System.DBNull.Value Then
                        vjumlah_idr = vjumlah_idr + 0 ' ---------------------------------------------------Handles database null values
                    Else
                        ' Value is an Object, so this addition converts it to Decimal at run time.
                        vjumlah_idr = vjumlah_idr + celljumlah_idr.Value
                    End If
                End If
            Next
            jumlah_idr = Math.Round(vjumlah_idr, 2)
        End With

    End Function
#End Region
   
#Region "   CellCalculate"
    ''' <summary>
    ''' Writes rate times foreign, rounded to two places, into cellIDR, ignoring a failure to set
    ''' the cell. For rate 15000 and foreign 2.5 the cell receives 37500.
    ''' </summary>
    Private Function uiTrnBidder_RowForeignToIDR(ByVal cellIDR As DataGridViewCell, ByVal rate As Decimal, ByVal foreign As Decimal) As Boolean

        Dim total As Decimal

        total = rate * foreign
        Try
            cellIDR.Value = Math.Round(total, 2)
        Catch Exception As Exception

        End Try
        Return total
    End Function

    ''' <summary>
    ''' Writes qty times IDR, rounded to two places with halves to even, into cellSubtotal; qty 3
    ''' and IDR 1250.335 give 3751.005, stored as 3751.00.
    ''' </summary>
    Private Function uiTrnBidder_QtyToIDR(ByVal cellSubtotal As DataGridViewCell, ByVal qty As Decimal, ByVal IDR As Decimal) As Boolean

        Dim total As Decimal

        total = qty * IDR
        Try
            cellSubtotal.Value = Math.Round(total, 2)
        Catch Exception As Exception

        End Try

        Return total
    End Function

#End Region

#Region "   Toolbar List Configuration"
    ''' <summary>
    ''' Sets up the list's paging bar. A page of 0 is shown as 1, next and last are disabled on the
    ''' final page, and previous and first are enabled only past page 1. For page 3 of 3, next and
    ''' last are off while previous and first are on.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        bnList.Visible = True


        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        If bnList.Items.Item("bnpage").Text = 0 Then
            bnList.Items.Item("bnpage").Text = 1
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
#End Region

#End Region

#Region "Custom DialogBox"
#Region "dlgOpen"
    ''' <summary>
    ''' Opens the dlg lookup, configured with channel, stored procedure, criteria and display format
    ''' and centred on this form. When it returns a Collection, its 1-based items 2 and 3 come back
    ''' as id and name and True is returned. A Nothing result or any exception returns False.
    ''' </summary>
    Private Function dlg_Open(ByRef id As String, _
                               ByRef name As String, _
                               ByVal storeprocedure As String, _
                               ByVal criteria As String, _
                               ByVal formatstring As String, _
                               ByVal channel_id As String) As Boolean

        Dim myDialog As New dlg
        Dim myResult As Object
        Dim myRow As New Collection
        Try
            myDialog.ShowInTaskbar = False
            myDialog.StartPosition = FormStartPosition.CenterParent
            myDialog.MinimizeBox = False
            myDialog.MaximizeBox = False
            myDialog.dlgSetChannelid(channel_id)
            myDialog.dlgSetStoreProcedure(storeprocedure)
            myDialog.dlgSetCriteria(criteria)
            myDialog.dlgSetFormatString(formatstring)

            myResult = myDialog.OpenDialog(Me, Me, "")

            If Not myResult Is Nothing Then
                myRow = myResult
                id = myRow.Item(2)
                name = myRow.Item(3)
                Return True
            Else
                Return False
            End If
        Catch Exception As Exception
            Return False
        End Try
    End Function
#End Region

#Region "dlgPagingOpen"
    ''' <summary>
    ''' Works like dlg_Open but shows dlgPage, returning items 2 and 3 of its result Collection as
    ''' id and name, or False on Nothing or an exception.
    ''' </summary>
    Private Function dlgPage_Open(ByRef id As String, _
                                  ByRef name As String, _
                                  ByVal storeprocedure As String, _
                                  ByVal criteria As String, _
                                  ByVal formatstring As String, _
                                  ByVal channel_id As String) As Boolean

        Dim myDialog As New dlgPage
        Dim myResult As Object
        Dim myRow As New Collection
        Try
            myDialog.ShowInTaskbar = False
            myDialog.StartPosition = FormStartPosition.CenterParent
            myDialog.MinimizeBox = False
            myDialog.MaximizeBox = False
            myDialog.dlgSetChannelid(channel_id)
            myDialog.dlgSetStoreProcedure(storeprocedure)
            myDialog.dlgSetCriteria(criteria)
            myDialog.dlgSetFormatString(formatstring)

            myResult = myDialog.OpenDialog(Me, Me, "")

            If Not myResult Is Nothing Then
                myRow = myResult
                id = myRow.Item(2)
                name = myRow.Item(3)
                Return True
            Else
                Return False
            End If
        Catch Exception As Exception
            Return False
        End Try
    End Function
#End Region

#End Region

End Class
