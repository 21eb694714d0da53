' Loads an item's detail tables from the web service into grids, adds and removes detail rows,
' moves through the master item grid, and checks the field that is validated on save. Each OpenRow
' method fills a new DataSet through wsDataset, replaces the matching table field with the
' returned table, and rebinds that table's grid. RowDetilAdd and RowDetilDelete work through those
' same fields and grids, so the table must be opened before rows are added. The
' First/Prev/Next/Last methods call ConfirmSaveBeforeMove while main tab index 1 is open. That
' method compares seven tables against their stored _Size values and pending changes. On Yes it
' sends the changes to wsDataset.uiMstIteminventory_Save and then updates tbl_MstIteminventory.
Imports System.Data.OleDb
Partial Public Class uiMstIteminventory
    Inherits uiBase

#Region "Methods"

    ''' <summary>
    ''' Reloads the pricing rules for one item. The old table is cleared first so its grid shows
    ''' nothing during the wait. The service then fills a new DataSet, the field is pointed at the
    ''' table it returns, and that table is bound to DgvMstIteminventoryruleprice.
    ''' </summary>
    Private Function uiMstIteminventory_OpenRowPrice(ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        Dim dsTmp As New DataSet

        'clear data tabel
        tbl_MstIteminventoryruleprice.Clear()
        ' The message is set and the indicator refreshed before the service call, because that
        ' call blocks this thread until the data arrives.
        fLoadingIndicator.SetMessage("Loading Open Data Price")
        fLoadingIndicator.Refresh()
        Try

            ' The service fills dsTmp, which is passed in. It must contain a table named exactly
            ' tbl_MstIteminventoryruleprice for the next line to find it.
            wsDataset.uiMstIteminventory_OpenRowPrice(dsTmp, _CHANNEL, iteminventory_id)
            ' The field now holds a new table instance. Me.BindingContext(field) and the grid must
            ' both point at this instance so that AddNew and row removal act on the rows shown,
            ' which is why the grid is rebound straight after.
            tbl_MstIteminventoryruleprice = dsTmp.Tables("tbl_MstIteminventoryruleprice")

            'binding data source ce data grid
            DgvMstIteminventoryruleprice.DataSource = tbl_MstIteminventoryruleprice
        Catch ex As Exception
            ' Any failure is rethrown with this method's name in front of the original message, so
            ' the caller can tell which detail load failed.
            Throw New Exception("uiMstIteminventory: uiMstIteminventory_OpenRowPrice()" & vbCrLf & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Reloads the discount rules the same way as the price rules and binds them to
    ''' DgvMstIteminventoryruledisc. The returned table must be named tbl_MstIteminventoryruledisc.
    ''' </summary>
    Private Function uiMstIteminventory_OpenRowDisc(ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        Dim dsTmp As New DataSet

        'clear data tabel
        tbl_MstIteminventoryruledisc.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Disc")
        fLoadingIndicator.Refresh()
        Try

            wsDataset.uiMstIteminventory_OpenRowDisc(dsTmp, _CHANNEL, iteminventory_id)
            tbl_MstIteminventoryruledisc = dsTmp.Tables("tbl_MstIteminventoryruledisc")

            'binding data source ce data grid
            DgvMstIteminventoryruledisc.DataSource = tbl_MstIteminventoryruledisc
        Catch ex As Exception
            Throw New Exception("uiMstIteminventory: uiMstIteminventory_OpenRowDisc()" & vbCrLf & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Reloads the buffer (min/max stock) rows into DgvMstIteminventorybuffer. The steps are the
    ''' same: clear, fetch into a new DataSet, swap the field, rebind.
    ''' </summary>
    Private Function uiMstIteminventory_OpenRowBuffer(ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        Dim dsTmp As New DataSet

        'clear data tabel
        tbl_MstIteminventorybuffer.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Buffer")
        fLoadingIndicator.Refresh()
        Try

            wsDataset.uiMstIteminventory_OpenRowBuffer(dsTmp, _CHANNEL, iteminventory_id)
            tbl_MstIteminventorybuffer = dsTmp.Tables("tbl_MstIteminventorybuffer")

            'binding data source ce data grid
            DgvMstIteminventorybuffer.DataSource = tbl_MstIteminventorybuffer
        Catch ex As Exception
            Throw New Exception("uiMstIteminventory: uiMstIteminventory_OpenRowBuffer()" & vbCrLf & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Reloads the beginning balance rows into DgvBeginBalaceInventory. RowDetilAdd and
    ''' RowDetilDelete later use this table only while App_BeginBalance_IsLocked is false.
    ''' </summary>
    Private Function uiMstIteminventory_OpenRowSaldo(ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        Dim dsTmp As New DataSet

        tbl_MstIteminventoryBeginBalance.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Saldo")
        fLoadingIndicator.Refresh()
        Try

            wsDataset.uiMstIteminventory_OpenRowSaldo(dsTmp, _CHANNEL, iteminventory_id)
            tbl_MstIteminventoryBeginBalance = dsTmp.Tables("tbl_MstIteminventoryBeginBalance")

            'binding data source ce data grid
            DgvBeginBalaceInventory.DataSource = tbl_MstIteminventoryBeginBalance
        Catch ex As Exception
            Throw New Exception("uiMstIteminventory: uiMstIteminventory_OpenRowSaldo()" & vbCrLf & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Reloads the assembly component rows into DgvMstIteminventorycomp. RowDetilAdd and
    ''' RowDetilDelete change these rows only when the assembly checkbox is ticked.
    ''' </summary>
    Private Function uiMstIteminventory_OpenRowComp(ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        Dim dsTmp As New DataSet

        'clear data tabel
        tbl_MstIteminventoryassembly.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Component")
        fLoadingIndicator.Refresh()
        Try
            wsDataset.uiMstIteminventory_OpenRowComp(dsTmp, _CHANNEL, iteminventory_id)
            tbl_MstIteminventoryassembly = dsTmp.Tables("tbl_MstIteminventoryassembly")

            'binding data source ce data grid
            DgvMstIteminventorycomp.DataSource = tbl_MstIteminventoryassembly
        Catch ex As Exception
            Throw New Exception("uiMstIteminventory: uiMstIteminventory_OpenRowComp()" & vbCrLf & ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Reloads the cost rows into DgvMstIteminventorycost, following the same clear, fetch, swap
    ''' and rebind order as the other detail loaders.
    ''' </summary>
    Private Function uiMstIteminventory_OpenRowCost(ByVal channel_id As String, ByVal iteminventory_id As String) As Boolean
        Dim dsTmp As New DataSet

        'clear data tabel
        tbl_MstIteminventorycost.Clear()
        fLoadingIndicator.SetMessage("Loading Open Data Component")
        fLoadingIndicator.Refresh()
        Try

            wsDataset.uiMstIteminventory_OpenRowCost(dsTmp, _CHANNEL, iteminventory_id)
            tbl_MstIteminventorycost = dsTmp.Tables("tbl_MstIteminventorycost")

            'binding data source ce data grid
            DgvMstIteminventorycost.DataSource = tbl_MstIteminventorycost
        Catch ex As Exception
            Throw New Exception("uiMstIteminventory: uiMstIteminventory_OpenRowCost()" & vbCrLf & ex.Message)
        End Try

    End Function

    'Row
    Private Function uiMstIteminventory_RowDetilAdd() As Boolean
        ' Adds a blank row to the table behind the selected detail tab through its currency
        ' manager. The bound grid then shows it as the current row; any other tab name adds
        ' nothing.
        Dim emptyObj As Object
        Select Case ftabDataDetil.SelectedTab.Name
            Case "ftabDataDetil_PricingRule"
                Me.BindingContext(tbl_MstIteminventoryruleprice).AddNew()
            Case "ftabDataDetil_DiscountRule"
                ' New discount rows default their percent to the item's default discount box, and
                ' an empty box gives 0. For example, "12.5" makes each new row start at 12.5. Text
                ' that CDec cannot convert raises an exception here.
                tbl_MstIteminventoryruledisc.Columns("iteminventoryruledisc_percent").DefaultValue = _
                CDec(IIf(obj_Iteminventory_discountdefault.Text = "", 0, obj_Iteminventory_discountdefault.Text))
                Me.BindingContext(tbl_MstIteminventoryruledisc).AddNew()
            Case "ftabDataDetil_Buffering"
                ' Buffer rows can be added only while buffering is enabled. Their min and max
                ' defaults come from the supply boxes: "5" and "" give min 5 and max 0.
                If Me.obj_Iteminventory_isbufferenable.Checked Then
                    tbl_MstIteminventorybuffer.Columns("iteminventorybuffer_min").DefaultValue = _
                        CDec(IIf(obj_Iteminventory_minsupplies.Text = "", 0, obj_Iteminventory_minsupplies.Text))
                    tbl_MstIteminventorybuffer.Columns("iteminventorybuffer_max").DefaultValue = _
                        CDec(IIf(obj_Iteminventory_maxsupplies.Text = "", 0, obj_Iteminventory_maxsupplies.Text))
                    Me.BindingContext(tbl_MstIteminventorybuffer).AddNew()
                End If
            Case "ftabDataDetil_Property"
                Me.BindingContext(tbl_MstIteminventoryprop).AddNew()

            Case "ftabDataDetil_Saldo"
                ' Beginning balance rows are added only while the app-level lock is off. When it
                ' is on, the tab ignores the add request.
                If Not App_BeginBalance_IsLocked Then
                    Me.BindingContext(tbl_MstIteminventoryBeginBalance).AddNew()
                End If
            Case "ftabDataDetil_Component"
                ' Component rows are allowed only for assembly items. FormBeforeAddRow is raised
                ' after AddNew, so its handlers run when the new row already exists, and they
                ' receive a fresh placeholder object.
                If obj_Iteminventory_isassembly.Checked = True Then
                    emptyObj = New Object
                    Me.BindingContext(tbl_MstIteminventoryassembly).AddNew()
                    RaiseEvent FormBeforeAddRow(emptyObj)
                End If

        End Select

        ' Every branch ends here, so the caller always gets False.
        Return False

    End Function
    ''' <summary>
    ''' Removes the current row of the grid on the selected detail tab. Because the grids are bound,
    ''' removing the grid row deletes the underlying DataRow: it is marked Deleted, or dropped if it
    ''' was only Added. ConfirmSaveBeforeMove then sends that change.
    ''' </summary>
    Private Function uiMstIteminventory_RowDetilDelete() As Boolean
        Select Case Me.ftabDataDetil.SelectedTab.Name
            Case "ftabDataDetil_PricingRule"
                Try
                    Dim varbysh_delete_pricing As DataGridViewCell
                    ' The selected-cell read is only a probe. With no selected cell the index
                    ' throws, and the function exits before anything is removed.
                    varbysh_delete_pricing = Me.DgvMstIteminventoryruleprice.SelectedCells(0)
                Catch exc As Exception
                    Exit Function
                End Try
                If (Me.DgvMstIteminventoryruleprice.CurrentRow IsNot Nothing) Then
                    ' The grid's placeholder new row at the bottom is never removed, because it
                    ' has no DataRow behind it.
                    If Me.DgvMstIteminventoryruleprice.CurrentRow.IsNewRow = False Then
                        Me.DgvMstIteminventoryruleprice.Rows.Remove(Me.DgvMstIteminventoryruleprice.CurrentRow)
                    End If
                End If
            Case "ftabDataDetil_DiscountRule"
                Try
                    Dim varbysh_delete_disc As DataGridViewCell
                    varbysh_delete_disc = Me.DgvMstIteminventoryruledisc.SelectedCells(0)
                Catch exc As Exception
                    Exit Function
                End Try
                If (Me.DgvMstIteminventoryruledisc.CurrentRow IsNot Nothing) Then
                    If Me.DgvMstIteminventoryruledisc.CurrentRow.IsNewRow = False Then
                        Me.DgvMstIteminventoryruledisc.Rows.Remove(Me.DgvMstIteminventoryruledisc.CurrentRow)
                    End If
                End If
            Case "ftabDataDetil_Buffering"
                Try
                    Dim varbysh_delete_buffering As DataGridViewCell
                    varbysh_delete_buffering = Me.DgvMstIteminventorybuffer.SelectedCells(0)
                Catch exc As Exception
                    Exit Function
                End Try
                ' Buffer rows are removed only while buffering is enabled, the same gate that
                ' RowDetilAdd uses.
                If Me.obj_Iteminventory_isbufferenable.Checked Then
                    If (Me.DgvMstIteminventorybuffer.CurrentRow IsNot Nothing) Then
                        If Me.DgvMstIteminventorybuffer.CurrentRow.IsNewRow = False Then
                            Me.DgvMstIteminventorybuffer.Rows.Remove(Me.DgvMstIteminventorybuffer.CurrentRow)
                        End If
                    End If
                End If
            Case "ftabDataDetil_Property"
                Try
                    Dim varbysh_delete_prop As DataGridViewCell
                    varbysh_delete_prop = Me.DgvMstIteminventoryprop.SelectedCells(0)
                Catch exc As Exception
                    Exit Function
                End Try
                If (Me.DgvMstIteminventoryprop.CurrentRow IsNot Nothing) Then
                    If Me.DgvMstIteminventoryprop.CurrentRow.IsNewRow = False Then
                        Me.DgvMstIteminventoryprop.Rows.Remove(Me.DgvMstIteminventoryprop.CurrentRow)
                    End If
                End If
            Case "ftabDataDetil_Saldo"
                Try
                    Dim varbysh_delete_Saldo As DataGridViewCell
                    varbysh_delete_Saldo = Me.DgvBeginBalaceInventory.SelectedCells(0)
                Catch exc As Exception
                    Exit Function
                End Try
                ' The beginning balance lock blocks removal as well as adding.
                If Not App_BeginBalance_IsLocked Then
                    If (Me.DgvBeginBalaceInventory.CurrentRow IsNot Nothing) Then
                        If Me.DgvBeginBalaceInventory.CurrentRow.IsNewRow = False Then
                            Me.DgvBeginBalaceInventory.Rows.Remove(Me.DgvBeginBalaceInventory.CurrentRow)
                        End If
                    End If
                End If
            Case "ftabDataDetil_Component"
                Try
                    Dim varbysh_delete_comp As DataGridViewCell
                    varbysh_delete_comp = Me.DgvMstIteminventorycomp.SelectedCells(0)
                Catch exc As Exception
                    Exit Function
                End Try
                ' Component rows can be removed only while the assembly checkbox is ticked.
                If (Me.obj_Iteminventory_isassembly.Checked) Then
                    If (Me.DgvMstIteminventorycomp.CurrentRow IsNot Nothing) Then
                        If Me.DgvMstIteminventorycomp.CurrentRow.IsNewRow = False Then
                            Me.DgvMstIteminventorycomp.Rows.Remove(Me.DgvMstIteminventorycomp.CurrentRow)
                        End If

                    End If
                End If

        End Select

        Return False

    End Function

    'Navigation
    Private Function uiMstIteminventory_First() As Boolean
        ' First, Prev, Next and Last share one pattern: leave if the master grid is empty, ask
        ' about unsaved changes when needed, move the current cell, then reload the details.
        Dim msg As String
        Dim opentabpage As Integer
        Dim confirmSave As Boolean
        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"

        ' The save prompt is shown only while main tab index 1 is open. On other tabs, or when
        ' DATA_ISLOCKED is set, the move goes ahead without asking.
        opentabpage = ftabMain.SelectedIndex
        If DgvMstIteminventory.Rows.Count <= 0 Then
            Exit Function
        End If

        If opentabpage = 1 Then
            If DATA_ISLOCKED Then
                confirmSave = True
            Else
                confirmSave = uiMstIteminventory_ConfirmSaveBeforeMove(msg)
            End If
        Else
            confirmSave = True
        End If

        If confirmSave Then
            ' Setting CurrentCell to column 1 of row 0 moves the grid's current row.
            ' RefreshPosition then reloads that record if the detail tab is open.
            Me.DgvMstIteminventory.CurrentCell = DgvMstIteminventory.Item(1, 0)
            uiMstIteminventory_RefreshPosition()
        End If

    End Function
    Private Function uiMstIteminventory_Prev() As Boolean
        Dim msg As String
        Dim opentabpage As Integer
        Dim confirmSave As Boolean
        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"

        opentabpage = ftabMain.SelectedIndex
        If DgvMstIteminventory.Rows.Count <= 0 Then
            Exit Function
        End If

        If opentabpage = 1 Then
            If DATA_ISLOCKED Then
                confirmSave = True
            Else
                confirmSave = uiMstIteminventory_ConfirmSaveBeforeMove(msg)
            End If
        Else
            confirmSave = True
        End If

        If confirmSave Then
            ' At row 0 there is no previous row, so nothing moves and nothing is reloaded.
            If DgvMstIteminventory.CurrentCell.RowIndex > 0 Then
                Me.DgvMstIteminventory.CurrentCell = DgvMstIteminventory.Item(1, DgvMstIteminventory.CurrentCell.RowIndex - 1)
                uiMstIteminventory_RefreshPosition()
            End If
        End If

    End Function
    Private Function uiMstIteminventory_Next() As Boolean
        Dim msg As String
        Dim opentabpage As Integer
        Dim confirmSave As Boolean
        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"

        opentabpage = ftabMain.SelectedIndex
        If DgvMstIteminventory.Rows.Count <= 0 Then
            Exit Function
        End If

        If opentabpage = 1 Then
            If DATA_ISLOCKED Then
                confirmSave = True
            Else
                confirmSave = uiMstIteminventory_ConfirmSaveBeforeMove(msg)
            End If
        Else
            confirmSave = True
        End If

        If confirmSave Then
            ' The move stops at the last row. With 10 rows and current index 9, 9 < 9 is false, so
            ' nothing changes.
            If DgvMstIteminventory.CurrentCell.RowIndex < DgvMstIteminventory.Rows.Count - 1 Then
                Me.DgvMstIteminventory.CurrentCell = DgvMstIteminventory.Item(1, DgvMstIteminventory.CurrentCell.RowIndex + 1)
                uiMstIteminventory_RefreshPosition()
            End If
        End If

    End Function
    Private Function uiMstIteminventory_Last() As Boolean
        Dim msg As String
        Dim opentabpage As Integer
        Dim confirmSave As Boolean
        msg = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"

        opentabpage = ftabMain.SelectedIndex
        If DgvMstIteminventory.Rows.Count <= 0 Then
            Exit Function
        End If

        If opentabpage = 1 Then
            If DATA_ISLOCKED Then
                confirmSave = True
            Else
                confirmSave = uiMstIteminventory_ConfirmSaveBeforeMove(msg)
            End If
        Else
            confirmSave = True
        End If

        If confirmSave Then
            ' Jumps to the row at index Rows.Count - 1, for example index 9 of 10 rows.
            Me.DgvMstIteminventory.CurrentCell = DgvMstIteminventory.Item(1, DgvMstIteminventory.Rows.Count - 1)
            uiMstIteminventory_RefreshPosition()
        End If

    End Function
    ''' <summary>
    ''' Reloads the record only while main tab index 1 is open, passing the master grid's current
    ''' row index to uiMstIteminventory_OpenRow. On other tabs the move changes only the grid
    ''' selection.
    ''' </summary>
    Private Function uiMstIteminventory_RefreshPosition() As Boolean
        Dim openTabpage As Integer
        openTabpage = ftabMain.SelectedIndex

        Select Case openTabpage
            Case 1
                uiMstIteminventory_OpenRow(DgvMstIteminventory.CurrentRow.Index)
        End Select

    End Function
    ''' <summary>
    ''' Returns True when the caller may move on and False when it must stay. A failed save or a
    ''' Cancel answer returns False.
    ''' </summary>
    Private Function uiMstIteminventory_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        ' With the confirm setting off, moves always go ahead and no tables are checked.
        If Not bolConfirmSaveBeforeMove Then
            Return True
        End If

        Dim ConnObj As New OleDbConnection(DSN)
        Dim DsTmp As New DataSet
        Dim i As Integer = 0
        Dim iteminventory_id As New Object

        Dim rowstate As DataRowState
        Dim TransactionResult As Boolean = True
        Dim dataChanged As Boolean = False

        ' Ends pending edits in every bound table so typed values reach the DataRows before the
        ' size and change checks below.
        Me.BindingContext(tbl_MstIteminventory_Temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstIteminventoryprop).EndCurrentEdit()
        Me.BindingContext(tbl_MstIteminventoryruleprice).EndCurrentEdit()
        Me.BindingContext(tbl_MstIteminventorybuffer).EndCurrentEdit()
        Me.BindingContext(tbl_MstIteminventoryBeginBalance).EndCurrentEdit()
        Me.BindingContext(tbl_MstIteminventoryruledisc).EndCurrentEdit()
        Me.BindingContext(tbl_MstIteminventoryassembly).EndCurrentEdit()

        ' Each table's size is compared with its stored _Size value. If all seven match and no row
        ' is modified, the move goes ahead with no prompt.
        If clsUtil.GetDataTableSize(tbl_MstIteminventory_Temp) = tbl_MstIteminventory_Temp_Size And tbl_MstIteminventory_Temp.GetChanges(DataRowState.Modified) Is Nothing _
        And clsUtil.GetDataTableSize(tbl_MstIteminventoryprop) = tbl_MstIteminventoryprop_Size And tbl_MstIteminventoryprop.GetChanges(DataRowState.Modified) Is Nothing _
         And clsUtil.GetDataTableSize(tbl_MstIteminventoryruleprice) = tbl_MstIteminventoryruleprice_Size And tbl_MstIteminventoryruleprice.GetChanges(DataRowState.Modified) Is Nothing _
         And clsUtil.GetDataTableSize(tbl_MstIteminventoryruledisc) = tbl_MstIteminventoryruledisc_Size And tbl_MstIteminventoryruledisc.GetChanges(DataRowState.Modified) Is Nothing _
         And clsUtil.GetDataTableSize(tbl_MstIteminventorybuffer) = tbl_MstIteminventorybuffer_Size And tbl_MstIteminventorybuffer.GetChanges(DataRowState.Modified) Is Nothing _
         And clsUtil.GetDataTableSize(tbl_MstIteminventoryBeginBalance) = tbl_MstIteminventoryBeginBalance_Size And tbl_MstIteminventoryBeginBalance.GetChanges(DataRowState.Modified) Is Nothing _
         And clsUtil.GetDataTableSize(tbl_MstIteminventoryassembly) = tbl_MstIteminventoryassembly_Size And tbl_MstIteminventoryassembly.GetChanges(DataRowState.Modified) Is Nothing _
            Then
            ' Only rows in the Modified state are tested by GetChanges here. Any other difference
            ' must show up through the size comparison, and the stored _Size values are what the
            ' current sizes are measured against.
            dataChanged = False
            Return True
        End If

        dataChanged = True
        If Me.DgvMstIteminventory.CurrentCell IsNot Nothing Or dataChanged Then
            ' The grid's EndEdit runs before each currency manager commit, so a cell still being
            ' typed in is pushed into its row. Each GetChanges then gives a separate table of the
            ' added, modified and deleted rows, or Nothing if there are none.
            Me.BindingContext(tbl_MstIteminventory_Temp).EndCurrentEdit()
            Dim tblChanges As DataTable = tbl_MstIteminventory_Temp.GetChanges()

            DgvMstIteminventoryprop.EndEdit()
            Me.BindingContext(tbl_MstIteminventoryprop).EndCurrentEdit()

            Dim tblChanges_1 As DataTable = tbl_MstIteminventoryprop.GetChanges

            DgvMstIteminventoryruleprice.EndEdit()
            Me.BindingContext(tbl_MstIteminventoryruleprice).EndCurrentEdit()
            Dim tblChanges_2 As DataTable = tbl_MstIteminventoryruleprice.GetChanges


            DgvMstIteminventoryruledisc.EndEdit()
            Me.BindingContext(tbl_MstIteminventoryruledisc).EndCurrentEdit()
            Dim tblChanges_3 As DataTable = tbl_MstIteminventoryruledisc.GetChanges

            DgvMstIteminventorybuffer.EndEdit()
            Me.BindingContext(tbl_MstIteminventorybuffer).EndCurrentEdit()
            Dim tblChanges_4 As DataTable = tbl_MstIteminventorybuffer.GetChanges

            DgvBeginBalaceInventory.EndEdit()
            Me.BindingContext(tbl_MstIteminventoryBeginBalance).EndCurrentEdit()
            Dim tblChanges_5 As DataTable = tbl_MstIteminventoryBeginBalance.GetChanges

            DgvMstIteminventorycomp.EndEdit()
            Me.BindingContext(tbl_MstIteminventoryassembly).EndCurrentEdit()
            Dim tblChanges_6 As DataTable = tbl_MstIteminventoryassembly.GetChanges

            ' The user is asked only if at least one table has real row changes. A size difference
            ' alone falls through to the Else branch, which lets the move go ahead.
            If tblChanges IsNot Nothing Or tblChanges_1 IsNot Nothing Or tblChanges_2 IsNot Nothing _
             Or tblChanges_3 IsNot Nothing Or tblChanges_4 IsNot Nothing Or tblChanges_5 IsNot Nothing _
             Or tblChanges_6 IsNot Nothing Then

                ' Yes saves and then allows the move only if the save worked. No allows the move
                ' and leaves the pending changes in place. Cancel keeps the current record.
                Dim response As DialogResult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case response
                    Case DialogResult.Yes
                        Dim itemSaveResult As uiBase.FormSaveResult
                        Dim saveResult As Boolean
                        'Save Data
                        RaiseEvent FormBeforeSave(iteminventory_id)
                        Try
                            'Temporary Mater
                            rowstate = tbl_MstIteminventory_Temp.Rows(0).RowState()
                            ' The header row's id is the key that every new detail row is stamped
                            ' with and that is sent to the service.
                            iteminventory_id = tbl_MstIteminventory_Temp.Rows(0).Item("iteminventory_id")
                            If Not tblChanges Is Nothing Then
                                ' GetChanges returned a separate table, so it can be added to
                                ' DsTmp. It is renamed so the service can find it by the expected
                                ' table name.
                                DsTmp.Tables.Add(tblChanges)
                                DsTmp.Tables(DsTmp.Tables.Count - 1).TableName = "tbl_MstIteminventory_Temp"
                            End If

                            If tblChanges_1 IsNot Nothing Then
                                ' Each Added row gets the header's id so new detail rows link to
                                ' this item; two new property rows both get the same id. The
                                ' snapshot is retaken afterwards, because the earlier one was made
                                ' before the ids were set.
                                For i = 0 To tbl_MstIteminventoryprop.Rows.Count - 1
                                    If tbl_MstIteminventoryprop.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstIteminventoryprop.Rows(i).Item("iteminventory_id") = iteminventory_id
                                    End If
                                Next
                                tblChanges_1 = tbl_MstIteminventoryprop.GetChanges()
                                DsTmp.Tables.Add(tblChanges_1)
                                DsTmp.Tables(DsTmp.Tables.Count - 1).TableName = "tbl_MstIteminventoryprop"
                            End If

                            If tblChanges_2 IsNot Nothing Then
                                For i = 0 To tbl_MstIteminventoryruleprice.Rows.Count - 1
                                    If tbl_MstIteminventoryruleprice.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstIteminventoryruleprice.Rows(i).Item("iteminventory_id") = iteminventory_id
                                    End If
                                Next
                                tblChanges_2 = tbl_MstIteminventoryruleprice.GetChanges()
                                DsTmp.Tables.Add(tblChanges_2)
                                DsTmp.Tables(DsTmp.Tables.Count - 1).TableName = "tbl_MstIteminventoryruleprice"
                            End If

                            If tblChanges_3 IsNot Nothing Then
                                For i = 0 To tbl_MstIteminventoryruledisc.Rows.Count - 1
                                    If tbl_MstIteminventoryruledisc.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstIteminventoryruledisc.Rows(i).Item("iteminventory_id") = iteminventory_id
                                    End If
                                Next
                                tblChanges_3 = tbl_MstIteminventoryruledisc.GetChanges()
                                DsTmp.Tables.Add(tblChanges_3)
                                DsTmp.Tables(DsTmp.Tables.Count - 1).TableName = "tbl_MstIteminventoryruledisc"
                            End If

                            If tblChanges_4 IsNot Nothing Then
                                For i = 0 To tbl_MstIteminventorybuffer.Rows.Count - 1
                                    If tbl_MstIteminventorybuffer.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstIteminventorybuffer.Rows(i).Item("iteminventory_id") = iteminventory_id
                                    End If
                                Next
                                tblChanges_4 = tbl_MstIteminventorybuffer.GetChanges()
                                DsTmp.Tables.Add(tblChanges_4)
                                DsTmp.Tables(DsTmp.Tables.Count - 1).TableName = "tbl_MstIteminventorybuffer"
                            End If

                            If tblChanges_5 IsNot Nothing Then
                                For i = 0 To tbl_MstIteminventoryBeginBalance.Rows.Count - 1
                                    If tbl_MstIteminventoryBeginBalance.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstIteminventoryBeginBalance.Rows(i).Item("iteminventory_id") = iteminventory_id
                                    End If
                                Next
                                tblChanges_5 = tbl_MstIteminventoryBeginBalance.GetChanges()
                                DsTmp.Tables.Add(tblChanges_5)
                                DsTmp.Tables(DsTmp.Tables.Count - 1).TableName = "tbl_MstIteminventoryBeginBalance"
                            End If

                            If tblChanges_6 IsNot Nothing Then
                                For i = 0 To tbl_MstIteminventoryassembly.Rows.Count - 1
                                    If tbl_MstIteminventoryassembly.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstIteminventoryassembly.Rows(i).Item("iteminventory_id") = iteminventory_id
                                    End If
                                Next
                                tblChanges_6 = tbl_MstIteminventoryassembly.GetChanges()
                                DsTmp.Tables.Add(tblChanges_6)
                                DsTmp.Tables(DsTmp.Tables.Count - 1).TableName = "tbl_MstIteminventoryassembly"
                            End If

                            ' The service receives the id, all changed tables, the channel and the
                            ' user. A False result is turned into an exception so it takes the
                            ' same error path as any other failure.
                            saveResult = wsDataset.uiMstIteminventory_Save(iteminventory_id, DsTmp, _CHANNEL, UserName)

                            'Cek apakah ada transaction yg error
                            If (saveResult = False) Then
                                Throw New Exception("Cannot Save Data")
                            End If

                            ' Changes are accepted only after a successful save. A failed save
                            ' leaves them pending, so the next move or save can send them again.
                            tbl_MstIteminventory_Temp.AcceptChanges()
                            tbl_MstIteminventoryprop.AcceptChanges()
                            tbl_MstIteminventoryruleprice.AcceptChanges()
                            tbl_MstIteminventoryruledisc.AcceptChanges()
                            tbl_MstIteminventorybuffer.AcceptChanges()
                            tbl_MstIteminventoryBeginBalance.AcceptChanges()
                            tbl_MstIteminventoryassembly.AcceptChanges()

                            ' A new item is merged into the master list and the position is set to
                            ' Count. The currency manager clamps that value to the last row.
                            If rowstate = DataRowState.Added Then
                                Me.tbl_MstIteminventory.Merge(tbl_MstIteminventory_Temp)
                                Me.BindingContext(tbl_MstIteminventory).Position = Me.BindingContext(tbl_MstIteminventory).Count
                            Else
                                ' For an edited item, the temp row's values are copied into the
                                ' master row at the current position, so the list shows the saved
                                ' data without a reload.
                                If rowstate = DataRowState.Modified Then
                                    Dim p As Integer = Me.BindingContext(tbl_MstIteminventory).Position()
                                    clsUtil.UpdateDataRow(tbl_MstIteminventory, p, tbl_MstIteminventory_Temp.Rows(0))
                                End If
                            End If
                            itemSaveResult = FormSaveResult.SaveSuccess
                            MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                            TransactionResult = True

                        Catch ex As Exception
                            itemSaveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            TransactionResult = False
                        Finally
                            ConnObj.Close()
                        End Try

                        ' FormAfterSave is raised after both success and failure, and the result
                        ' tells handlers which one happened.
                        RaiseEvent FormAfterSave(iteminventory_id, itemSaveResult)

                    Case DialogResult.No
                        TransactionResult = True
                    Case DialogResult.Cancel
                        TransactionResult = False
                End Select
            Else
                TransactionResult = True
            End If
        End If
        ' Holds True when there were no changes, the answer was No, or the save worked. It holds
        ' False on Cancel or a failed save.
        Return TransactionResult
    End Function

    'Utama
    Private Function uiMstIteminventory_FormError() As Boolean

        ' Returns True when validation fails, so the caller stops, and False when the form is
        ' valid. The exception only routes the message to the message box below.
        Try
            ' Only the text length is tested, and it must be exactly three characters: "123"
            ' passes, while "12" and "1234" fail.
            If obj_Season_id.Text.Length <> 3 Then

                objFormError.SetError(obj_Season_id, "Season harus 3 digit")
                Throw New Exception("Season harus 3 digit")
            Else
                ' An empty string clears the error mark left on the field by an earlier failed
                ' check.
                objFormError.SetError(obj_Season_id, "")
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Sets a column's default from a ComboBox selection, so rows added later, for example through
    ''' RowDetilAdd, start with that value. The cast to ComboBox comes before the Try, so a sender
    ''' of any other type raises InvalidCastException to the caller.
    ''' </summary>
    Private Function uiMstIteminventory_SetDefaultValuedetil(ByVal sender As Object, ByVal columnname As String, ByRef tbl As DataTable) As Boolean
        Dim cb As ComboBox
        cb = CType(sender, ComboBox)
        Try
            If cb.SelectedValue IsNot Nothing Then

                ' The default is skipped when SelectedValue is a DataRowView object rather than a
                ' plain value, which can happen while the combo is still being bound.
                Select Case cb.SelectedValue.ToString
                    Case "System.Data.DataRowView"
                        'do nothing
                    Case Else
                        ' Any error here, such as an unknown column name, is swallowed by the
                        ' empty Catch. The function returns True either way.
                        tbl.Columns(columnname).DefaultValue = cb.SelectedValue

                End Select
            End If
        Catch ex As Exception
            'do nothing
        End Try
        Return True
    End Function

#End Region

End Class
