Imports System.Threading

''' <summary>
''' The constructor, toolbar handlers, grid layouts and header loader of uiMstRecruitment.
''' </summary>
Partial Public Class uiMstRecruitment
    Inherits uiBase

    Sub New()
        ' Every field is set before InitializeComponent, so handlers the designer code triggers
        ' find the tables, the loading form and the service client.
        objFormError = New System.Windows.Forms.ErrorProvider()
        ' tbl_MstRecruitment and tbl_MstRecruitment_Temp are both built by
        ' CreateTblMstRecruitment, so they share one schema. The Temp table is the one
        ' uiMstRecruitment_OpenRowMaster clears and merges a loaded header into.
        tbl_MstRecruitment = clsDataset.CreateTblMstRecruitment()
        tbl_MstRecruitment_Temp = clsDataset.CreateTblMstRecruitment()
        ' Each of the five detail tables (education, training, family, work experience, relation)
        ' has its own factory, and a FormatDgv method below lays out a grid for each of these
        ' kinds of line.
        tbl_MstRecruitmenteducation = clsDataset.CreateTblMstRecruitmenteducation()
        tbl_MstRecruitmenttrainingexp = clsDataset.CreateTblMstRecruitmenttrainingexp()
        tbl_MstRecruitmentfamily = clsDataset.CreateTblMstRecruitmentfamily()
        tbl_MstRecruitmentworkexp = clsDataset.CreateTblMstRecruitmentworkexp()
        tbl_MstRecruitmentrelation = clsDataset.CreateTblMstRecruitmentrelation()
        ' From here on the lookup tables start as empty DataTables without columns; nothing in
        ' this constructor gives them a schema or rows.
        tbl_MstRecruitment_race = New System.Data.DataTable()
        tbl_MstRecruitment_company = New System.Data.DataTable()
        tbl_MstRecruitment_office = New System.Data.DataTable()
        tbl_MstRecruitment_division = New System.Data.DataTable()
        tbl_MstRecruitment_department = New System.Data.DataTable()
        tbl_MstRecruitment_unit = New System.Data.DataTable()
        tbl_MstRecruitment_ptkp = New System.Data.DataTable()
        tbl_MstRecruitment_Recruitmenttype = New System.Data.DataTable()
        tbl_MstRecruitment_Recruitmenttypedetail = New System.Data.DataTable()
        tbl_MstRecruitment_grade = New System.Data.DataTable()
        tbl_MstRecruitment_position = New System.Data.DataTable()
        tbl_MstRecruitment_position2 = New System.Data.DataTable()
        tbl_MstRecruitment_education = New System.Data.DataTable()
        tbl_MstRecruitment_family = New System.Data.DataTable()
        tbl_MstRecruitment_gender = New System.Data.DataTable()
        tbl_MstRecruitment_relation = New System.Data.DataTable()
        ' wsDataset is a wsHRMS SOAP client whose Url starts from the REC01HR settings, so every
        ' call made through it blocks until the service answers.
        wsDataset = New wsHRMS.wsHRMS()
        fLoadingIndicator = New frmLoading()
        ' worker and finish are the two flags uiMstRecruitment_OpenRowMaster reads after starting
        ' its loading thread: finish ends its wait loop, and worker set False makes it throw. Both
        ' start in the no-failure, not-finished state.
        worker = True
        finish = False
        _PROGID = ""
        _SESSIONID = ""
        _CHANNEL = "BR"

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each click flips the search panel, then makes FILTER_QUERY_MODE and the toolbar button's
    ''' check state follow it, so the three never disagree; e.g. a hidden panel becomes visible, the
    ''' mode becomes True and the button Checked.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        FILTER_QUERY_MODE = PnlDfSearch.Visible
        tbtnQuery.CheckState = If(PnlDfSearch.Visible, CheckState.Checked, CheckState.Unchecked)
        ' The base handler runs after the panel change, and its result is what this handler
        ' returns.
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' On tab 0 no save prompt appears, because the move to tab 1 comes first. On any other tab, a
    ''' False answer from uiMstRecruitment_ConfirmSaveBeforeMove returns False before
    ''' uiMstRecruitment_NewData and the base handler run, so the record on screen stays as edited.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        ' From the list the form switches to the data tab; from the data tab it first asks to save.
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        ElseIf Not uiMstRecruitment_ConfirmSaveBeforeMove("Data has been changed. " & ControlChars.NewLine & "Save data changes ?") Then
            Return False
        End If
        ' Reached from the list tab, or after the save prompt let the move go ahead; only then is
        ' the form reset for a new record.
        uiMstRecruitment_NewData()
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' The handlers from here to btnLast_Click share one order: the screen's own step runs first,
    ''' then the base class handler, whose Boolean is returned unchanged. A step that throws means
    ''' the base handler is not reached.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        uiMstRecruitment_Retrieve()
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' A failed check stops the save; the check has shown its message.
        If uiMstRecruitment_FormError() Then Return True
        ' Reached only when uiMstRecruitment_FormError returned False; on the other path the
        ' handler returns True without calling the base handler.
        uiMstRecruitment_Save()
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        uiMstRecruitment_Print()
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        uiMstRecruitment_Delete()
        Return MyBase.btnDel_Click()
    End Function

    ''' <summary>
    ''' The detail grids forbid the grid's own adding and deleting of rows, so these two toolbar
    ''' buttons stand in for it through uiMstRecruitment_RowDetilAdd and
    ''' uiMstRecruitment_RowDetilDelete.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        uiMstRecruitment_RowDetilAdd()
        Return MyBase.btnRowAdd_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        uiMstRecruitment_RowDetilDelete()
        Return MyBase.btnRowDel_Click()
    End Function

    ''' <summary>
    ''' First, Prev, Next and Last each move by their own step before the base handler, and the base
    ''' result, not the move's, is what comes back.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        uiMstRecruitment_First()
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        uiMstRecruitment_Prev()
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        uiMstRecruitment_Next()
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        uiMstRecruitment_Last()
        Return MyBase.btnLast_Click()
    End Function

    ''' <summary>
    ''' Loads the applicant's header through clsThread_OpenRowRecruitment, waiting for it while the
    ''' form keeps painting, into tbl_MstRecruitment_Temp.
    ''' </summary>
    Private Function uiMstRecruitment_OpenRowMaster(ByVal company_id As String, ByVal Recruitment_id As String, ByVal dbConn As OleDb.OleDbConnection) As Boolean
        ' Each call hands a new DataSet to the loading thread to fill, so nothing from a record
        ' opened earlier can be merged below.
        mdataset = New DataSet
        ' finish must be False before the thread starts, or the wait loop below could end at once
        ' on a value left over from an earlier load.
        finish = False
        objThreadClass = New clsThread_OpenRowRecruitment(Recruitment_id, mdataset, ServiceUrl, Me, proxy, proxyip, proxyport, UserName, UserPassword)
        ' The service call runs on a separate thread, so the UI thread stays free to run the wait
        ' loop.
        objNewThread = New Thread(AddressOf objThreadClass.StartThreadOpenRowMaster)
        objNewThread.Start()
        ' Polls finish about every 10 ms. DoEvents lets the form repaint and handle messages
        ' between polls, and Sleep keeps the loop from spinning at full CPU. Nothing in this
        ' method sets finish, so the loop ends only when it is set True elsewhere.
        While Not finish
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        ' worker is read only after finish is True. False becomes an exception naming the record
        ' id, and because the Clear below has not run yet, the table on screen is left as it was.
        If Not worker Then
            Throw New Exception("Cannot open record " & Recruitment_id)
        End If
        ' The controls are bound to the emptied table first, so the record's values reach them
        ' through the bindings' formatting (Mono formats no value pushed while a binding is added).
        BindingStop()
        tbl_MstRecruitment_Temp.Clear()
        BindingStart()
        ' Merge takes the table named tbl_MstRecruitment_Temp from the loaded DataSet. If the set
        ' has no table by that name, Tables returns Nothing and Merge throws.
        tbl_MstRecruitment_Temp.Merge(mdataset.Tables("tbl_MstRecruitment_Temp"))
        ' AcceptChanges marks the merged rows Unchanged, so later edits are the only changes the
        ' table reports, e.g. to GetChanges.
        tbl_MstRecruitment_Temp.AcceptChanges()
        ' The size is taken after AcceptChanges, so it describes the record as loaded, not as
        ' edited.
        tbl_MstRecruitment_Temp_Size = clsUtil.GetDataTableSize(tbl_MstRecruitment_Temp)
        ' Every path that does not throw returns True.
        Return True
    End Function

    ''' <summary>
    ''' Clears the columns first, so formatting the same grid again rebuilds the 25 columns rather
    ''' than adding a second set.
    ''' </summary>
    Private Function FormatDgvMstRecruitment(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_id", "ID", "Recruitment_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_name", "Name", "Recruitment_name", 150), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_personalid", "NIK", "Recruitment_personalid", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_entrydate", "Entry Date", "Recruitment_entrydate", 125), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_placeofbirthid", "Place of Birth ID", "Recruitment_placeofbirthid", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_dateofbirth", "Date of birth", "Recruitment_dateofbirth", 125), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_gender", "Gender", "Recruitment_gender", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_religion", "Religion", "Recruitment_religion", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_address1", "Address 1", "Recruitment_address1", 150), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_notelp1", "Notelp 1", "Recruitment_notelp1", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_id", "Race ID", "race_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "Company", "company_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "office_id", "Office", "office_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "division_id", "Division", "division_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "department_id", "Department", "department_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "unit_id", "Unit", "unit_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id", "Position", "position_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "position_id2", "Position 2", "position_id2", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "administration_status", "Administration", "administration_status", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "psikotes_status", "Psikotes", "psikotes_status", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "itvhr_status", "Interview HR", "itvhr_status", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "itvuser_status", "Interview User", "itvuser_status", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "itvgm_status", "Interview GM", "itvgm_status", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "itvdir_status", "Interview Director", "itvdir_status", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "offering_status", "Offering", "offering_status", 100) _
        )
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' With no placeholder new row and no user deletion, the list shows exactly the rows of its
        ' data source.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With AutoGenerateColumns off, binding a table adds no columns of its own, so only the 25
        ' defined above show even if the bound table has more.
        objDgv.AutoGenerateColumns = False
        ' Read-only with whole-row selection, so a click picks an applicant rather than a cell to
        ' edit.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    ''' <summary>
    ''' Lays out the education lines. Level is a combo column that gets no items here, so whatever
    ''' binds the grid must supply items covering the stored values, or the grid raises its
    ''' DataError event for them.
    ''' </summary>
    Private Function FormatDgvMstRecruitmenteducation(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_id", "Recruitment ID", "Recruitment_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenteducation_id", "ID", "Recruitmenteducation_id", 50), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "Recruitmenteducation_level", "Level", "Recruitmenteducation_level", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenteducation_name", "School/College Name", "Recruitmenteducation_name", 200), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenteducation_startyear", "Start Year", "Recruitmenteducation_startyear", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenteducation_endyear", "Graduated", "Recruitmenteducation_endyear", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenteducation_city", "City", "Recruitmenteducation_city", 100) _
        )
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' No placeholder new row is shown, so every row in the grid is a row of the bound table.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The lines are entered in the grid (Add Row adds an empty one), so it stays editable.
        objDgv.AutoGenerateColumns = False
        ' Recruitment_id stays in the grid but is hidden, since every line of one applicant
        ' carries the same id. The lookup by that name works only because the AddRange above has
        ' already added the column.
        objDgv.Columns("Recruitment_id").Visible = False
    End Function

    ''' <summary>
    ''' Training lines have only text columns, so start and end periods appear as entered, with no
    ''' date format or check applied by this layout.
    ''' </summary>
    Private Function FormatDgvMstRecruitmenttrainingexp(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_id", "Recruitment ID", "Recruitment_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenttrainingexp_id", "ID", "Recruitmenttrainingexp_id", 50), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenttrainingexp_name", "Training Name", "Recruitmenttrainingexp_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenttrainingexp_startperiod", "Start Period", "Recruitmenttrainingexp_startperiod", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenttrainingexp_endperiod", "End Period", "Recruitmenttrainingexp_endperiod", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenttrainingexp_vendor", "Company", "Recruitmenttrainingexp_vendor", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmenttrainingexp_place", "Venue", "Recruitmenttrainingexp_place", 100) _
        )
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The lines are entered in the grid (Add Row adds an empty one), so it stays editable.
        objDgv.AutoGenerateColumns = False
        objDgv.Columns("Recruitment_id").Visible = False
    End Function

    ''' <summary>
    ''' Family lines have two combo columns, Family Relation and Gender. Neither gets items here,
    ''' and the same rule as for the education grid's Level column holds for both.
    ''' </summary>
    Private Function FormatDgvMstRecruitmentfamily(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_id", "Recruitment ID", "Recruitment_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentfamily_id", "ID", "Recruitmentfamily_id", 50), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "Recruitmentfamily_type", "Family Relation", "Recruitmentfamily_type", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentfamily_name", "Name", "Recruitmentfamily_name", 200), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "Recruitmentfamily_gender", "Gender", "Recruitmentfamily_gender", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentfamily_job", "Jobs", "Recruitmentfamily_job", 100) _
        )
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The lines are entered in the grid (Add Row adds an empty one), so it stays editable.
        objDgv.AutoGenerateColumns = False
        ' Read by column name, so renaming that column in the AddRange above breaks this line.
        objDgv.Columns("Recruitment_id").Visible = False
    End Function

    ''' <summary>
    ''' Work experience lines are all text columns, Last Salary included, so this layout applies no
    ''' number format.
    ''' </summary>
    Private Function FormatDgvMstRecruitmentworkexp(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_id", "Recruitment ID", "Recruitment_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentworkexp_id", "ID", "Recruitmentworkexp_id", 50), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentworkexp_company", "Company Name", "Recruitmentworkexp_company", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentworkexp_startperiod", "Start Period", "Recruitmentworkexp_startperiod", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentworkexp_endperiod", "End Period", "Recruitmentworkexp_endperiod", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentworkexp_lastposition", "Last Position", "Recruitmentworkexp_lastposition", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentworkexp_lastsalary", "Last Salary", "Recruitmentworkexp_lastsalary", 100) _
        )
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The lines are entered in the grid (Add Row adds an empty one), so it stays editable.
        objDgv.AutoGenerateColumns = False
        objDgv.Columns("Recruitment_id").Visible = False
    End Function

    ''' <summary>
    ''' Reference lines keep Phone and Cell Phone as separate text columns. Reference Relation is
    ''' the one combo column and, like the others, gets no items here.
    ''' </summary>
    Private Function FormatDgvMstRecruitmentrelation(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitment_id", "Recruitment ID", "Recruitment_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentrelation_id", "ID", "Recruitmentrelation_id", 50), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentrelation_name", "Name", "Recruitmentrelation_name", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "Recruitmentrelation_relation", "Reference Relation", "Recruitmentrelation_relation", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentrelation_address", "Address", "Recruitmentrelation_address", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentrelation_phone", "Phone", "Recruitmentrelation_phone", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Recruitmentrelation_phonenumber", "Cell Phone", "Recruitmentrelation_phonenumber", 100) _
        )
        objDgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        ' The lines are entered in the grid (Add Row adds an empty one), so it stays editable.
        objDgv.AutoGenerateColumns = False
        objDgv.Columns("Recruitment_id").Visible = False
    End Function
End Class
