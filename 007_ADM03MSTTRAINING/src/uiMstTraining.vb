Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Threading
Imports ADM03MSTTRAINING.clsUtil
Imports ADM03MSTTRAINING.uiBase
Imports ADM03MSTTRAINING.wsHRMS

Partial Public Class uiMstTraining
    Inherits uiBase

#Region " Header UI "
    'Open With Parameter:
    '   PROGID=Program ID
    '   SESSIONID=Application Session ID
    '   Company=Product Id of Company
    '   COMPANY_CANBE_CHANGED=yes/no (visible)
    '   Company_CANBE_BROWSED=yes/no (enabled)

#End Region

#Region " Declarations "

    'UI Name and Const Values
    Private Const mUiName As String = "Master Training Type"

    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Set together with the search panel's visibility and the Query button's checked state by
    ''' btnQuery_Click.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, First/Prev/Next/Last on the detail tab move without asking to save pending edits.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Size of the detail table taken right after a blank row is created or a record is loaded.
    ''' uiMstTrainingType_ConfirmSaveBeforeMove compares the current size against it to tell whether
    ''' the user has typed anything.
    ''' </summary>
    Private tbl_MstTrainingtype_Temp_Size As Long
    ''' <summary>
    ''' The list table shown in the grid, filled one page at a time by uiMstTrainingType_Retrieve.
    ''' Both tables come from the same factory, so they share a schema and Merge can copy saved rows
    ''' from the detail table into this one.
    ''' </summary>
    Private tbl_MstTrainingtype As DataTable = clsDataset.CreateTblMstTrainingtype()
    ''' <summary>
    ''' The one-row detail table that the text boxes on the second tab are bound to. Every load,
    ''' new-record, save and confirm path clears and refills this table.
    ''' </summary>
    Private tbl_MstTrainingtype_Temp As DataTable = clsDataset.CreateTblMstTrainingtype()
    ''' <summary>
    ''' Web service proxy used by the toolbar Save and by Delete. Its Url is assigned on Load,
    ''' before any call is made.
    ''' </summary>
    Friend wsDataset As New ADM03MSTTRAINING.wsHRMS.wsHRMS02
    ''' <summary>
    ''' Shown while uiMstTrainingType_OpenRow fetches a record and hidden in its Finally block.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Despite the name, this is the page size (rows per page). It is read from bnrow in Retrieve
    ''' and used to divide the total row count into pages.
    ''' </summary>
    Friend Page As Integer
    Private bolcancelnewdialog As Boolean = True
    Private bolconfirmsavebeforemove As Boolean = True
    Private objNewThread As Thread
    ''' <summary>
    ''' These three fields are written only by receiveThread.
    ''' </summary>
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False
    ''' <summary>
    ''' The fields from here down hold the launch parameters parsed on Load. The initial values stay
    ''' in effect when the form runs without a Browser.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _Company As String = "ObbeTec"
    Private _CHANNEL As String = "HR"
    Private _Company_CANBE_CHANGED As Boolean = False
    Private _Company_CANBE_BROWSED As Boolean = False

#End Region

#Region " Event Declarations "

#Region " uiBase Event Declarations "

    ''' <summary>
    ''' Private hooks raised around open, save, new and delete. The id is passed ByRef, so a handler
    ''' can see or replace the record key.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)

#End Region

#End Region

#Region " Implmented uiBase Command Button "

    ''' <summary>
    ''' Toggles the search panel. The Query button's check state and FILTER_QUERY_MODE are kept in
    ''' step with whether the panel is visible.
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
    ''' Creates a blank record on the detail tab. From the list tab it first switches tabs; from the
    ''' detail tab it first offers to save pending edits.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Cursor = Cursors.WaitCursor
        ' Switching to tab 1 also fires SelectedIndexChanged, which opens the grid's current row.
        ' uiMstTrainingType_NewData below then replaces that row with a blank one.
        If ftabMain.SelectedIndex = 0 Then
            'Do action
            ftabMain.SelectedIndex = 1
        Else
            'Do Confirmation 
            Dim msg As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
            ' False means the user chose Cancel or the save failed. In that case the current edits
            ' stay on screen and no blank row is created.
            Dim isSuccessSaveBeforeMove As Boolean = uiMstTrainingType_ConfirmSaveBeforeMove(msg)
            If isSuccessSaveBeforeMove = False Then
                Cursor = Cursors.Arrow
                Exit Function
            End If
        End If
        'New DataRow
        uiMstTrainingType_NewData()
        Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    Public Overrides Function btnLoad_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Retrieve()
        Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    Public Overrides Function btnSave_Click() As Boolean
        ' uiMstTrainingType_FormError returns True to stop the save. As written, it does so only
        ' when its own block throws.
        If uiMstTrainingType_FormError() Then Return True
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Save()
        Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Print()
        Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Delete()
        Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    Public Overrides Function btnRowAdd_Click() As Boolean
        Cursor = Cursors.WaitCursor
        Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function
    Public Overrides Function btnRowDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnFirst_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_First()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Prev()
        Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Next()
        Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstTrainingType_Last()
        Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region

#Region " Overide uiBase "

#End Region

#Region " Custom Method "

    ''' <summary>
    ''' Defines the grid's eight bound text columns. The key trainingtype_id must stay, because
    ''' DeleteRow and OpenRow read the ID cell by that name.
    ''' </summary>
    Private Function FormatDgvMstTrainingtype(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                    "trainingtype_modifydate", _
                    "trainingtype_modifydate", _
                    "trainingtype_modifydate", _
                    100)
        objDgv.Columns.Clear()
        ' Column order matters. The navigation methods set CurrentCell to column index 1 (Name),
        ' so at least two columns must exist.
        objDgv.Columns.AddRange(New DataGridViewColumn() _
                           {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                            "trainingtype_id", _
                            "ID", _
                            "trainingtype_id", _
                            100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                            "trainingtype_name", _
                            "Name", _
                            "trainingtype_name", _
                            100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                            "trainingtype_description", _
                            "Desc", _
                            "trainingtype_description", _
                            100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                            "trainingtype_category", _
                            "Category", _
                            "trainingtype_category", _
                            100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                            "trainingtype_createby", _
                            "Createby", _
                            "trainingtype_createby", _
                            100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                            "trainingtype_createdate", _
                            "Createdate", _
                            "trainingtype_createdate", _
                            100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                            "trainingtype_modifyby", _
                            "Modifyby", _
                            "trainingtype_modifyby", _
                            100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                             "trainingtype_modifydate", _
                             "Modifydate", _
                             "trainingtype_modifydate", _
                             100)})
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' With auto-generation off, the grid shows only the columns above, even though the
            ' list table also carries the "rows" total column.
            .AutoGenerateColumns = False
            ' The grid is view-only. All edits happen through the bound text boxes on the detail
            ' tab.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
    End Function
    ''' <summary>
    ''' Sets up the fixed layout once on Load. The tab control stretches with the form, the search
    ''' panel starts hidden, the grid fills the list panel, and the row add/delete tools are hidden.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean
        'Initialize tabMain
        ftabMain.Anchor = AnchorStyles.Bottom
        ' Anchoring to all four sides makes the tab control resize with its container.
        ftabMain.Anchor += AnchorStyles.Top
        ftabMain.Anchor += AnchorStyles.Right
        ftabMain.Anchor += AnchorStyles.Left
        ' Gainsboro marks the inactive tab and WhiteSmoke the active one. SelectedIndexChanged
        ' uses the same scheme.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

        'Init List UI
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False

        PnlDfMain.Dock = DockStyle.Fill
        DgvMstTraining.Dock = DockStyle.Fill
        FormatDgvMstTrainingtype(DgvMstTraining)
        'disable method
        tbtnRowAdd.Visible = False
        tbtnRowDel.Visible = False
        ToolStripSeparator4.Visible = False
    End Function

    ''' <summary>
    ''' Removes every text box binding to the detail table. It must run before BindingStart, because
    ''' adding a second binding to a control's Text property throws.
    ''' </summary>
    Private Function BindingStop() As Boolean
        'Bind
        Me.obj_Trainingtype_id.DataBindings.Clear()
        Me.obj_Trainingtype_name.DataBindings.Clear()
        Me.obj_Trainingtype_description.DataBindings.Clear()
        Me.obj_Trainingtype_category.DataBindings.Clear()
        Me.obj_Trainingtype_createby.DataBindings.Clear()
        Me.obj_Trainingtype_createdate.DataBindings.Clear()
        Me.obj_Trainingtype_modifyby.DataBindings.Clear()
        Me.obj_Trainingtype_modifydate.DataBindings.Clear()
        Return True

    End Function
    ''' <summary>
    ''' Binds each detail text box's Text to one column of the detail table. The boxes follow the
    ''' current row of the form's BindingContext for that table, which is the same manager that
    ''' NewData and the save paths call EndCurrentEdit on.
    ''' </summary>
    Private Function BindingStart() As Boolean
        'Binding tbl_MstTrainingtype_Temp Data
        Me.obj_Trainingtype_id.DataBindings.Add(New Binding("Text", _
                                                        Me.tbl_MstTrainingtype_Temp, _
                                                        "trainingtype_id"))
        Me.obj_Trainingtype_name.DataBindings.Add(New Binding("Text", _
                                                        Me.tbl_MstTrainingtype_Temp, _
                                                        "trainingtype_name"))
        Me.obj_Trainingtype_description.DataBindings.Add(New Binding("Text", _
                                                        Me.tbl_MstTrainingtype_Temp, _
                                                        "trainingtype_description"))
        Me.obj_Trainingtype_category.DataBindings.Add(New Binding("Text", _
                                                        Me.tbl_MstTrainingtype_Temp, _
                                                        "trainingtype_category"))
        Me.obj_Trainingtype_createby.DataBindings.Add(New Binding("Text", _
                                                        Me.tbl_MstTrainingtype_Temp, _
                                                        "trainingtype_createby"))
        Me.obj_Trainingtype_createdate.DataBindings.Add(New Binding("Text", _
                                                        Me.tbl_MstTrainingtype_Temp, _
                                                        "trainingtype_createdate"))
        Me.obj_Trainingtype_modifyby.DataBindings.Add(New Binding("Text", _
                                                        Me.tbl_MstTrainingtype_Temp, _
                                                        "trainingtype_modifyby"))
        Me.obj_Trainingtype_modifydate.DataBindings.Add(New Binding("Text", _
                                                        Me.tbl_MstTrainingtype_Temp, _
                                                        "trainingtype_modifydate"))
        Return True
    End Function


    ''' <summary>
    ''' Replaces the detail record with one blank row and records the size snapshot for change
    ''' detection.
    ''' </summary>
    Private Function uiMstTrainingType_NewData() As Boolean
        RaiseEvent FormBeforeNew()
        tbl_MstTrainingtype_Temp.Clear()
        ' Closes any pending edit on the emptied table before AddNew.
        Me.BindingContext(tbl_MstTrainingtype_Temp).EndCurrentEdit()
        Try
            ' AddNew goes through the currency manager so the bound boxes point at the new row.
            ' EndCurrentEdit then commits it to the table, where its RowState is Added.
            Me.BindingContext(tbl_MstTrainingtype_Temp).AddNew()
            Me.BindingContext(tbl_MstTrainingtype_Temp).EndCurrentEdit()
            ' The snapshot is taken after the blank row exists. Later, a size different from this
            ' means the user entered data.
            tbl_MstTrainingtype_Temp_Size = clsUtil.GetDataTableSize(tbl_MstTrainingtype_Temp)
        Catch ex As Exception
            ' Only the exception's Source is shown, not its message.
            MessageBox.Show(ex.Source)
        End Try

    End Function
    ''' <summary>
    ''' Loads one page of the list from the server into tbl_MstTrainingtype, applies the optional
    ''' search filter, and updates the total-pages box and navigator buttons.
    ''' </summary>
    Private Function uiMstTrainingType_Retrieve() As Boolean

        Dim I32MaxRow As Int32
        Dim key As String = ""
        Dim Rows As Int32 = 0
        Dim czText As String = ""
        Dim czWhere_Adv As String = ""
        Dim czSelectedItem As String = CStr(cboCategories.SelectedItem)
        key = czWhere_Adv


        ' The list is emptied before the page-size check. A non-positive bnrow value therefore
        ' leaves the grid empty and exits without querying.
        tbl_MstTrainingtype.Clear()
        Try
            ' bnrow holds the page size. A non-numeric value makes CInt throw, and the catch below
            ' shows the message.
            Page = CInt(bnrow.Text)
            If Page <= 0 Then
                Exit Function
            End If


            ' With the category box unchecked, or with a selected item other than ID, DESCRIPTION
            ' or NAME, the key stays empty and the page is fetched unfiltered.
            If chkCategories.Checked = True Then

                'Advance Search by ID
                If czSelectedItem = "ID" Then
                    ' ID uses RefParser on the ID text box. NAME and DESCRIPTION use RefParserLike
                    ' on the same text box.
                    czText = RefParser("trainingtype_id", txtSearchID)
                    If czWhere_Adv = "" Then
                        czWhere_Adv = " (" & czText & ") "

                    Else
                        czWhere_Adv += " AND  (" & czText & ") "
                    End If

                End If
                If czSelectedItem = "DESCRIPTION" Then
                    czText = RefParserLike("trainingtype_description", txtSearchID)

                    If czWhere_Adv = "" Then
                        czWhere_Adv = " (" & czText & ") "

                    Else
                        czWhere_Adv += " AND  (" & czText & ") "
                    End If

                End If
                If czSelectedItem = "NAME" Then
                    czText = RefParserLike("trainingtype_name", txtSearchID)

                    If czWhere_Adv = "" Then
                        czWhere_Adv = " (" & czText & ") "

                    Else
                        czWhere_Adv += " AND  (" & czText & ") "
                    End If

                End If

            End If

            key = czWhere_Adv
            ' Fills the list through the paged query "gcMstTraining_SelectWS". The arguments are
            ' the filter key, the current page number from bnpage, the page size and the channel.
            DataFillPage(tbl_MstTrainingtype, "gcMstTraining_SelectWS", key, _
                         CInt(bnpage.Text), Page, _CHANNEL)


            If tbl_MstTrainingtype.Rows.Count > 0 Then
                ' Each returned row carries the total matching row count in its "rows" column, so
                ' the first row is enough. With no rows the total stays 0.
                Rows = CInt(tbl_MstTrainingtype.Rows(0)("rows"))
            End If

            DgvMstTraining.DataSource = tbl_MstTrainingtype
            ' This is a ceiling division of the total rows by the page size. For example, 45 rows
            ' at 20 per page gives 45 Mod 20 = 5, so Floor(2.25)+1 = 3 pages. 40 rows gives 40/20
            ' = 2 pages.
            bntotalPages.Text = IIf(Rows Mod Page > 0, Math.Floor(Rows / Page) + 1, _
                        Rows / Page)
            ' Must run after bntotalPages is updated, because it compares that box with bnpage to
            ' enable the navigator buttons.
            FormatToolbarList()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' The toolbar save. It sends the changed detail row to the web service, reloads the detail
    ''' table, and updates the matching row in the list.
    ''' </summary>
    Private Function uiMstTrainingType_Save() As Boolean
        Dim MasterDataTrans As OleDbTransaction
        Dim DbConn As OleDbConnection = New OleDbConnection(DSN)
        Dim contentid As Object = New Object
        Dim i32Index As Int32 = 0
        Dim MasterDataState As DataRowState
        Dim isSuccess As Boolean
        Dim saveResult As FormSaveResult
        Dim dSet As New DataSet
        Dim objMasterChanged As DataTable
        Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(contentid)
        ' Pushes any value still being typed into a bound box into the row. Without this,
        ' GetChanges could miss the last edit.
        BindingContext(tbl_MstTrainingtype_Temp).EndCurrentEdit()
        'Use Temporary Master TRANSACTION Data "tbl_MstTrainingtype_Temp" 
        objMasterChanged = tbl_MstTrainingtype_Temp.GetChanges
        If Not objMasterChanged Is Nothing Then
            Try
                ' The detail table holds a single row, so its state (Added or Modified) decides
                ' how the list is updated afterwards.
                MasterDataState = tbl_MstTrainingtype_Temp.Rows(0).RowState
                contentid = tbl_MstTrainingtype_Temp.Rows(0).Item("trainingtype_id")
                If Not objMasterChanged Is Nothing Then
                    ' The changes copy is wrapped in a new DataSet under the name
                    ' "tbl_TrainingType_Temp", because the service takes a DataSet. That same name
                    ' is used below to read the table back.
                    dSet.Tables.Add(objMasterChanged)
                    dSet.Tables(dSet.Tables.Count - 1).TableName = "tbl_TrainingType_Temp"
                End If
                isSuccess = wsDataset.uiMstTrainingType_Save(dSet, contentid, _
                                                        UserName)
                ' A False return is turned into an exception, so it reaches the same error message
                ' and SaveError result as any other failure.
                If Not isSuccess Then Throw New Exception("Cannot Save Master Data")

                If Not objMasterChanged Is Nothing Then
                    tbl_MstTrainingtype_Temp.Clear()
                    tbl_MstTrainingtype_Temp.Merge(dSet.Tables("tbl_TrainingType_Temp"))
                    ' Marking the reloaded row unchanged makes GetChanges return Nothing. A
                    ' repeated Save then reports no changes.
                    tbl_MstTrainingtype_Temp.AcceptChanges()
                End If

                If MasterDataState = DataRowState.Added Then
                    ' A new record is appended to the list, and the list position moves to the
                    ' end, where it was added.
                    tbl_MstTrainingtype.Merge(tbl_MstTrainingtype_Temp)
                    BindingContext(tbl_MstTrainingtype).Position = BindingContext(tbl_MstTrainingtype).Count
                ElseIf MasterDataState = DataRowState.Modified Then
                    'Get Pointer Index
                    i32Index = BindingContext(tbl_MstTrainingtype).Position
                    ' The edited record is located by the list position, which is the grid's
                    ' current row that was opened. It is read through DefaultView so it follows
                    ' the view order. The old copy is removed before the saved copy is merged in,
                    ' so the list ends up with one row for the record.
                    tbl_MstTrainingtype.Rows.Remove(tbl_MstTrainingtype.DefaultView(i32Index).Row)
                    'Merge with Temporary Master TRANSACTION Data
                    tbl_MstTrainingtype.Merge(tbl_MstTrainingtype_Temp)
                    'Relocate IPrimaryDataBind Pointer Index
                    BindingContext(tbl_MstTrainingtype).Position = BindingContext(tbl_MstTrainingtype).Count
                End If
                saveResult = FormSaveResult.SaveSuccess
                If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                saveResult = FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
            End Try
        Else
            ' No pending changes leads here. The Nochanges result is still passed to
            ' FormAfterSave.
            saveResult = FormSaveResult.Nochanges
            If True Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        RaiseEvent FormAfterSave(contentid, saveResult)
        Cursor = Cursors.Arrow

    End Function
    ''' <summary>
    ''' Writes the changed detail rows straight to the database inside the caller's open
    ''' transaction. Added rows go through the insert procedure and Modified rows through the update
    ''' procedure. The saved id is returned through trainingtype_id.
    ''' </summary>
    Private Function uiMstTrainingType_SaveMaster(ByRef dbConn As OleDbConnection,
                                              ByRef dbTrans As OleDbTransaction,
                                              ByRef trainingtype_id As Object,
                                              ByVal objTbl As DataTable,
                                              ByVal MasterDataState As DataRowState) As Boolean
        Dim dbInsCmd As OleDbCommand = New OleDbCommand("emp_MstTrainingtype_Insert", dbConn)
        Dim dbUpdCmd As OleDbCommand = New OleDbCommand("emp_MstTrainingtype_Update", dbConn)
        Dim dbDAdapter As OleDbDataAdapter
        ' Do Insert
        With dbInsCmd
            .CommandType = CommandType.StoredProcedure
            ' OLE DB binds these parameters by position, not by name. The order added here must
            ' match the stored procedure's parameter order.
            .Parameters.Add(New OleDbParameter("@trainingtype_id", OleDbType.VarWChar, 100, "trainingtype_id"))
            .Parameters.Add(New OleDbParameter("@trainingtype_name", OleDbType.VarWChar, 100, "trainingtype_name"))
            .Parameters.Add(New OleDbParameter("@trainingtype_description", OleDbType.VarWChar, 400, "trainingtype_description"))
            .Parameters.Add(New OleDbParameter("@trainingtype_category", OleDbType.VarWChar, 100, "trainingtype_category"))
            ' This parameter has no source column, and its value is set to UserName below. The
            ' current user is therefore stamped as creator on insert, whatever the row holds.
            .Parameters.Add(New OleDbParameter("@trainingtype_createby", OleDbType.VarWChar, 80))
            .Parameters.Add(New OleDbParameter("@trainingtype_createdate", OleDbType.DBTimeStamp, 4, "trainingtype_createdate"))
            .Parameters.Add(New OleDbParameter("@trainingtype_modifyby", OleDbType.VarWChar, 80, "trainingtype_modifyby"))
            .Parameters.Add(New OleDbParameter("@trainingtype_modifydate", OleDbType.DBTimeStamp, 4, "trainingtype_modifydate"))

            .Parameters("@trainingtype_createby").Value = UserName
        End With
        ' Do Update
        With dbUpdCmd
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New OleDbParameter("@trainingtype_id", OleDbType.VarWChar, 100, "trainingtype_id"))
            .Parameters.Add(New OleDbParameter("@trainingtype_name", OleDbType.VarWChar, 100, "trainingtype_name"))
            .Parameters.Add(New OleDbParameter("@trainingtype_description", OleDbType.VarWChar, 400, "trainingtype_description"))
            .Parameters.Add(New OleDbParameter("@trainingtype_category", OleDbType.VarWChar, 100, "trainingtype_category"))
            .Parameters.Add(New OleDbParameter("@trainingtype_createby", OleDbType.VarWChar, 80, "trainingtype_createby"))
            .Parameters.Add(New OleDbParameter("@trainingtype_createdate", OleDbType.DBTimeStamp, 4, "trainingtype_createdate"))
            ' Likewise, modifyby is fixed to UserName on update rather than taken from the row.
            .Parameters.Add(New OleDbParameter("@trainingtype_modifyby", OleDbType.VarWChar, 80))
            .Parameters.Add(New OleDbParameter("@trainingtype_modifydate", OleDbType.DBTimeStamp, 4, "trainingtype_modifydate"))

            .Parameters("@trainingtype_modifyby").Value = UserName
        End With
        ' Both commands must run in the caller's transaction on the already-open connection. The
        ' caller commits, or rolls back on exception.
        dbInsCmd.Transaction = dbTrans
        dbUpdCmd.Transaction = dbTrans
        dbDAdapter = New OleDbDataAdapter
        dbDAdapter.UpdateCommand = dbUpdCmd
        dbDAdapter.InsertCommand = dbInsCmd
        Try
            ' The adapter picks the command per row from its RowState. No DeleteCommand is set, so
            ' only inserts and updates are expected here.
            dbDAdapter.Update(objTbl)
            trainingtype_id = objTbl.Rows(0).Item("trainingtype_id")

            ' The detail table is reloaded from the rows just written, so it reflects what was
            ' sent to the database.
            tbl_MstTrainingtype_Temp.Clear()

            tbl_MstTrainingtype_Temp.Merge(objTbl)

        Catch errOleDb As OleDbException
            ' Any failure is rethrown with this location prefix. The method therefore returns True
            ' only on success, and the caller's rollback handles errors.
            Throw New Exception("Error Saving Data at Me.uiMstTrainingType_SaveMaster(tbl_MstTrainingtype_Temp_Changes)" & _
                               vbCrLf & _
                               "OLE DB Error: " & _
                               errOleDb.Message)
        Catch ex As Exception
            Throw New Exception("Error Saving Data at Me.uiMstTrainingType_SaveMaster(tbl_MstTrainingtype_Temp_Changes)" & _
                               vbCrLf & _
                               ex.Message)
        End Try

        Return True

    End Function

    Private Function uiMstTrainingType_Print() As Boolean

    End Function
    ''' <summary>
    ''' Asks for confirmation and deletes the grid's current row. The before/after delete hooks run
    ''' even when there is no row or the user declines.
    ''' </summary>
    Private Function uiMstTrainingType_Delete() As Boolean
        Dim msg As String = ""
        Dim contentid As Object = New Object
        Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeDelete(contentid)
        Cursor = Cursors.WaitCursor
        If Not DgvMstTraining.CurrentRow Is Nothing Then
            'Confirm user for delete data
            msg = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = vbYes Then
                ' The grid index is passed on. DeleteRow maps it back to the underlying DataRow.
                uiMstTrainingType_DeleteRow(DgvMstTraining.CurrentRow.Index)
            End If
        End If
        RaiseEvent FormAfterDelete(contentid)
        Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Deletes the record on the server, removes it from the list, and opens a neighbouring record
    ''' in the detail table.
    ''' </summary>
    Private Function uiMstTrainingType_DeleteRow(ByVal rowIndex As Int32) As Boolean

        ' The id and the bound DataRow are captured before anything is removed. Once the row is
        ' gone, the index refers to a different record.
        Dim trainingtype_id As String = DgvMstTraining.Rows(rowIndex).Cells("trainingtype_id").Value
        Dim delRow As DataRow = CType(DgvMstTraining.Rows(rowIndex).DataBoundItem, DataRowView).Row
        Dim aa As Int32
        Try
            wsDataset.uiMstTrainingType_DeleteRow(trainingtype_id)
            ' The neighbour is chosen so the grid index stays valid. Take 5 rows. Deleting index 0
            ' opens index 1 and then removes row 0. Deleting index 4 opens index 3. Deleting index
            ' 2 removes the row first, so index 2 now holds the former row 3, and opens that.
            If DgvMstTraining.Rows.Count > 1 Then
                'Data member more than 1
                If rowIndex = 0 Then
                    aa = rowIndex + 1
                    uiMstTrainingType_OpenRow(aa)
                    tbl_MstTrainingtype.Rows.Remove(delRow)
                ElseIf rowIndex = DgvMstTraining.Rows.Count - 1 Then
                    aa = rowIndex - 1
                    uiMstTrainingType_OpenRow(aa)
                    tbl_MstTrainingtype.Rows.Remove(delRow)
                Else
                    tbl_MstTrainingtype.Rows.Remove(delRow)
                    uiMstTrainingType_OpenRow(rowIndex)
                End If
            Else
                'Data member only 1
                tbl_MstTrainingtype_Temp.Clear()
                tbl_MstTrainingtype.Rows.Remove(delRow)
            End If
        Catch errOleDb As OleDbException
            MessageBox.Show(errOleDb.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Loads the record behind the given grid row into the detail table. It shows the loading form
    ''' while it works and reports errors in a message box instead of rethrowing.
    ''' </summary>
    Private Function uiMstTrainingType_OpenRow(ByVal rowIndex As Int32) As Boolean
        Dim dbConn As OleDbConnection = New OleDbConnection(DSN)
        ' The key is read from the grid cell, not from the list table, so it reflects the grid's
        ' current sort.
        Dim pkp_id As String = DgvMstTraining.Rows(rowIndex).Cells("trainingtype_id").Value
        Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeOpenRow(pkp_id)
        fLoadingIndicator.Show()
        Try
            uiMstTrainingType_OpenRowMaster(pkp_id, dbConn)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName & ": uiMstPkp_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            fLoadingIndicator.Hide()
        End Try
        RaiseEvent FormAfterOpenRow(pkp_id)
        Cursor = Cursors.Arrow

        Return True
    End Function
    ''' <summary>
    ''' Fetches one record by id through the select procedure, which takes its whole filter as a
    ''' single criteria string.
    ''' </summary>
    Private Function uiMstTrainingType_OpenRowMaster(ByVal trainingtype_id As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim cmdSelect As New OleDbCommand("emp_MstTrainingtype_Select", dbConn)
        Dim da As OleDbDataAdapter

        cmdSelect.Parameters.Add("@Criteria", OleDbType.VarChar)
        ' Single quotes in the id are doubled so the quoted literal stays intact. For example,
        ' AB'C becomes trainingtype_id='AB''C'.
        cmdSelect.Parameters("@Criteria").Value = String.Format("trainingtype_id='{0}'", Replace(trainingtype_id, "'", "''"))
        cmdSelect.CommandType = CommandType.StoredProcedure
        da = New OleDbDataAdapter(cmdSelect)

        tbl_MstTrainingtype_Temp.Clear()
        Try
            ' Bindings are dropped during Fill and re-added after it, so the boxes attach to the
            ' freshly loaded row.
            BindingStop()
            ' Fill opens and closes the connection itself, so the caller passes it unopened.
            da.Fill(tbl_MstTrainingtype_Temp)
            BindingStart()
            ' A new snapshot is taken after loading. Moving away right after opening a record is
            ' then seen as unchanged.
            tbl_MstTrainingtype_Temp_Size = clsUtil.GetDataTableSize(tbl_MstTrainingtype_Temp)
        Catch ex As Exception
            Throw New Exception("Master Training Type: uiMstTrainingType_OpenRowMaster()" & vbNewLine & ex.Message)
        End Try
        Return True
    End Function
    Private Function uiMstPkp_RowDetilAdd() As Boolean

    End Function
    Private Function uiMstPkp_RowDetilDelete() As Boolean

    End Function
    ''' <summary>
    ''' Moves the grid to its first row. On the detail tab it first offers to save, unless the data
    ''' is locked, and then reloads the detail view. On the list tab it only moves the grid.
    ''' </summary>
    Private Function uiMstTrainingType_First() As Boolean
        Dim msg As String = "Data has been changed. " & vbCrLf & "Save data changes before move to first record ?"
        Dim currentTabIndexSelected As Int32 = ftabMain.SelectedIndex
        If DgvMstTraining.Rows.Count <= 0 Then Exit Function
        Dim confirmationResult As Boolean
        If currentTabIndexSelected = 1 Then
            If DATA_ISLOCKED = True Then
                confirmationResult = True
            Else
                confirmationResult = uiMstTrainingType_ConfirmSaveBeforeMove(msg)
            End If
        Else
            confirmationResult = True
        End If
        If confirmationResult = True Then
            ' Setting CurrentCell in column 1 moves the grid's current row, and with it the list
            ' position used by the save paths.
            DgvMstTraining.CurrentCell = DgvMstTraining.Item(1, 0)
            uiMstTrainingType_RefreshPosition()
        End If
    End Function
    Private Function uiMstTrainingType_Prev() As Boolean
        Dim msg As String = "Data has been changed. " & vbCrLf & "Save data changes before move to previous record ?"
        Dim currentTabIndexSelected As Int32 = ftabMain.SelectedIndex
        If DgvMstTraining.Rows.Count <= 0 Then Exit Function
        Dim confirmationResult As Boolean
        If currentTabIndexSelected = 1 Then
            If DATA_ISLOCKED = True Then
                confirmationResult = True
            Else
                confirmationResult = uiMstTrainingType_ConfirmSaveBeforeMove(msg)
            End If
        Else
            confirmationResult = True
        End If
        If confirmationResult = True Then
            ' At the first row this does nothing, after the confirmation has already run.
            If DgvMstTraining.CurrentCell.RowIndex > 0 Then
                DgvMstTraining.CurrentCell = DgvMstTraining.Item(1, DgvMstTraining.CurrentCell.RowIndex - 1)
                uiMstTrainingType_RefreshPosition()
            End If
        End If
    End Function
    Private Function uiMstTrainingType_Next() As Boolean
        Dim msg As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim currentTabIndexSelected As Int32 = ftabMain.SelectedIndex
        If DgvMstTraining.Rows.Count <= 0 Then Exit Function
        Dim confirmationResult As Boolean
        If currentTabIndexSelected = 1 Then
            If DATA_ISLOCKED = True Then
                confirmationResult = True
            Else
                confirmationResult = uiMstTrainingType_ConfirmSaveBeforeMove(msg)
            End If
        Else
            confirmationResult = True
        End If
        If confirmationResult = True Then
            ' At the last row this does nothing, which mirrors the lower bound in Prev.
            If DgvMstTraining.CurrentCell.RowIndex < DgvMstTraining.Rows.Count - 1 Then
                DgvMstTraining.CurrentCell = DgvMstTraining.Item(1, DgvMstTraining.CurrentCell.RowIndex + 1)
                uiMstTrainingType_RefreshPosition()
            End If
        End If
    End Function
    Private Function uiMstTrainingType_Last() As Boolean
        Dim msg As String = "Data has been changed. " & vbCrLf & "Save data changes before move to next record ?"
        Dim currentTabIndexSelected As Int32 = ftabMain.SelectedIndex
        If DgvMstTraining.Rows.Count <= 0 Then Exit Function
        Dim confirmationResult As Boolean
        If currentTabIndexSelected = 1 Then
            If DATA_ISLOCKED = True Then
                confirmationResult = True
            Else
                confirmationResult = uiMstTrainingType_ConfirmSaveBeforeMove(msg)
            End If
        Else
            confirmationResult = True
        End If
        If confirmationResult = True Then
            DgvMstTraining.CurrentCell = DgvMstTraining.Item(1, DgvMstTraining.Rows.Count - 1)
            uiMstTrainingType_RefreshPosition()
        End If
    End Function

    ''' <summary>
    ''' Reloads the detail table from the grid's current row, but only while the detail tab is
    ''' shown. On the list tab there is nothing to refresh.
    ''' </summary>
    Private Function uiMstTrainingType_RefreshPosition() As Boolean
        Dim currentTabIndexSelected As Int32 = ftabMain.SelectedIndex
        If currentTabIndexSelected = 1 Then uiMstTrainingType_OpenRow(DgvMstTraining.CurrentRow.Index)
    End Function
    ''' <summary>
    ''' Decides whether leaving the current detail record is allowed. It returns True when nothing
    ''' changed, when the user chooses No, or when a save succeeds. It returns False on Cancel or a
    ''' failed save.
    ''' </summary>
    Private Function uiMstTrainingType_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
        Dim dbConn As OleDbConnection = New OleDbConnection(DSN)
        Dim dbTrans As OleDbTransaction
        Dim DbRowCount As Int32 = 0
        Dim rowStateMaster As DataRowState
        Dim contentid As Object = New Object
        Dim confirmationResult As Boolean = True ' To make sure is safe to move row afterward
        Dim checkIfHasChanges As Boolean = False
        Dim confirmationMsgBox As DialogResult
        Dim saveResult As FormSaveResult
        Dim isSuccess As Boolean
        Dim objMasterChanged As DataTable

        ' Flushes the value being typed into the row before the change test.
        BindingContext(tbl_MstTrainingtype_Temp).EndCurrentEdit()

        'check changes
        If clsUtil.GetDataTableSize(tbl_MstTrainingtype_Temp) = tbl_MstTrainingtype_Temp_Size And tbl_MstTrainingtype_Temp.GetChanges(DataRowState.Modified) Is Nothing Then
            'tak ada perubahan
            checkIfHasChanges = False
            Return True
        Else
            'ada perubahan
            checkIfHasChanges = True
        End If
        'if changes then

        If Not DgvMstTraining.CurrentCell Is Nothing Or checkIfHasChanges = True Then
            BindingContext(tbl_MstTrainingtype_Temp).EndCurrentEdit()
            objMasterChanged = tbl_MstTrainingtype_Temp.GetChanges
            ' Any open cell edit in that grid is ended before saving.
            DgvMstPkpdetail.EndEdit()
            If Not objMasterChanged Is Nothing Then
                ' Yes saves, No moves on, and the edits stay in the detail table until the next
                ' load replaces them. Cancel stays on the record.
                confirmationMsgBox = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case confirmationMsgBox
                    Case DialogResult.Yes
                        RaiseEvent FormBeforeSave(contentid)
                        ' This path writes through OLE DB in its own transaction via
                        ' uiMstTrainingType_SaveMaster, whereas the toolbar Save goes through the
                        ' web service. Changes to save behaviour need to be made in both.
                        dbConn.Open()
                        dbTrans = dbConn.BeginTransaction
                        Try
                            rowStateMaster = tbl_MstTrainingtype_Temp.Rows(0).RowState
                            contentid = tbl_MstTrainingtype_Temp.Rows(0).Item("trainingtype_id")
                            'Save rowStateMaster Data
                            If Not objMasterChanged Is Nothing Then
                                'Save rowStateMaster
                                isSuccess = uiMstTrainingType_SaveMaster(dbConn, dbTrans, contentid, _
                                                        objMasterChanged, _
                                                        rowStateMaster)

                                If Not isSuccess Then Throw New Exception("Cannot Save Master Data")

                                'accept changes
                                tbl_MstTrainingtype_Temp.AcceptChanges()
                            End If
                            'commit changes
                            dbTrans.Commit()
                            If rowStateMaster = DataRowState.Added Then
                                tbl_MstTrainingtype.Merge(tbl_MstTrainingtype_Temp)
                                BindingContext(tbl_MstTrainingtype).Position = BindingContext(tbl_MstTrainingtype).Count
                            ElseIf rowStateMaster = DataRowState.Modified Then
                                'Get Pointer index
                                DbRowCount = BindingContext(tbl_MstTrainingtype).Position
                                ' This is the same list update as in uiMstTrainingType_Save: the
                                ' old copy is taken out at the current position, then the saved
                                ' copy is merged in.
                                tbl_MstTrainingtype.Rows.Remove(tbl_MstTrainingtype.DefaultView(DbRowCount).Row)
                                tbl_MstTrainingtype.Merge(tbl_MstTrainingtype_Temp)
                                'Relocate IPrimaryDataBind pointer index
                                BindingContext(tbl_MstTrainingtype).Position = BindingContext(tbl_MstTrainingtype).Count
                            End If
                            saveResult = FormSaveResult.SaveSuccess
                            If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            confirmationResult = True
                        Catch ex As Exception
                            ' Rolls back everything SaveMaster wrote. The False return keeps the
                            ' caller from moving or creating a new record.
                            dbTrans.Rollback()
                            saveResult = FormSaveResult.SaveError
                            MessageBox.Show("Data Cannot Be Saved" & vbCrLf & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            confirmationResult = False
                        Finally
                            ' The connection is closed whether the save committed or rolled back.
                            dbConn.Close()
                        End Try
                        RaiseEvent FormAfterSave(contentid, saveResult)
                    Case DialogResult.Cancel
                        confirmationResult = False
                    Case DialogResult.No
                        confirmationResult = True
                End Select
            Else
                confirmationResult = True
            End If
        End If
        Return confirmationResult
    End Function


    ''' <summary>
    ''' Validation hook for the toolbar Save. True stops the save. As written, only an exception in
    ''' the block returns True.
    ''' </summary>
    Private Function uiMstTrainingType_FormError() As Boolean
        Try
            Dim errMsg As String = ""
            Dim errFound As Boolean = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try
        Return False
    End Function

#End Region

#Region "Control Panel Events"

#End Region

    ''' <summary>
    ''' One-time setup. It reads launch parameters, binds the grid, applies program settings and
    ''' page size, sets the service address, builds the layout and bindings, starts a blank detail
    ''' record, and sets the toolbar for the list tab.
    ''' </summary>
    Private Sub uiMstPkp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim parmc As New Collection

        objFormError.Clear()

        ' Parameters come from the hosting Browser. Without one, the field initialisers above stay
        ' in effect.
        If Not Browser Is Nothing Then
            parmc = GetParameterCollection(Parameter)
            _PROGID = GetValueFromParameter(parmc, "PROGID")
            _SESSIONID = GetValueFromParameter(parmc, "SESSIONID")
            _Company = GetValueFromParameter(parmc, "Company")
            _Company_CANBE_CHANGED = GetBolValueFromParameter(parmc, "COMPANY_CANBE_CHANGED")
            _Company_CANBE_BROWSED = GetBolValueFromParameter(parmc, "Company_CANBE_BROWSED")
        End If
        DgvMstTraining.DataSource = tbl_MstTrainingtype

        'Merge Program Setting
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then MergeProgramSetting(_PROGID)

        ' Must be set before any wsDataset call in Save or DeleteRow.
        wsDataset.Url = ServiceUrl

        FormatToolbarList()
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then
            ' The page size comes from the stored "page" setting only in the same hosting cases as
            ' MergeProgramSetting. Otherwise Page stays 0, and Retrieve exits until bnrow holds a
            ' positive number.
            Page = CInt(GetSetting("page"))
        End If

        bnrow.Text = Page
        InitLayoutUI()

        'Bind
        BindingStop()
        BindingStart()
        ' The detail tab starts with a blank Added row and a fresh size snapshot.
        uiMstTrainingType_NewData()

        ' This initial toolbar state matches the list-tab case in SelectedIndexChanged.
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        tbtnQuery.Enabled = True


        ' The CHANGED flag drives the company checkbox and the BROWSED flag drives the company
        ' combo box.
        chkSearchCompany.Enabled = _Company_CANBE_CHANGED
        cboSearchCompany.Enabled = _Company_CANBE_BROWSED
        If (Not Browser Is Nothing And Me.Name = "MainControl") Or (Browser Is Nothing And Not Application.ProductName = "TransBrowser") Then

        End If

    End Sub

    ''' <summary>
    ''' Sets the toolbar and tab colours for the tab now shown. Entering the detail tab also loads
    ''' the grid's current record, or a blank one when the grid has none.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Dim CurrentTabindex As Integer = ftabMain.SelectedIndex
        Select Case CurrentTabindex
            Case Is = 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
                ftabMain.TabPages(1).BackColor = Color.Gainsboro

            Case Is = 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False
                tbtnRowAdd.Enabled = False
                tbtnRowDel.Enabled = False
                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.WhiteSmoke
                If Not DgvMstTraining.CurrentRow Is Nothing Then
                    ' The grid's current row decides which record the detail tab shows.
                    ' Double-click and btnNew both rely on this.
                    uiMstTrainingType_OpenRow(DgvMstTraining.CurrentRow.Index)
                Else
                    uiMstTrainingType_NewData()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Runs before the tab actually changes. While SelectedIndex still reads 0, pending detail
    ''' edits are offered for saving, and a False result cancels the switch.
    ''' </summary>
    Private Sub ftabMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
        Dim CurrentTabIndex As Int32 = ftabMain.SelectedIndex
        Select Case CurrentTabIndex
            Case Is = 0
                Dim msg As String = "Data has been changed. " & vbCrLf & "Save data changes ?"
                Dim isSuccessSaveBeforeMove As Boolean = uiMstTrainingType_ConfirmSaveBeforeMove(msg)
                If isSuccessSaveBeforeMove = False Then e.Cancel = True
            Case Is = 1
        End Select
    End Sub

    Private Sub DgvMstPkp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstTraining.CellDoubleClick
        ' A header or row-header click has a negative index and is ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Not DgvMstTraining.CurrentRow Is Nothing Then
            ' Only changes the tab. SelectedIndexChanged then opens the row.
            ftabMain.SelectedIndex = 1
        End If
    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stores a dataset and two flags into the shared fields mdataset, finish and worker.
    ''' </summary>
    Public Sub receiveThread(ByVal mds As DataSet, ByVal mfinish As Boolean, ByVal mworker As Boolean)
        mdataset = mds
        finish = mfinish
        worker = mworker
    End Sub

    ''' <summary>
    ''' Shows the list navigator and enables Next/Last and Previous/First according to where the
    ''' current page sits within the total.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page number of 0 is reset to 1, since pages are counted from 1.
        If bnList.Items("bnpage").Text = 0 Then bnList.Items("bnpage").Text = 1

        ' For example, with 3 total pages and page 3, Next/Last are disabled and Previous/First
        ' enabled. On page 1 of 3 it is the reverse.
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

    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        ' The button is disabled during the fetch so repeated clicks cannot start overlapping
        ' loads. It is re-enabled in Finally, and exceptions are swallowed.
        bnMoveNextItem.Enabled = False
        Try
            ' do query
            If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
                ' The page number is advanced before Retrieve, because Retrieve reads the page to
                ' fetch from bnpage.
                bnpage.Text = CInt(bnpage.Text) + 1
                uiMstTrainingType_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMoveNextItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' do query
            If CInt(bnpage.Text) > 1 Then
                bnpage.Text = CInt(bnpage.Text) - 1
                uiMstTrainingType_Retrieve()
            End If
        Catch ex As Exception
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            ' do query
            bnpage.Text = CInt(bntotalPages.Text)
            uiMstTrainingType_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' do query
            bnpage.Text = 1
            uiMstTrainingType_Retrieve()
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        ' Re-fetches the current page with the current page size and search filter.
        uiMstTrainingType_Retrieve()
    End Sub
End Class
