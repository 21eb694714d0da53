Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Math

Partial Public Class uiMstRecruitment
    Inherits REC01HR.uiBase

#Region "Layout"

    ''' <summary>
    ''' Prepares the form's fixed look before any data is loaded. It sets the toolbar captions,
    ''' makes both tab controls stretch with the form, hides the search panel above the main grid
    ''' and formats the header grid and the five detail grids. It also shows the row add and delete
    ''' buttons, which act on the detail grids.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        ' --start default initial layout
        tbtnNew.Text = "New Data"
        tbtnSave.Text = "Save"
        tbtnPrint.Text = "Print"
        tbtnPrintPreview.Text = "Preview"
        tbtnDel.Text = "Delete"
        tbtnLoad.Text = "Load Data"
        tbtnQuery.Text = "Query"
        tbtnRefresh.Text = "Refresh"
        tbtnRowAdd.Text = "Add Row"
        tbtnRowDel.Text = "Del Row"
        tbtnFirst.Text = "First"
        tbtnLast.Text = "Last"
        tbtnNext.Text = "Next"
        tbtnPrev.Text = "Previous"
        ' AnchorStyles is a flags enum, so adding four different flags gives all four edges, and
        ' the tab control resizes with the form in both directions. Each flag is added only once.
        ' Adding one that is already set would carry into another bit instead of leaving it set.
        ftabMain.Anchor = Windows.Forms.AnchorStyles.Bottom
        ftabMain.Anchor += System.Windows.Forms.AnchorStyles.Top
        ftabMain.Anchor += System.Windows.Forms.AnchorStyles.Right
        ftabMain.Anchor += System.Windows.Forms.AnchorStyles.Left
        ftabDataDetil.Anchor = Windows.Forms.AnchorStyles.Bottom
        ftabDataDetil.Anchor += System.Windows.Forms.AnchorStyles.Top
        ftabDataDetil.Anchor += System.Windows.Forms.AnchorStyles.Right
        ftabDataDetil.Anchor += System.Windows.Forms.AnchorStyles.Left

        ' TabPages(1) is the second page, so this line needs at least two tab pages to exist at
        ' this point.
        ftabMain.TabPages(1).BackColor = Color.Gainsboro
        ' The search panel takes the top strip but starts hidden, and the main panel fills
        ' whatever space is left. When the search panel is shown, the grid filling the main panel
        ' shrinks instead of being covered.
        PnlDfSearch.Dock = DockStyle.Top
        PnlDfSearch.Visible = False
        PnlDfMain.Dock = DockStyle.Fill
        DgvMstRecruitment.Dock = DockStyle.Fill
        ' Each grid is formatted once here, before any DataSource is assigned. Later code in this
        ' file only swaps the data behind the grids.
        FormatDgvMstRecruitment(DgvMstRecruitment)
        FormatDgvMstRecruitmenteducation(DgvMstRecruitmenteducation)
        FormatDgvMstRecruitmenttrainingexp(DgvMstRecruitmenttrainingexp)
        FormatDgvMstRecruitmentfamily(DgvMstRecruitmentfamily)
        FormatDgvMstRecruitmentworkexp(DgvMstRecruitmentworkexp)
        FormatDgvMstRecruitmentrelation(DgvMstRecruitmentrelation)
        tbtnRowAdd.Visible = True
        tbtnRowDel.Visible = True
        ToolStripSeparator4.Visible = True

    End Function

#End Region

#Region "Binding Data"

    ''' <summary>
    ''' Removes every data binding from the header field controls. It must run before BindingStart
    ''' is called again. Adding a second binding for the same property of a control makes WinForms
    ''' throw. The list of controls here has to match the list in BindingStart one for one. The
    ''' function returns True.
    ''' </summary>
    Private Function BindingStop() As Boolean

        obj_Recruitment_id.DataBindings.Clear()
        obj_Recruitment_name.DataBindings.Clear()
        obj_Recruitment_personalid.DataBindings.Clear()
        obj_Recruitment_entrydate.DataBindings.Clear()
        obj_Recruitment_outdate.DataBindings.Clear()
        obj_Recruitment_placeofbirthid.DataBindings.Clear()
        obj_Recruitment_dateofbirth.DataBindings.Clear()
        obj_Recruitment_gender.DataBindings.Clear()
        obj_Recruitment_religion.DataBindings.Clear()
        obj_Recruitment_maritalstatus.DataBindings.Clear()
        obj_Recruitment_bloodtype.DataBindings.Clear()
        obj_Recruitment_citizenship.DataBindings.Clear()
        obj_Recruitment_height.DataBindings.Clear()
        obj_Recruitment_weight.DataBindings.Clear()
        obj_Recruitment_jamsostek.DataBindings.Clear()
        obj_Recruitment_fingerid.DataBindings.Clear()
        obj_Recruitment_Idno.DataBindings.Clear()
        obj_Recruitment_address1.DataBindings.Clear()
        obj_Recruitment_address2.DataBindings.Clear()
        obj_Recruitment_notelp1.DataBindings.Clear()
        obj_Recruitment_notelp2.DataBindings.Clear()
        obj_Recruitment_npwp.DataBindings.Clear()
        obj_Division_id.DataBindings.Clear()
        obj_Department_id.DataBindings.Clear()
        obj_Unit_id.DataBindings.Clear()
        obj_Grade_id.DataBindings.Clear()
        obj_Race_id.DataBindings.Clear()
        obj_Recruitment_photo.DataBindings.Clear()
        obj_Position_id.DataBindings.Clear()
        obj_Position_id2.DataBindings.Clear()
        obj_Recruitment_deleted.DataBindings.Clear()
        obj_Recruitmenttype_id.DataBindings.Clear()
        obj_Recruitmenttypedetail_id.DataBindings.Clear()
        obj_Ptkp_id.DataBindings.Clear()
        obj_Office_id.DataBindings.Clear()
        obj_Company_id.DataBindings.Clear()
        obj_Recruitment_jamsostekflag.DataBindings.Clear()
        obj_Recruitment_createdate.DataBindings.Clear()
        obj_Recruitment_modifyby.DataBindings.Clear()
        obj_Recruitment_modifydate.DataBindings.Clear()
        obj_Recruitment_createby.DataBindings.Clear()
        obj_adm_status.DataBindings.Clear()
        obj_adm_date.DataBindings.Clear()
        obj_psikotes_status.DataBindings.Clear()
        obj_psikotes_date.DataBindings.Clear()
        obj_InterviewHR_status.DataBindings.Clear()
        obj_InterviewHR_date.DataBindings.Clear()
        obj_InterviewUser_status.DataBindings.Clear()
        obj_InterviewUser_date.DataBindings.Clear()
        obj_InterviewGM_status.DataBindings.Clear()
        obj_InterviewGM_date.DataBindings.Clear()
        obj_InterviewDir_status.DataBindings.Clear()
        obj_InterviewDir_date.DataBindings.Clear()
        obj_offering_status.DataBindings.Clear()
        obj_offering_date.DataBindings.Clear()

        Return True

    End Function

    ''' <summary>
    ''' Binds every header field control to a column of tbl_MstRecruitment_Temp, so the current row
    ''' of that table is what the form shows and edits. Text boxes bind Text, combo boxes bind
    ''' SelectedValue and check boxes bind Checked. Every column name must exist in the table, or
    ''' the binding fails. Call BindingStop first if bindings may already be present.
    ''' </summary>
    Private Function BindingStart() As Boolean

        obj_Recruitment_id.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_id"))
        obj_Recruitment_name.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_name"))
        obj_Recruitment_personalid.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_personalid"))
        obj_Recruitment_entrydate.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_entrydate"))
        obj_Recruitment_outdate.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_outdate"))
        obj_Recruitment_placeofbirthid.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_placeofbirthid"))
        obj_Recruitment_dateofbirth.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_dateofbirth"))
        obj_Recruitment_gender.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_gender"))
        obj_Recruitment_religion.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_religion"))
        obj_Recruitment_maritalstatus.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_maritalstatus"))
        obj_Recruitment_bloodtype.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_bloodtype"))
        obj_Recruitment_citizenship.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_citizenship"))
        ' Formatting is on and DataSourceUpdateMode.OnPropertyChanged writes each edit straight
        ' back to the row. A DBNull value is shown as 0. The "#,##0.00" format adds grouping and
        ' two decimals, so 1234.5 shows as "1,234.50".
        obj_Recruitment_height.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_height", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Recruitment_weight.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_weight", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00"))
        obj_Recruitment_jamsostek.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_jamsostek"))
        obj_Recruitment_fingerid.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_fingerid"))
        obj_Recruitment_Idno.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_idno"))
        obj_Recruitment_address1.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_address1"))
        obj_Recruitment_address2.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_address2"))
        obj_Recruitment_notelp1.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_notelp1"))
        obj_Recruitment_notelp2.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_notelp2"))
        obj_Recruitment_npwp.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_npwp"))
        ' A SelectedValue binding only finds an entry if the combo's ValueMember matches the
        ' column's values. NewData sets these id columns to default "0", so a "0" entry decides
        ' what a blank record shows.
        obj_Division_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "division_id"))
        obj_Department_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "department_id"))
        obj_Unit_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "unit_id"))
        obj_Grade_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "grade_id"))
        ' race_id is bound through Text rather than SelectedValue, unlike the other id columns.
        ' Its name is kept in obj_race_name, which NewData clears separately.
        obj_Race_id.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "race_id"))
        obj_Recruitment_photo.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_photo"))
        obj_Position_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "position_id"))
        obj_Position_id2.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "position_id2"))
        obj_Recruitment_deleted.DataBindings.Add(New Binding("Checked", tbl_MstRecruitment_Temp, "Recruitment_deleted"))
        obj_Recruitmenttype_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "Recruitmenttype_id"))
        obj_Recruitmenttypedetail_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "Recruitmenttypedetail_id"))
        obj_Ptkp_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "ptkp_id"))
        obj_Office_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "office_id"))
        obj_Company_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRecruitment_Temp, "company_id"))
        obj_Recruitment_jamsostekflag.DataBindings.Add(New Binding("Checked", tbl_MstRecruitment_Temp, "Recruitment_jamsostekflag"))
        obj_Recruitment_createdate.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_createdate"))
        obj_Recruitment_modifyby.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_modifyby"))
        obj_Recruitment_modifydate.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_modifydate"))
        obj_Recruitment_createby.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "Recruitment_createby"))
        ' From here on, control names and column names differ. obj_adm_* maps to administration_*,
        ' and the Interview* controls map to itvhr_*, itvuser_*, itvgm_* and itvdir_*. Keep this
        ' pairing when adding a stage.
        obj_adm_status.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "administration_status"))
        obj_adm_date.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "administration_date"))
        obj_psikotes_status.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "psikotes_status"))
        obj_psikotes_date.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "psikotes_date"))
        obj_InterviewHR_status.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "itvhr_status"))
        obj_InterviewHR_date.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "itvhr_date"))
        obj_InterviewUser_status.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "itvuser_status"))
        obj_InterviewUser_date.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "itvuser_date"))
        obj_InterviewGM_status.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "itvgm_status"))
        obj_InterviewGM_date.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "itvgm_date"))
        obj_InterviewDir_status.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "itvdir_status"))
        obj_InterviewDir_date.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "itvdir_date"))
        obj_offering_status.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "offering_status"))
        obj_offering_date.DataBindings.Add(New Binding("Text", tbl_MstRecruitment_Temp, "offering_date"))

        Return True
    End Function

#End Region

#Region "Operation & Structur Data"

    ''' <summary>
    ''' Resets the form to one blank recruitment record. It raises FormBeforeNew and clears the
    ''' header table, the error provider and two display-only name boxes. It sets "0" defaults on
    ''' the lookup columns, rebuilds the five detail tables and attaches them to their grids. Then
    ''' it adds and commits the new header row and records each table's size. If any step in the Try
    ''' block fails, the message is shown, False is returned and FormAfterNew is not raised.
    ''' </summary>
    Private Function uiMstRecruitment_NewData() As Boolean
        PictureBox1.Image = Nothing
        Dim objNewData = New Object
        RaiseEvent FormBeforeNew()

        ' The column defaults must be set before AddNew below. DataColumn.DefaultValue only fills
        ' rows created after it is set, so the new row's company, office, division, department,
        ' unit, grade, position, type, type detail and ptkp ids all start as "0".
        tbl_MstRecruitment_Temp.Clear()
        objFormError.Clear()
        obj_race_name.Clear()
        obj_Recruitment_placeofbirthname.Clear()
        tbl_MstRecruitment_Temp.Columns("company_id").DefaultValue = "0"
        tbl_MstRecruitment_Temp.Columns("office_id").DefaultValue = "0"
        tbl_MstRecruitment_Temp.Columns("division_id").DefaultValue = "0"
        tbl_MstRecruitment_Temp.Columns("department_id").DefaultValue = "0"
        tbl_MstRecruitment_Temp.Columns("unit_id").DefaultValue = "0"
        tbl_MstRecruitment_Temp.Columns("grade_id").DefaultValue = "0"
        tbl_MstRecruitment_Temp.Columns("position_id").DefaultValue = "0"
        tbl_MstRecruitment_Temp.Columns("Recruitmenttype_id").DefaultValue = "0"
        tbl_MstRecruitment_Temp.Columns("Recruitmenttypedetail_id").DefaultValue = "0"
        tbl_MstRecruitment_Temp.Columns("ptkp_id").DefaultValue = "0"

        ' The old table is emptied first, so any other holder of that object sees no rows. It is
        ' then replaced by a new table from clsDataset. The grid still points at the old object
        ' until its DataSource is reassigned two lines later. The same five-step pattern repeats
        ' for each detail table.
        tbl_MstRecruitmenteducation.Clear()
        tbl_MstRecruitmenteducation = clsDataset.CreateTblMstRecruitmenteducation()
        ' New detail rows get Recruitment_id 0 until a real header id is known.
        tbl_MstRecruitmenteducation.Columns("Recruitment_id").DefaultValue = 0
        ' The default is cleared to DBNull before AutoIncrement is switched on. DataColumn refuses
        ' to become AutoIncrement while it has a default value.
        tbl_MstRecruitmenteducation.Columns("Recruitmenteducation_id").DefaultValue = DBNull.Value
        tbl_MstRecruitmenteducation.Columns("Recruitmenteducation_id").AutoIncrement = True
        ' With seed 10 and step 10, the first three rows added to this grid get ids 10, 20 and 30.
        ' Each table rebuilt here starts again at 10.
        tbl_MstRecruitmenteducation.Columns("Recruitmenteducation_id").AutoIncrementSeed = 10
        tbl_MstRecruitmenteducation.Columns("Recruitmenteducation_id").AutoIncrementStep = 10
        DgvMstRecruitmenteducation.DataSource = tbl_MstRecruitmenteducation
        tbl_MstRecruitmenttrainingexp.Clear()
        tbl_MstRecruitmenttrainingexp = clsDataset.CreateTblMstRecruitmenttrainingexp()
        tbl_MstRecruitmenttrainingexp.Columns("Recruitment_id").DefaultValue = 0
        tbl_MstRecruitmenttrainingexp.Columns("Recruitmenttrainingexp_id").DefaultValue = DBNull.Value
        tbl_MstRecruitmenttrainingexp.Columns("Recruitmenttrainingexp_id").AutoIncrement = True
        tbl_MstRecruitmenttrainingexp.Columns("Recruitmenttrainingexp_id").AutoIncrementSeed = 10
        tbl_MstRecruitmenttrainingexp.Columns("Recruitmenttrainingexp_id").AutoIncrementStep = 10
        DgvMstRecruitmenttrainingexp.DataSource = tbl_MstRecruitmenttrainingexp
        tbl_MstRecruitmentfamily.Clear()
        tbl_MstRecruitmentfamily = clsDataset.CreateTblMstRecruitmentfamily()
        tbl_MstRecruitmentfamily.Columns("Recruitment_id").DefaultValue = 0
        tbl_MstRecruitmentfamily.Columns("Recruitmentfamily_id").DefaultValue = DBNull.Value
        tbl_MstRecruitmentfamily.Columns("Recruitmentfamily_id").AutoIncrement = True
        tbl_MstRecruitmentfamily.Columns("Recruitmentfamily_id").AutoIncrementSeed = 10
        tbl_MstRecruitmentfamily.Columns("Recruitmentfamily_id").AutoIncrementStep = 10
        DgvMstRecruitmentfamily.DataSource = tbl_MstRecruitmentfamily
        tbl_MstRecruitmentworkexp.Clear()
        tbl_MstRecruitmentworkexp = clsDataset.CreateTblMstRecruitmentworkexp()
        tbl_MstRecruitmentworkexp.Columns("Recruitment_id").DefaultValue = 0
        tbl_MstRecruitmentworkexp.Columns("Recruitmentworkexp_id").DefaultValue = DBNull.Value
        tbl_MstRecruitmentworkexp.Columns("Recruitmentworkexp_id").AutoIncrement = True
        tbl_MstRecruitmentworkexp.Columns("Recruitmentworkexp_id").AutoIncrementSeed = 10
        tbl_MstRecruitmentworkexp.Columns("Recruitmentworkexp_id").AutoIncrementStep = 10
        DgvMstRecruitmentworkexp.DataSource = tbl_MstRecruitmentworkexp
        tbl_MstRecruitmentrelation.Clear()
        tbl_MstRecruitmentrelation = clsDataset.CreateTblMstRecruitmentrelation()
        tbl_MstRecruitmentrelation.Columns("Recruitment_id").DefaultValue = 0
        tbl_MstRecruitmentrelation.Columns("Recruitmentrelation_id").DefaultValue = DBNull.Value
        tbl_MstRecruitmentrelation.Columns("Recruitmentrelation_id").AutoIncrement = True
        tbl_MstRecruitmentrelation.Columns("Recruitmentrelation_id").AutoIncrementSeed = 10
        tbl_MstRecruitmentrelation.Columns("Recruitmentrelation_id").AutoIncrementStep = 10
        DgvMstRecruitmentrelation.DataSource = tbl_MstRecruitmentrelation

        ' Any pending edit on the header row is committed before a new row is added. AddNew then
        ' creates the row through the currency manager, so the bound controls move to it and show
        ' its defaults. The second EndCurrentEdit commits that row into the table.
        BindingContext(tbl_MstRecruitment_Temp).EndCurrentEdit()
        Try
            BindingContext(tbl_MstRecruitment_Temp).AddNew()
            BindingContext(tbl_MstRecruitment_Temp).EndCurrentEdit()
            ' Pending edits in each detail grid's currency manager are committed, so the tables
            ' are in a settled state before their sizes are taken.
            BindingContext(tbl_MstRecruitmenteducation).EndCurrentEdit()
            BindingContext(tbl_MstRecruitmenttrainingexp).EndCurrentEdit()
            BindingContext(tbl_MstRecruitmentfamily).EndCurrentEdit()
            BindingContext(tbl_MstRecruitmentworkexp).EndCurrentEdit()
            BindingContext(tbl_MstRecruitmentrelation).EndCurrentEdit()
            ' The sizes are recorded after the blank row is committed, so they describe the
            ' freshly prepared state of each table. clsUtil.GetDataTableSize computes the value.
            tbl_MstRecruitment_Temp_Size = clsUtil.GetDataTableSize(tbl_MstRecruitment_Temp)
            tbl_MstRecruitmenteducation_Size = clsUtil.GetDataTableSize(tbl_MstRecruitmenteducation)
            tbl_MstRecruitmenttrainingexp_Size = clsUtil.GetDataTableSize(tbl_MstRecruitmenttrainingexp)
            tbl_MstRecruitmentfamily_Size = clsUtil.GetDataTableSize(tbl_MstRecruitmentfamily)
            tbl_MstRecruitmentworkexp_Size = clsUtil.GetDataTableSize(tbl_MstRecruitmentworkexp)
            tbl_MstRecruitmentrelation_Size = clsUtil.GetDataTableSize(tbl_MstRecruitmentrelation)
        Catch ex As Exception
            ' On failure the caller gets False, and FormAfterNew is skipped, so handlers of that
            ' event only run after a complete reset.
            MessageBox.Show(ex.Message)
            Return False
        End Try
        RaiseEvent FormAfterNew()
    End Function

    ''' <summary>
    ''' Loads one page of recruitment records into the list grid. It builds a filter string from
    ''' each checked search option, joins the parts with AND and passes the filter to DataFillPage
    ''' with the page settings from the navigator boxes. It then takes the total row count from the
    ''' result and shows the number of pages. Errors, including non-numeric text in the navigator
    ''' boxes, are shown in a message box and leave the grid as loaded so far.
    ''' </summary>
    Private Function uiMstRecruitment_Retrieve() As Boolean

        Dim srcC As String = ""
        Dim rowc As Integer = 0 'rowc total data seluruh page
        Dim strFilter As String = ""
        ' clsUtil.RefParser receives a control, as with txtSearch. This spare TextBox carries each
        ' combo's selected value through that same call and is reused for every filter.
        Dim tb As New TextBox

        ' Only "ID", "NIK" and "NAME" add a condition. Any other category adds nothing even when
        ' the box is checked.
        Dim field As String = cboCategories.SelectedItem
        Dim zfilter As String = ""

        ' The list table is emptied before the Try block. A page value of zero or less therefore
        ' leaves the grid empty when the function exits.
        tbl_MstRecruitment.Clear()

        Try
            ' The value from bnrow is used below as the divisor for the page count, and zero or
            ' less stops here before that division. Text that is not a number makes CInt throw,
            ' which the Catch block reports.
            Page = CInt(bnrow.Text)
            If Page <= 0 Then Exit Function
            If chkCategories.Checked Then
                If field = "ID" Then
                    strFilter = clsUtil.RefParser("recruitment_id", txtSearch)
                    ' The first condition is wrapped in parentheses and each later one is appended
                    ' with AND. For example, an ID search plus an office filter gives " (a)  AND
                    ' (b) ".
                    If zfilter = "" Then zfilter = " (" + strFilter + ") " Else zfilter = _
                    zfilter + " AND  (" + strFilter + ") "
                End If
                If field = "NIK" Then
                    strFilter = clsUtil.RefParser("recruitment_personalid", txtSearch)
                    If zfilter = "" Then zfilter = " (" + strFilter + ") " Else zfilter = _
                    zfilter + " AND  (" + strFilter + ") "
                End If

                If field = "NAME" Then
                    ' The name search uses RefParserLike, while the id and personal-id searches
                    ' use RefParser.
                    strFilter = clsUtil.RefParserLike("recruitment_name", txtSearch)
                    If zfilter = "" Then zfilter = " (" + strFilter + ") " Else zfilter = _
                    zfilter + " AND  (" + strFilter + ") "
                End If
            End If

            If chkOffice.Checked Then
                ' The office combo's selected value becomes the text passed to RefParser for
                ' office_id. The division, department and unit blocks below follow the same
                ' pattern.
                If cboOffice.SelectedValue = "0" Then
                    tb.Text = "0"
                Else
                    tb.Text = cboOffice.SelectedValue
                End If
                strFilter = clsUtil.RefParser("office_id", tb)
                If zfilter = "" Then zfilter = " (" + strFilter + ") " Else zfilter = _
                zfilter + " AND  (" + strFilter + ") "
            End If
            If chkDivision.Checked Then
                If cboDivision.SelectedValue = "0" Then
                    tb.Text = "0"
                Else
                    tb.Text = cboDivision.SelectedValue
                End If
                strFilter = clsUtil.RefParser("division_id", tb)
                If zfilter = "" Then zfilter = " (" + strFilter + ") " Else zfilter = _
                zfilter + " AND  (" + strFilter + ") "
            End If
            If chkDepartment.Checked Then
                If cboDepartment.SelectedValue = "0" Then
                    tb.Text = "0"
                Else
                    tb.Text = cboDepartment.SelectedValue
                End If
                strFilter = clsUtil.RefParser("department_id", tb)
                If zfilter = "" Then zfilter = " (" + strFilter + ") " Else zfilter = _
                zfilter + " AND  (" + strFilter + ") "
            End If
            If chkUnit.Checked Then
                If cboUnit.SelectedValue = "0" Then
                    tb.Text = "0"
                Else
                    tb.Text = cboUnit.SelectedValue
                End If
                strFilter = clsUtil.RefParser("unit_id", tb)
                If zfilter = "" Then zfilter = " (" + strFilter + ") " Else zfilter = _
                zfilter + " AND  (" + strFilter + ") "
            End If
            ' The advanced search text is inserted as-is as its own AND clause, so it must already
            ' be a valid condition in the filter syntax the stored procedure accepts. Blank or
            ' whitespace-only text adds nothing.
            If chkAdvSearch.Checked Then
                If Trim(txtAdvSearch.Text) <> "" Then
                    strFilter = " " + txtAdvSearch.Text + " "
                    If zfilter = "" Then zfilter = " (" + strFilter + ") " Else zfilter = _
                    zfilter + " AND  (" + strFilter + ") "
                End If
            End If
            srcC = zfilter

            ' DataFillPage fills tbl_MstRecruitment using the empMstRecruitment_SelectWS
            ' procedure. It gets the built filter, the number from bnpage, the value from bnrow
            ' and _CHANNEL.
            DataFillPage(tbl_MstRecruitment, "empMstRecruitment_SelectWS", zfilter, CInt(bnpage.Text), Page, _CHANNEL)

            ' The total count comes from a "rows" column in the first returned row. An empty
            ' result leaves rowc at 0, which gives a page count of 0.
            If tbl_MstRecruitment.Rows.Count > 0 Then rowc = tbl_MstRecruitment.Rows(0).Item("rows")
            DgvMstRecruitment.DataSource = tbl_MstRecruitment
            ' The page count is a ceiling division. With 45 rows and 20 per page, 45 Mod 20 = 5,
            ' so Floor(2.25) + 1 = 3. With 40 rows, 40 Mod 20 = 0, so 40 / 20 = 2.
            bntotalPages.Text = IIf(rowc Mod Page > 0, Floor(rowc / Page) + 1, rowc / Page)

            ' The toolbar is refreshed only after the grid has its new data source, so it reflects
            ' the loaded page.
            FormatToolbarList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

End Class
