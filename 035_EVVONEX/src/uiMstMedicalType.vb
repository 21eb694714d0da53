' Maintains the medical-type master list in a two-tab form: the list tab shows all records in a
' read-only grid filled by a stored procedure, and the data tab edits one record at a time through
' text boxes bound to a one-row working table. Opening a record starts a worker thread, and the
' form polls a finish flag until receiveThread hands back the dataset; the rows are then copied
' into the working table and a size baseline is stored. The toolbar save goes through the web
' service, while the save offered before leaving a record runs local stored procedures inside an
' OleDb transaction; both merge the saved row back into the list table. Navigation, tab changes
' and New first ask whether unsaved edits should be saved, and a Cancel answer keeps the user on
' the current record.
Imports System.Data.OleDb

Public Class uiMstMedicalType
    Inherits uiBase

#Region " Zona Definisi "
    Private Const mUiName As String = "uiMstMedicalType"    'ganti nama tabel
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    'Event declaration, fired on specific process to enabled Inherite control to take specific action
    Private Event FormBeforeOpenRow(ByRef id As Object)
    ''' <summary>
    ''' Raised around opening, saving, new and delete. The key is passed ByRef so a handler can read
    ''' or replace it; the save and delete paths start it as a bare New Object and put the real key
    ''' in only once it has been read from the row.
    ''' </summary>
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

    'flag to monitor if query/filter process is enabled
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First/Prev/Next/Last move without asking whether pending edits should be saved.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    'Instance for Error Control
    Private objFormError As New ErrorProvider

    'memantau ada perubahan data pada tbl_MstMedicaltype_Temp
    Private tbl_MstMedicaltype_Temp_Size As Long

    'datatables penampung sementara agar query tidak perlu dijalankan ulang di database server
    Private tbl_MstMedicaltype As DataTable = clsDataset.CreateTblMstMedicaltype()
    ''' <summary>
    ''' tbl_MstMedicaltype backs the list grid. The _Temp table holds only the record shown on the
    ''' data tab and is the source of every text box binding, so it is cleared and refilled in place
    ''' rather than replaced, which keeps those bindings pointing at the same table object.
    ''' </summary>
    Private tbl_MstMedicaltype_Temp As DataTable = clsDataset.CreateTblMstMedicaltype()
    ''' <summary>
    ''' Web service proxy used for toolbar saves and deletes; its Url is set from ServiceUrl during
    ''' Load and is also passed to the open-row worker.
    ''' </summary>
    Friend wsDataset As New EVVONEX.wsMedical.wsMedical
#End Region

#Region " Zona Loading ProgressBar "
    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer
    ''' <summary>
    ''' A new worker instance is created for every record that is opened.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowmedicaltype
    Private objNewThread As System.Threading.Thread
    ''' <summary>
    ''' Dataset stored by receiveThread and read by tcfMstMedicalType_OpenRowMaster once finish
    ''' becomes True.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    ''' <summary>
    ''' Wait flag for the open-row loop: reset to False before each worker starts, and in this class
    ''' set only through receiveThread.
    ''' </summary>
    Private finish As Boolean = False
#End Region

#Region " Override of Parent's Property "

    ''' <summary>
    ''' Filled from the PROGID parameter in Load; it selects the program settings passed to
    ''' MergeProgramSetting.
    ''' </summary>
    Private _PROGID As String = ""

    Private _SESSIONID As String = ""

    ''' <summary>
    ''' Channel passed to the open-row worker. It keeps this value unless Load reads a CHANNEL
    ''' parameter, which happens only when Browser is set.
    ''' </summary>
    Private _CHANNEL As String = "TTV"
    ''' <summary>
    ''' These two flags become the Enabled state of the search panel's channel check box and channel
    ''' combo box.
    ''' </summary>
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

#End Region

#Region " Override of Parent's Method "

    'Query Button 
    Public Overrides Function btnQuery_Click() As Boolean
        ' Each click flips the search panel, and the query button's check state and
        ' FILTER_QUERY_MODE follow the new visibility so all three stay in step.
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

    'New Button
    Public Overrides Function btnNew_Click() As Boolean
        ' From the list tab, switching to tab 1 first runs the Selecting and SelectedIndexChanged
        ' handlers (prompt, then open or blank row). From the data tab the prompt runs here
        ' instead, and a False answer (Cancel or a failed save) exits before any new row is made.
        ' In every other case a fresh blank row replaces whatever the data tab shows.
        Me.Cursor = Cursors.WaitCursor
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        Else
            Dim mMessage As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes ?"

            Dim btnClick As Boolean
            btnClick = Me.tcfMstMedicalType_ConfirmSaveBeforeMove(mMessage)
            If btnClick = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        'bikin data baru dulu

        Call Me.tcfMstMedicalType_NewData()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    'Edit Button
    Public Overrides Function btnLoad_Click() As Boolean

        ' Refills the list grid from the database; the base call runs only after the data is in
        ' place.
        Me.Cursor = Cursors.WaitCursor
        Call Me.tcfMstMedicalType_Retrieve()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()
    End Function

    'Save Button
    Public Overrides Function btnSave_Click() As Boolean

        'Validate Form before Saving Data
        If Me.tcfMstMedicalType_FormError() Then
            ' A True from the validation check stops the save here and reports the click as
            ' handled.
            Return True
        End If

        'save data di tampilan grid
        Me.Cursor = Cursors.WaitCursor
        Call Me.tcfMstMedicalType_Save()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()
    End Function
    'Print Button
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Call Me.tcfMstMedicalType_Print()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    'Delete Button
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.tcfMstMedicalType_Delete()
        Me.Cursor = Cursors.Arrow

        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' The four navigation overrides share one pattern: optionally prompt to save, move the grid's
    ''' current cell, then reload the record if the data tab is showing.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.tcfMstMedicalType_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.tcfMstMedicalType_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.tcfMstMedicalType_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Call Me.tcfMstMedicalType_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Builds a fixed, read-only, full-row-select grid with eight text columns. Because
    ''' AutoGenerateColumns is off, only these columns appear even if the bound table has more.
    ''' Their order matters elsewhere: navigation selects column index 1, and the row key is read
    ''' from the cell named medicaltype_id.
    ''' </summary>
    Private Function FormatDgvMstMedicaltype(ByRef objDgv As DataGridView) As Boolean

        'Setting Grid Style

        With objDgv
            'buat 2x, column pertamanya gk tampil, mksdnya biar autosize trakhir, pertama keukuran
            'width, hanya kalo yg pertama di create, dilebarin ampe akhir, biar ada scroll bar horizontalnya
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "medicaltype_modifydate", "medicaltype_modifydate", "medicaltype_modifydate", 100)

            ' Clearing right before AddRange means the list below alone defines the grid, so
            ' formatting again never stacks duplicate columns.
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
                                    { _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "medicaltype_id", "ID", "medicaltype_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "medicaltype_name", "Medical Type Name", "medicaltype_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "medicaltype_description", "Description", "medicaltype_description", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "medicaltype_type", "Type", "medicaltype_type", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "medicaltype_createby", "Createby", "medicaltype_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "medicaltype_createdate", "Createdate", "medicaltype_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "medicaltype_modifyby", "Modifyby", "medicaltype_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "medicaltype_modifydate", "Modify Date", "medicaltype_modifydate", 100) _
            })

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

        End With
    End Function
    Private Function InitLayoutUI() As Boolean
        'Layout Screen
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        ' AnchorStyles values are distinct bit flags, so adding them gives the same result as Or:
        ' the tab control ends up anchored on all four sides and stretches with the form.
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left
        Me.ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro
        Me.PnlDfSearch.Dock = DockStyle.Top
        Me.PnlDfSearch.Visible = False
        Me.PnlDfMain.Dock = DockStyle.Fill
        Me.DgvMstMedicaltype.Dock = DockStyle.Fill
        Me.FormatDgvMstMedicaltype(Me.DgvMstMedicaltype)

        'assume mst_medicaltype tdk pernah dipakai buat nyimpen transaksi
        tbtnRowAdd.Visible = False
        tbtnRowDel.Visible = False
        ToolStripSeparator4.Visible = False
    End Function

    'Lepas Binding
    Private Function BindingStop() As Boolean

        ' Must run before BindingStart whenever bindings are rebuilt, because adding a second
        ' binding to a control's Text property while one already exists throws.
        Me.obj_Medicaltype_id.DataBindings.Clear()
        Me.obj_Medicaltype_name.DataBindings.Clear()
        Me.obj_Medicaltype_description.DataBindings.Clear()
        Me.obj_Medicaltype_type.DataBindings.Clear()
        Me.obj_Medicaltype_createby.DataBindings.Clear()
        Me.obj_Medicaltype_createdate.DataBindings.Clear()
        Me.obj_Medicaltype_modifyby.DataBindings.Clear()
        Me.obj_Medicaltype_modifydate.DataBindings.Clear()

        Return True
    End Function
    'Binding
    Private Function BindingStart() As Boolean

        ' Every text box binds Text to one column of the working table. The BindingContext entry
        ' for that table is the same currency manager whose EndCurrentEdit the save and prompt
        ' paths call to push typed text into the row.
        Me.obj_Medicaltype_id.DataBindings.Add(New Binding("Text", Me.tbl_MstMedicaltype_Temp, "medicaltype_id"))
        Me.obj_Medicaltype_name.DataBindings.Add(New Binding("Text", Me.tbl_MstMedicaltype_Temp, "medicaltype_name"))
        Me.obj_Medicaltype_description.DataBindings.Add(New Binding("Text", Me.tbl_MstMedicaltype_Temp, "medicaltype_description"))
        Me.obj_Medicaltype_type.DataBindings.Add(New Binding("Text", Me.tbl_MstMedicaltype_Temp, "medicaltype_type"))
        Me.obj_Medicaltype_createby.DataBindings.Add(New Binding("Text", Me.tbl_MstMedicaltype_Temp, "medicaltype_createby"))
        Me.obj_Medicaltype_createdate.DataBindings.Add(New Binding("Text", Me.tbl_MstMedicaltype_Temp, "medicaltype_createdate"))
        Me.obj_Medicaltype_modifyby.DataBindings.Add(New Binding("Text", Me.tbl_MstMedicaltype_Temp, "medicaltype_modifyby"))
        Me.obj_Medicaltype_modifydate.DataBindings.Add(New Binding("Text", Me.tbl_MstMedicaltype_Temp, "medicaltype_modifydate"))

        Return True
    End Function
    '===========================================
    ' CRUD procedure
    '===========================================
    'siap buat isi data baru
    Private Function tcfMstMedicalType_NewData() As Boolean
        ' The before-new event fires before anything is cleared, so a handler still sees the
        ' previous record.
        RaiseEvent FormBeforeNew()

        'kosongkan datatable penampungnya
        Me.tbl_MstMedicaltype_Temp.Clear()
        'end binding, buat entry data baru
        Me.BindingContext.Item(Me.tbl_MstMedicaltype_Temp).EndCurrentEdit()
        ' AddNew through the working table's currency manager gives one blank row; ending the edit
        ' commits it to the table in Added state so the size baseline taken next already includes
        ' it.
        Try
            'buat row baru
            Me.BindingContext.Item(Me.tbl_MstMedicaltype_Temp).AddNew()
            Me.BindingContext.Item(Me.tbl_MstMedicaltype_Temp).EndCurrentEdit()

            ' This baseline is how ConfirmSaveBeforeMove notices typing in a new row: edits to an
            ' Added row keep it Added, so they never appear under GetChanges(Modified), and only
            ' the size difference reveals them.
            Me.tbl_MstMedicaltype_Temp_Size = clsUtil.GetDataTableSize(Me.tbl_MstMedicaltype_Temp)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Reloads the whole list: the table is emptied, DataFill (a base-class helper) runs the select
    ''' procedure with an empty where clause and the channel chosen in the search combo, and the
    ''' grid is pointed at the table again. A failure is shown in a message box and can leave the
    ''' list empty, since the clear ran first.
    ''' </summary>
    Private Function tcfMstMedicalType_Retrieve() As Boolean
        'Terbaik adalah buat stored procedure hanya untuk filter

        Dim whereClause As String = ""

        Me.tbl_MstMedicaltype.Clear() 'kosongkan dulu isinya, k supaya tdk dobel2 data lama dgn data baru
        Try
            'refill
            Me.DataFill(Me.tbl_MstMedicaltype, "mdc_tcfMstMedicaltype_Select", whereClause, cboSearchChannel.SelectedValue)
            Me.DgvMstMedicaltype.DataSource = Me.tbl_MstMedicaltype
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    'Rule2nya dibuat di component dbnya
    Private Function tcfMstMedicalType_Save() As Boolean
        'Setiap 1 recordnya discope, begin trans - commit/rollback trans harus di function yg sama

        Dim DespoticDatabaseConnection As New OleDbConnection(DSN)

        ' Toolbar save: pushes pending text box edits into the working table, sends only the
        ' changed rows to the web service with the first row's state and key, then accepts the
        ' changes and merges the row into the list table. No changes give Nochanges and any
        ' exception gives SaveError. FormBeforeSave and FormAfterSave are raised in every case.
        Dim MasterDataState As DataRowState

        'Setiap 1 recordnya discope, begin trans - commit/rollback trans harus di function yg sama

        Dim tempDataKey As Object = New Object    'temporary storage header key value
        Dim RowIndex As Integer = 0     ' supaya hanya di inisiasi di awal
        Dim SaveResult As uiBase.FormSaveResult

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeSave(tempDataKey)

        'Move Data From textbox
        Me.BindingContext.Item(Me.tbl_MstMedicaltype_Temp).EndCurrentEdit()


        '1. Tampung semua perubahan di tbl_MstMedicaltype_Temp
        Dim tbl_MstMedicaltype_Temp_Changes As DataTable = Me.tbl_MstMedicaltype_Temp.GetChanges()

        ' GetChanges returns Nothing when every row is Unchanged, for example right after a record
        ' was opened and AcceptChanges ran, so an untouched record never reaches the service.
        If tbl_MstMedicaltype_Temp_Changes IsNot Nothing Then

            Try

                'Ambil Data Header ke X
                MasterDataState = Me.tbl_MstMedicaltype_Temp.Rows(0).RowState
                ' The working table holds a single record, so row 0 supplies both the state that
                ' decides insert versus update and the key sent to the service.
                tempDataKey = Me.tbl_MstMedicaltype_Temp.Rows(0).Item("medicaltype_id")
                '----------

                'save trough webservices
                'save master
                If tbl_MstMedicaltype_Temp_Changes IsNot Nothing Then
                    ' The local DataRowState is cast to the proxy's own DataRowState type, which
                    ' the service declares separately.
                    Dim success As Boolean = wsDataset.uiMstMedicalType_SaveMaster(tempDataKey, tbl_MstMedicaltype_Temp_Changes, CType(MasterDataState, EVVONEX.wsMedical.DataRowState))
                    ' AcceptChanges marks the row Unchanged, so an immediate second save reports
                    ' no changes; MasterDataState was captured beforehand, so the branch below
                    ' still knows whether the row was new.
                    Me.tbl_MstMedicaltype_Temp.AcceptChanges()
                End If

                ' A new row is merged into the list table, and the position is set to Count, one
                ' past the last index, which the currency manager clamps to the last row.
                If (MasterDataState = DataRowState.Added) Then      'Info from Autogen
                    Me.tbl_MstMedicaltype.Merge(Me.tbl_MstMedicaltype_Temp)
                    Me.BindingContext.Item(Me.tbl_MstMedicaltype).Position = Me.BindingContext.Item(Me.tbl_MstMedicaltype).Count

                ElseIf (MasterDataState = DataRowState.Modified) Then
                    ' For an edited row, the old copy is found at the list's current position
                    ' (shared with the grid's selection), removed, and the saved copy merged back
                    ' in, so in an unsorted view the record moves to the end. Example: editing the
                    ' second of five rows leaves it as the fifth.
                    RowIndex = Me.BindingContext.Item(Me.tbl_MstMedicaltype).Position

                    Me.tbl_MstMedicaltype.Rows.Remove(Me.tbl_MstMedicaltype.DefaultView(RowIndex).Row)
                    Me.tbl_MstMedicaltype.Merge(Me.tbl_MstMedicaltype_Temp)
                    Me.BindingContext.Item(Me.tbl_MstMedicaltype).Position = Me.BindingContext.Item(Me.tbl_MstMedicaltype).Count
                End If

                SaveResult = uiBase.FormSaveResult.SaveSuccess

                Dim sMsg As String = "Data Saved"
                MessageBox.Show(sMsg, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                SaveResult = uiBase.FormSaveResult.SaveError
                Dim sMsg As String = "Data Cannot Be Saved" & Chr(13) & Chr(10) & ex.Message

                MessageBox.Show(sMsg, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally

            End Try
        Else
            SaveResult = uiBase.FormSaveResult.Nochanges

            Dim sMsg1 As String
            sMsg1 = "All changes has been saved"
            MessageBox.Show(sMsg1, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised after success, failure and no-change alike; SaveResult tells handlers which one
        ' happened.
        RaiseEvent FormAfterSave(tempDataKey, SaveResult)

        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Writes the changed rows of objTbl through two stored procedures inside the caller's
    ''' transaction: the adapter runs the insert command for Added rows and the update command for
    ''' Modified rows, filling each parameter from the column named as its source column. Afterwards
    ''' the first row's key goes back through medicaltype_id and the saved rows replace the working
    ''' table's contents. The caller must already have opened the connection and begun dbTrans; any
    ''' failure is rethrown with this method's name so the caller can roll back.
    ''' </summary>
    Private Function tcfMstMedicalType_SaveMaster(ByRef dbConn As OleDbConnection, ByRef dbTrans As OleDbTransaction, ByRef medicaltype_id As Object, ByVal objTbl As DataTable, ByVal MasterDataState As DataRowState) As Boolean

        ' OleDb passes stored-procedure parameters by position, not by name, so this order must
        ' match the procedure's own parameter list.
        Dim cmd1 As New OleDbCommand("mdc_tcfMstMedicaltype_Insert", dbConn)
        cmd1.CommandType = CommandType.StoredProcedure
        cmd1.Parameters.Add(New OleDbParameter("@medicaltype_id", OleDbType.VarWChar, 100, "medicaltype_id"))
        cmd1.Parameters.Add(New OleDbParameter("@medicaltype_name", OleDbType.VarWChar, 100, "medicaltype_name"))
        cmd1.Parameters.Add(New OleDbParameter("@medicaltype_description", OleDbType.VarWChar, 1000, "medicaltype_description"))
        cmd1.Parameters.Add(New OleDbParameter("@medicaltype_type", OleDbType.VarWChar, 60, "medicaltype_type"))
        cmd1.Parameters.Add(New OleDbParameter("@medicaltype_createby", OleDbType.VarWChar, 80, "medicaltype_createby"))
        cmd1.Parameters.Add(New OleDbParameter("@medicaltype_createdate", OleDbType.DBTimeStamp, 4, "medicaltype_createdate"))
        cmd1.Parameters.Add(New OleDbParameter("@medicaltype_modifyby", OleDbType.VarWChar, 80, "medicaltype_modifyby"))
        cmd1.Parameters.Add(New OleDbParameter("@medicaltype_modifydate", OleDbType.DBTimeStamp, 4, "medicaltype_modifydate"))

        Dim cmd2 As New OleDbCommand("mdc_tcfMstMedicaltype_Update", dbConn)
        cmd2.CommandType = CommandType.StoredProcedure
        cmd2.Parameters.Add(New OleDbParameter("@medicaltype_id", OleDbType.VarWChar, 100, "medicaltype_id"))
        cmd2.Parameters.Add(New OleDbParameter("@medicaltype_name", OleDbType.VarWChar, 100, "medicaltype_name"))
        cmd2.Parameters.Add(New OleDbParameter("@medicaltype_description", OleDbType.VarWChar, 1000, "medicaltype_description"))
        cmd2.Parameters.Add(New OleDbParameter("@medicaltype_type", OleDbType.VarWChar, 60, "medicaltype_type"))
        cmd2.Parameters.Add(New OleDbParameter("@medicaltype_createby", OleDbType.VarWChar, 80, "medicaltype_createby"))
        cmd2.Parameters.Add(New OleDbParameter("@medicaltype_createdate", OleDbType.DBTimeStamp, 4, "medicaltype_createdate"))
        cmd2.Parameters.Add(New OleDbParameter("@medicaltype_modifyby", OleDbType.VarWChar, 80, "medicaltype_modifyby"))
        cmd2.Parameters.Add(New OleDbParameter("@medicaltype_modifydate", OleDbType.DBTimeStamp, 4, "medicaltype_modifydate"))

        ' Both commands are enlisted in the caller's transaction; OleDb refuses to run a command
        ' on a connection with a pending local transaction unless the command's Transaction is
        ' set.
        cmd1.Transaction = dbTrans
        cmd2.Transaction = dbTrans

        Dim da As New OleDbDataAdapter
        da.UpdateCommand = cmd2
        da.InsertCommand = cmd1

        Try
            ' Update picks the command for each row by its RowState and skips Unchanged rows; by
            ' default the adapter then accepts each row it has written.
            da.Update(objTbl)
            ' Read after the update so any key value the insert wrote back into the row is what
            ' the caller receives.
            medicaltype_id = objTbl.Rows(0).Item("medicaltype_id")
            'merge hasil proses save ke tbl_MstMedicaltype_Temp
            Me.tbl_MstMedicaltype_Temp.Clear()
            ' Clear then Merge replaces the working table's content in place, keeping the text box
            ' bindings attached to the same table object.
            Me.tbl_MstMedicaltype_Temp.Merge(objTbl)
        Catch ox As OleDb.OleDbException
            Throw New Exception("Error Saving Data at Me.tcfMstMedicalType_SaveMaster(tbl_MstMedicaltype_Temp_Changes)" & Chr(13) & Chr(10) & "OLE DB Error: " & ox.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.tcfMstMedicalType_SaveMaster(tbl_MstMedicaltype_Temp_Changes)" & Chr(13) & Chr(10) & ex.Message)
        End Try
        Return True
    End Function

    Private Function tcfMstMedicalType_Print() As Boolean

    End Function
    ''' <summary>
    ''' Deletes the grid's current row only after a Yes answer. The before and after delete events
    ''' are raised whether or not a row was deleted, both carrying a bare key object.
    ''' </summary>
    Private Function tcfMstMedicalType_Delete() As Boolean
        Dim sMessage As String = ""
        Dim tempDataKey As Object

        tempDataKey = New Object

        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(tempDataKey)
        ' pada proses delete, hanya dilakukan preceding event, bisa saja 
        ' preceding event terjadi karena konfirmasi terhadap penghapusan data
        Me.Cursor = Cursors.WaitCursor

        'hanya implementasi pada main form tidak pada generated
        If Not Me.DgvMstMedicaltype.CurrentRow Is Nothing Then
            sMessage = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If sMessage = Windows.Forms.DialogResult.Yes Then
                Call Me.tcfMstMedicalType_DeleteRow(Me.DgvMstMedicaltype.CurrentRow.Index)
            End If
        End If

        RaiseEvent FormAfterDelete(tempDataKey)

        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Removes the record through the web service, then drops it from the list table and opens a
    ''' neighbouring record so the data tab does not keep showing the deleted one. Grid row indexes
    ''' match DefaultView indexes because the grid displays the table's default view.
    ''' </summary>
    Private Function tcfMstMedicalType_DeleteRow(ByVal rowIndex As Integer) As Boolean

        ' Memperhitungkan jika yang didelete adalah data pertama
        ' Memperhitungkan jika yang didelete adalah data terakhir

        Dim tempDataKey As String

        'mengambil data key dari grid (posisi kolom!)
        tempDataKey = Me.DgvMstMedicaltype.Rows.Item(rowIndex).Cells.Item("medicaltype_id").Value

        ' The service call comes first and has no Try, so if it throws, the exception leaves this
        ' method before the list table is touched.
        Me.wsDataset.uiMstMedicalType_DeleteRow(rowIndex, tempDataKey)

        'jika masih ada baris yang tersisa, tampilkan data pada baris : rowIndex-1
        If Me.DgvMstMedicaltype.Rows.Count > 1 Then

            ' Example with three rows, deleting index 0: row 1 is opened while it still sits at
            ' index 1, then row 0 is removed, so the former second record becomes the first and
            ' stays on screen.
            If rowIndex = 0 Then 'jika data pertama dihapus, tampilkan data pertama
                Dim rowIdx As Integer = rowIndex + 1
                Me.tcfMstMedicalType_OpenRow(rowIdx)
                Me.tbl_MstMedicaltype.Rows.Remove(Me.tbl_MstMedicaltype.DefaultView(rowIndex).Row)
            ElseIf rowIndex = Me.DgvMstMedicaltype.Rows.Count - 1 Then  'jika data terakhir dihapus , tampilkan data terakhir
                ' Example deleting index 2 of three: the neighbour at index 1 is opened before the
                ' removal, and removing a later row does not shift its index.
                Dim rowIdx As Integer = rowIndex - 1
                Me.tcfMstMedicalType_OpenRow(rowIdx)
                Me.tbl_MstMedicaltype.Rows.Remove(Me.tbl_MstMedicaltype.DefaultView(rowIndex).Row)
            Else
                'delete
                Me.tbl_MstMedicaltype.Rows.Remove(Me.tbl_MstMedicaltype.DefaultView(rowIndex).Row)

                ' For a middle row the removal comes first, which shifts the next record into
                ' rowIndex; deleting index 1 of three opens what was index 2.
                Me.tcfMstMedicalType_OpenRow(rowIndex)
            End If

        Else
            ' With a single row there is no neighbour to open, so the working table is emptied and
            ' the last list row removed.
            Me.tbl_MstMedicaltype_Temp.Clear()

            Me.tbl_MstMedicaltype.Rows.Remove(Me.tbl_MstMedicaltype.DefaultView(rowIndex).Row)

        End If
    End Function

    'view record procedure
    Private Function tcfMstMedicalType_OpenRow(ByVal rowIndex As Integer) As Boolean
        ' Reads the key from the grid row at rowIndex and loads that record into the data tab.
        ' Load errors are shown in a message box, not rethrown, and FormAfterOpenRow is raised
        ' even after a failure.
        Dim dbConn As New OleDbConnection(DSN)
        Dim medicaltype_id As String

        Dim plocationcode As String

        ' The key is taken by column name, so reordering grid columns does not change which cell
        ' is read.
        medicaltype_id = Me.DgvMstMedicaltype.Rows.Item(rowIndex).Cells.Item("medicaltype_id").Value

        plocationcode = ""

        Me.Cursor = Cursors.WaitCursor

        ' ******************
        ' Before Event
        RaiseEvent FormBeforeOpenRow(medicaltype_id)
        ' Implementing Code
        Try
            Call Me.tcfMstMedicalType_OpenRowMaster(plocationcode, medicaltype_id, dbConn) 'direferent untuk master dan detil

        Catch ex As Exception
            MessageBox.Show(ex.Message, "uiMstMedicalType: tcfMstMedicalType_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
        '
        ' After Event
        RaiseEvent FormAfterOpenRow(medicaltype_id)

        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Fetches the record through the open-row worker on its own thread, waits for it, and shows
    ''' it on the data tab as the unchanged baseline.
    ''' </summary>
    Private Function tcfMstMedicalType_OpenRowMaster(ByVal plocationcode As String, ByVal medicaltype_id As String, ByVal dbConn As OleDbConnection) As Boolean
        ' Reset before the worker starts; a True left from the previous open would end the wait
        ' loop at once and the code below would read the old dataset.
        finish = False
        ' The worker receives the key, an empty dataset, the service Url, this form instance and
        ' the channel, proxy and web credentials, in that order.
        objThreadClass = New clsThread_OpenRowmedicaltype(medicaltype_id, New DataSet, wsDataset.Url, Me, _CHANNEL, proxy, proxyip, proxyport, UserNameweb, UserPassword)
        objNewThread = New System.Threading.Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' Polls every 10 ms until finish is True; DoEvents keeps the window painting and handling
        ' input during the wait, and the loop has no time limit.
        While Not finish
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        ' Bindings are detached while the working table is rebuilt and re-attached afterwards, so
        ' the text boxes pick up the newly loaded row's values.
        Me.BindingStop()
        Me.tbl_MstMedicaltype_Temp.Clear()
        ' The first table of the returned dataset is taken as the record; ImportRow copies each
        ' row with its values into the working table's schema.
        For Each row As DataRow In mdataset.Tables(0).Rows
            Me.tbl_MstMedicaltype_Temp.ImportRow(row)
        Next
        ' AcceptChanges turns the imported row into the unchanged baseline, so any later
        ' GetChanges result reflects only what the user typed.
        Me.tbl_MstMedicaltype_Temp.AcceptChanges()
        Me.BindingStart()
        Me.tbl_MstMedicaltype_Temp_Size = clsUtil.GetDataTableSize(Me.tbl_MstMedicaltype_Temp)
        Return True
    End Function

    ''' <summary>
    ''' Moves to the first record. On the data tab the user is asked about unsaved edits first
    ''' (unless DATA_ISLOCKED), and a False answer cancels the move; on the list tab the move
    ''' happens at once.
    ''' </summary>
    Private Function tcfMstMedicalType_First() As Boolean
        Dim mMessage As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to first record ?"

        Dim currTab As Integer
        'Pada tab data, cek siapa tau terjadi perubahan sebelum pindah record.
        Dim Save As Boolean

        currTab = Me.ftabMain.SelectedIndex

        ' An empty grid has no record to move to, so the method does nothing.
        If Me.DgvMstMedicaltype.Rows.Count > 0 Then
            'jika ada perubahan data pada tbl_MstMedicaltype_Temp, maka tampilkan 
            'messagebox konfirmasi save data sebelum beralih ke record berikutnya

            If currTab = 1 Then    'artinya lagi ada di tab data

                If Me.DATA_ISLOCKED Then
                    Save = True
                Else
                    Save = Me.tcfMstMedicalType_ConfirmSaveBeforeMove(mMessage)
                End If
            Else
                Save = True
            End If

            If Save = True Then
                ' Setting CurrentCell changes the grid's current row and with it the shared list
                ' position; column 1 is used only because a cell has to be named.
                Me.DgvMstMedicaltype.CurrentCell = Me.DgvMstMedicaltype.Item(1, 0)

                Call Me.tcfMstMedicalType_RefreshPosition()
            End If
        End If
    End Function
    Private Function tcfMstMedicalType_Prev() As Boolean
        Dim mMessage As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to previous record ?"

        Dim currTab As Integer
        'Pada tab data, cek siapa tau terjadi perubahan sebelum pindah record.
        Dim Save As Boolean
        currTab = Me.ftabMain.SelectedIndex

        If Me.DgvMstMedicaltype.Rows.Count > 0 Then

            'jika ada perubahan data pada tbl_MstMedicaltype_Temp, maka tampilkan 
            'messagebox konfirmasi save data sebelum beralih ke record berikutnya
            If currTab = 1 Then 'artinya lagi ada di tab data

                If Me.DATA_ISLOCKED Then
                    Save = True
                Else
                    Save = Me.tcfMstMedicalType_ConfirmSaveBeforeMove(mMessage)
                End If
            Else
                Save = True
            End If

            If Save = True Then
                ' At row 0 there is no previous record: the prompt may already have run, but the
                ' selection stays where it is.
                If Me.DgvMstMedicaltype.CurrentCell.RowIndex > 0 Then
                    Me.DgvMstMedicaltype.CurrentCell = Me.DgvMstMedicaltype.Item(1, Me.DgvMstMedicaltype.CurrentCell.RowIndex - 1)
                    Call Me.tcfMstMedicalType_RefreshPosition()
                End If
            End If
        End If
    End Function
    Private Function tcfMstMedicalType_Next() As Boolean
        Dim mMessage As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to next record ?"

        Dim currTab As Integer

        'Pada tab data, cek siapa tau terjadi perubahan sebelum pindah record.
        Dim Save As Boolean

        currTab = Me.ftabMain.SelectedIndex
        If Me.DgvMstMedicaltype.Rows.Count > 0 Then
            'jika ada perubahan data pada tbl_MstMedicaltype_Temp, maka tampilkan 
            'messagebox konfirmasi save data sebelum beralih ke record berikutnya

            If currTab = 1 Then    'artinya lagi ada di tab data

                If Me.DATA_ISLOCKED Then
                    Save = True
                Else
                    Save = Me.tcfMstMedicalType_ConfirmSaveBeforeMove(mMessage)
                End If
            Else
                Save = True
            End If
            If Save = True Then
                ' Example with five rows: from index 4 the test 4 < 4 fails and nothing moves;
                ' from index 2 the cell moves to index 3.
                If Me.DgvMstMedicaltype.CurrentCell.RowIndex < (Me.DgvMstMedicaltype.Rows.Count - 1) Then
                    Me.DgvMstMedicaltype.CurrentCell = Me.DgvMstMedicaltype.Item(1, Me.DgvMstMedicaltype.CurrentCell.RowIndex + 1)

                    Call Me.tcfMstMedicalType_RefreshPosition()
                End If
            End If
        End If
    End Function
    Private Function tcfMstMedicalType_Last() As Boolean
        Dim mMessage As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes before move to last record ?"

        Dim currTab As Integer

        'Pada tab data, cek siapa tau terjadi perubahan sebelum pindah record.
        Dim Save As Boolean

        currTab = Me.ftabMain.SelectedIndex
        If Me.DgvMstMedicaltype.Rows.Count > 0 Then
            'jika ada perubahan data pada tbl_MstMedicaltype_Temp, maka tampilkan 
            'messagebox konfirmasi save data sebelum beralih ke record berikutnya

            If currTab = 1 Then    'artinya lagi ada di tab data

                If Me.DATA_ISLOCKED Then
                    Save = True
                Else
                    Save = Me.tcfMstMedicalType_ConfirmSaveBeforeMove(mMessage)
                End If
            Else
                Save = True
            End If

            If Save = True Then
                ' Rows.Count - 1 is the last index; with five rows this selects index 4.
                Me.DgvMstMedicaltype.CurrentCell = Me.DgvMstMedicaltype.Item(1, Me.DgvMstMedicaltype.Rows.Count - 1)

                Call Me.tcfMstMedicalType_RefreshPosition()
            End If
        End If
    End Function
    Private Function tcfMstMedicalType_RefreshPosition() As Boolean

        ' Only the data tab shows a single record, so only there must the newly current row be
        ' reloaded; on the list tab the grid selection is already the visible result.
        Select Case Me.ftabMain.SelectedIndex
            Case 1
                Call Me.tcfMstMedicalType_OpenRow(Me.DgvMstMedicaltype.CurrentRow.Index)
        End Select


    End Function

    ''' <summary>
    ''' Decides whether the user may leave the current record: True lets the caller proceed, False
    ''' keeps the user where they are. Unchanged data returns True with no prompt. Otherwise Yes
    ''' saves through local stored procedures in one transaction, No proceeds and leaves the edits
    ''' in the working table, and Cancel stays.
    ''' </summary>
    Private Function tcfMstMedicalType_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim DespoticDatabaseConnection As New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction

        Dim RowIdx As Integer = 0
        Dim MasterDataState As DataRowState

        'Setiap 1 recordnya discope, begin trans - commit/rollback trans harus di function yg sama
        Dim tempDataKey As Object = New Object    'temporary storage header key value
        Dim Save As Boolean = True
        Dim DataIsChanged As Boolean = False
        Dim SaveResult As uiBase.FormSaveResult

        'Move Info From textbox
        Me.BindingContext.Item(Me.tbl_MstMedicaltype_Temp).EndCurrentEdit()

        'dianggap jika data tidak berubah, hanya berpindahtab tanpa ada reaksi user-nya.
        If clsUtil.GetDataTableSize(Me.tbl_MstMedicaltype_Temp) = Me.tbl_MstMedicaltype_Temp_Size And Me.tbl_MstMedicaltype_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            ' Unchanged means the working table's size equals the baseline stored at the last open
            ' or new and no row is Modified. An opened record that is edited shows up as Modified;
            ' a new row that is typed into stays Added, so only the size test catches it.
            DataIsChanged = False
            Return True
        Else
            DataIsChanged = True
        End If

        ' DataIsChanged is always True when this line is reached, so the block always runs.
        If Not Me.DgvMstMedicaltype.CurrentCell Is Nothing Or DataIsChanged Then

            'Move Data From textbox
            Me.BindingContext.Item(Me.tbl_MstMedicaltype_Temp).EndCurrentEdit()

            '1. Tampung semua perubahan di tbl_MstMedicaltype_Temp
            Dim tbl_MstMedicaltype_Temp_Changes As DataTable = Me.tbl_MstMedicaltype_Temp.GetChanges()

            ' When GetChanges finds no pending row, the move proceeds without asking.
            If tbl_MstMedicaltype_Temp_Changes IsNot Nothing Then

                'Confirm Save
                Dim dr As System.Windows.Forms.DialogResult
                dr = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case dr

                    Case DialogResult.Yes

                        RaiseEvent FormBeforeSave(tempDataKey)

                        ' The connection is opened and the transaction begun only after a Yes
                        ' answer; the Finally below closes the connection on both success and
                        ' failure.
                        DespoticDatabaseConnection.Open()

                        dbTrans = DespoticDatabaseConnection.BeginTransaction

                        Try


                            'Ambil Data Header ke X
                            MasterDataState = Me.tbl_MstMedicaltype_Temp.Rows(0).RowState
                            tempDataKey = Me.tbl_MstMedicaltype_Temp.Rows(0).Item("medicaltype_id")
                            '----------

                            'save master
                            If tbl_MstMedicaltype_Temp_Changes IsNot Nothing Then
                                ' Unlike the toolbar save, this path writes through
                                ' tcfMstMedicalType_SaveMaster on the local connection inside
                                ' dbTrans rather than through the web service.
                                Dim success As Boolean = tcfMstMedicalType_SaveMaster(DespoticDatabaseConnection, dbTrans, tempDataKey, tbl_MstMedicaltype_Temp_Changes, MasterDataState)
                                If success = False Then
                                    Throw New Exception("Cannot Save Master Data")
                                End If
                                Me.tbl_MstMedicaltype_Temp.AcceptChanges()
                            End If

                            '--- tutup transaksi -------
                            dbTrans.Commit()
                            '---------------------------

                            'merge data hasil perubahan ke tbl_MstMedicaltype
                            If (MasterDataState = DataRowState.Added) Then      'Info from Autogen
                                ' The list table is merged only after Commit, so a save that ends
                                ' in the Catch never reaches the grid.
                                Me.tbl_MstMedicaltype.Merge(Me.tbl_MstMedicaltype_Temp)
                                Me.BindingContext.Item(Me.tbl_MstMedicaltype).Position = Me.BindingContext.Item(Me.tbl_MstMedicaltype).Count

                            ElseIf (MasterDataState = DataRowState.Modified) Then
                                ' Same remove-and-merge as the toolbar save: in an unsorted view
                                ' the edited record is reinserted at the end of the list.
                                RowIdx = Me.BindingContext.Item(Me.tbl_MstMedicaltype).Position

                                Me.tbl_MstMedicaltype.Rows.Remove(Me.tbl_MstMedicaltype.DefaultView(RowIdx).Row)
                                Me.tbl_MstMedicaltype.Merge(Me.tbl_MstMedicaltype_Temp)
                                Me.BindingContext.Item(Me.tbl_MstMedicaltype).Position = Me.BindingContext.Item(Me.tbl_MstMedicaltype).Count

                            End If

                            SaveResult = uiBase.FormSaveResult.SaveSuccess

                            Dim sMsg As String = "Data Saved"
                            MessageBox.Show(sMsg, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                            Save = True

                        Catch ex As Exception
                            ' Rollback undoes the stored-procedure writes, and returning False
                            ' keeps the user on the record.
                            dbTrans.Rollback()
                            SaveResult = uiBase.FormSaveResult.SaveError
                            Dim sMsg As String = "Data Cannot Be Saved" & Chr(13) & Chr(10) & ex.Message

                            MessageBox.Show(sMsg, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                            Save = False
                        Finally
                            DespoticDatabaseConnection.Close()
                        End Try

                        RaiseEvent FormAfterSave(tempDataKey, SaveResult)
                    ' No lets the move go ahead without saving; the edits stay in the working
                    ' table until the next open or new replaces them.
                    Case DialogResult.No
                        Save = True
                    Case DialogResult.Cancel
                        Save = False
                    ' A Yes/No/Cancel box never returns Abort, Retry or Ignore; Save would keep
                    ' its initial True for them.
                    Case DialogResult.Abort
                    Case DialogResult.Retry
                    Case DialogResult.Ignore
                End Select
            Else
                Save = True
            End If
        End If

        Return Save

    End Function

    ''' <summary>
    ''' Returns True to stop a save. Control leaves the Try at once, so the function reaches its end
    ''' and returns the Boolean default, False.
    ''' </summary>
    Private Function tcfMstMedicalType_FormError() As Boolean
        Try
            ' Return True jika terjadi Error
            Exit Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
    End Function

    Private Sub tcfMstMedicalType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

#Region " Get Module Definition "
        ' Set-up order: module parameters, grid data source, program settings, service Url,
        ' layout, bindings, and finally a blank new row so the data tab has something to edit.
        Dim objParColl As New Collection
        ' Parameters are read only when Browser is set; otherwise the field defaults stay,
        ' including channel TTV and both channel flags False.
        If Not (Browser Is Nothing) Then
            objParColl = Me.GetParameterCollection(Me.Parameter)
            Me._PROGID = Me.GetValueFromParameter(objParColl, "PROGID")
            Me._SESSIONID = Me.GetValueFromParameter(objParColl, "SESSIONID")
            Me._CHANNEL = Me.GetValueFromParameter(objParColl, "CHANNEL")
            Me._CHANNEL_CANBE_CHANGED = Me.GetBolValueFromParameter(objParColl, "CHANNEL_CANBE_CHANGED")
            Me._CHANNEL_CANBE_BROWSED = Me.GetBolValueFromParameter(objParColl, "CHANNEL_CANBE_BROWSED")
        End If
#End Region

#Region " Link DataGridview to Dataset "
        Me.DgvMstMedicaltype.DataSource = Me.tbl_MstMedicaltype
#End Region

#Region " Merge Module Definition to tbl_MstSetting "

        'Merge tbl_MstSetting with  tbl_MstSettingProgram
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' Settings are merged only for the control named MainControl inside a browser, or
            ' outside a browser when the product is not TransBrowser.
            Call Me.MergeProgramSetting(Me._PROGID)
        End If
#End Region

#Region " Webservice Url "
        Me.wsDataset.Url = Me.ServiceUrl
#End Region

#Region " Initialization "
        Call Me.InitLayoutUI()

        Call Me.BindingStop()
        Call Me.BindingStart()
        'buat new
        Call Me.tcfMstMedicalType_NewData()
#End Region

#Region " Control Enabled or Disabled Based on Access Rights "
        ' Toolbar state matches the list tab (index 0); ftabMain_SelectedIndexChanged keeps it in
        ' step after every tab change.
        tbtnSave.Enabled = False

        tbtnDel.Enabled = False

        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True

#End Region

        '=================== Channel =================
        Me.chkSearchChannel.Enabled = Me._CHANNEL_CANBE_CHANGED
        ' The combo's SelectedValue is the channel tcfMstMedicalType_Retrieve passes to DataFill,
        ' so disabling the combo fixes the channel for this form.
        Me.cboSearchChannel.Enabled = Me._CHANNEL_CANBE_BROWSED

        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
        End If
    End Sub

    ''' <summary>
    ''' Runs after the tab has changed. Index 0 enables only list actions; index 1 enables editing
    ''' actions and at once loads the grid's current row, or starts a blank record when no row is
    ''' current.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged

        Select Case Me.ftabMain.SelectedIndex
            Case 0      '"List"
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnLoad.Enabled = True
                Me.tbtnQuery.Enabled = True
                Me.tbtnRowAdd.Enabled = False
                Me.tbtnRowDel.Enabled = False

                Me.ftabMain.TabPages.Item(0).BackColor = Color.WhiteSmoke
                Me.ftabMain.TabPages.Item(1).BackColor = Color.Gainsboro

            Case 1      'Data
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnLoad.Enabled = False
                Me.tbtnQuery.Enabled = False
                Me.tbtnRowAdd.Enabled = True
                Me.tbtnRowDel.Enabled = True

                Me.ftabMain.TabPages.Item(0).BackColor = Color.Gainsboro
                Me.ftabMain.TabPages.Item(1).BackColor = Color.WhiteSmoke

                If Not Me.DgvMstMedicaltype.CurrentRow Is Nothing Then
                    Call Me.tcfMstMedicalType_OpenRow(Me.DgvMstMedicaltype.CurrentRow.Index)
                Else
                    Call Me.tcfMstMedicalType_NewData()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Runs before the tab changes, while SelectedIndex still holds the tab being left. Leaving tab
    ''' 0 calls ConfirmSaveBeforeMove, and a False result sets e.Cancel so the tab stays; leaving
    ''' tab 1 asks nothing.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim btnClick As Boolean
        Dim mMessage As String = "Data has been changed. " & Chr(13) & Chr(10) & "Save data changes ?"

        Select Case Me.ftabMain.SelectedIndex
            Case 0
                btnClick = Me.tcfMstMedicalType_ConfirmSaveBeforeMove(mMessage)
                If btnClick = False Then
                    e.Cancel = True
                End If
                Exit Select
            Case 1

        End Select
    End Sub

    Private Sub DgvMstMedicaltype_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstMedicaltype.CellDoubleClick
        ' Header cells report -1 as their row or column index, so double-clicks on headers are
        ' ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If
        If Not (Me.DgvMstMedicaltype.CurrentRow Is Nothing) Then
            ' Moving to tab 1 runs the tab handlers above, which load the current row.
            Me.ftabMain.SelectedIndex = 1
        End If
    End Sub

    'receive return parameter dari Class_OpenRow
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        ' mdataset is stored before finish, so once the waiting loop sees finish as True, the
        ' dataset it reads already belongs to this call.
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    Private Sub PnlDataFooter_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlDataFooter.Paint

    End Sub

#End Region

End Class
