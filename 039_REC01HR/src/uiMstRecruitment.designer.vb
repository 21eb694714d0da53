Partial Class uiMstRecruitment
    Inherits REC01HR.uiBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstRecruitment))
        Me.ftabMain = New FlatTabControl.FlatTabControl()
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage()
        Me.ftabMain_List = New System.Windows.Forms.TabPage()
        Me.PnlDfMain = New System.Windows.Forms.Panel()
        Me.DgvMstRecruitment = New System.Windows.Forms.DataGridView()
        Me.PnlDfFooter = New System.Windows.Forms.Panel()
        Me.bnList = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bntotalPages = New System.Windows.Forms.ToolStripLabel()
        Me.bnMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.bnMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.bnSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.bnpage = New System.Windows.Forms.ToolStripTextBox()
        Me.lbof = New System.Windows.Forms.ToolStripLabel()
        Me.bnSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bnMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.bnMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.bnSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.lbrow = New System.Windows.Forms.ToolStripLabel()
        Me.bnSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.bnrow = New System.Windows.Forms.ToolStripTextBox()
        Me.PnlDfSearch = New System.Windows.Forms.Panel()
        Me.lnkClear = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkAdvSearch = New System.Windows.Forms.CheckBox()
        Me.lnkBuilder = New System.Windows.Forms.LinkLabel()
        Me.txtAdvSearch = New System.Windows.Forms.TextBox()
        Me.cboCategories = New System.Windows.Forms.ComboBox()
        Me.chkUnit = New System.Windows.Forms.CheckBox()
        Me.chkDepartment = New System.Windows.Forms.CheckBox()
        Me.chkDivision = New System.Windows.Forms.CheckBox()
        Me.chkOffice = New System.Windows.Forms.CheckBox()
        Me.cboUnit = New System.Windows.Forms.ComboBox()
        Me.cboDepartment = New System.Windows.Forms.ComboBox()
        Me.cboDivision = New System.Windows.Forms.ComboBox()
        Me.cboOffice = New System.Windows.Forms.ComboBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.chkCategories = New System.Windows.Forms.CheckBox()
        Me.ftabMain_Data = New System.Windows.Forms.TabPage()
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl()
        Me.ftabDataDetil_Personal = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.obj_Recruitment_placeofbirthname = New System.Windows.Forms.TextBox()
        Me.obj_race_name = New System.Windows.Forms.TextBox()
        Me.btn_race = New System.Windows.Forms.Button()
        Me.btn_placeofbirth = New System.Windows.Forms.Button()
        Me.obj_Recruitment_placeofbirthid = New System.Windows.Forms.Label()
        Me.lbl_Employee_bloodtype = New System.Windows.Forms.Label()
        Me.lbl_Employee_maritalstatus = New System.Windows.Forms.Label()
        Me.obj_Recruitment_maritalstatus = New System.Windows.Forms.ComboBox()
        Me.lbl_Employee_religion = New System.Windows.Forms.Label()
        Me.obj_Recruitment_religion = New System.Windows.Forms.ComboBox()
        Me.lbl_Employee_gender = New System.Windows.Forms.Label()
        Me.obj_Recruitment_gender = New System.Windows.Forms.ComboBox()
        Me.lbl_Employee_dateofbirth = New System.Windows.Forms.Label()
        Me.obj_Recruitment_citizenship = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_citizenship = New System.Windows.Forms.Label()
        Me.obj_Recruitment_dateofbirth = New System.Windows.Forms.DateTimePicker()
        Me.obj_Recruitment_height = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_placeofbirthid = New System.Windows.Forms.Label()
        Me.lbl_Employee_height = New System.Windows.Forms.Label()
        Me.lbl_Employee_weight = New System.Windows.Forms.Label()
        Me.obj_Recruitment_weight = New System.Windows.Forms.TextBox()
        Me.obj_Race_id = New System.Windows.Forms.Label()
        Me.lbl_Race_id = New System.Windows.Forms.Label()
        Me.obj_Recruitment_bloodtype = New System.Windows.Forms.ComboBox()
        Me.ftabDataDetil_Address = New System.Windows.Forms.TabPage()
        Me.obj_Recruitment_address1 = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_notelp1 = New System.Windows.Forms.Label()
        Me.obj_Recruitment_notelp1 = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_address2 = New System.Windows.Forms.Label()
        Me.obj_Recruitment_notelp2 = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_notelp2 = New System.Windows.Forms.Label()
        Me.obj_Recruitment_address2 = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_address1 = New System.Windows.Forms.Label()
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage()
        Me.DgvMstRecruitmenteducation = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_Family = New System.Windows.Forms.TabPage()
        Me.DgvMstRecruitmentfamily = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_TrainingExp = New System.Windows.Forms.TabPage()
        Me.DgvMstRecruitmenttrainingexp = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_WorkExp = New System.Windows.Forms.TabPage()
        Me.DgvMstRecruitmentworkexp = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_Relation = New System.Windows.Forms.TabPage()
        Me.DgvMstRecruitmentrelation = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage()
        Me.obj_Recruitment_createdate = New System.Windows.Forms.TextBox()
        Me.lbl_employee_createby = New System.Windows.Forms.Label()
        Me.obj_Recruitment_createby = New System.Windows.Forms.TextBox()
        Me.lbl_employee_modifydate = New System.Windows.Forms.Label()
        Me.obj_Recruitment_modifydate = New System.Windows.Forms.TextBox()
        Me.lbl_employee_modifyby = New System.Windows.Forms.Label()
        Me.obj_Recruitment_modifyby = New System.Windows.Forms.TextBox()
        Me.lbl_employee_createdate = New System.Windows.Forms.Label()
        Me.PnlDataMaster = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.obj_offering_date = New System.Windows.Forms.DateTimePicker()
        Me.obj_offering_status = New System.Windows.Forms.ComboBox()
        Me.obj_InterviewDir_date = New System.Windows.Forms.DateTimePicker()
        Me.obj_InterviewDir_status = New System.Windows.Forms.ComboBox()
        Me.obj_InterviewGM_date = New System.Windows.Forms.DateTimePicker()
        Me.obj_InterviewGM_status = New System.Windows.Forms.ComboBox()
        Me.obj_InterviewUser_date = New System.Windows.Forms.DateTimePicker()
        Me.obj_InterviewUser_status = New System.Windows.Forms.ComboBox()
        Me.obj_InterviewHR_date = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.obj_InterviewHR_status = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.obj_psikotes_date = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.obj_psikotes_status = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.obj_adm_date = New System.Windows.Forms.DateTimePicker()
        Me.obj_adm_status = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.obj_Position_id2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_Employee_Idno = New System.Windows.Forms.Label()
        Me.obj_Recruitment_Idno = New System.Windows.Forms.TextBox()
        Me.lbl_jamsostekflag = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnPhoto = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.obj_Recruitment_id = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_id = New System.Windows.Forms.Label()
        Me.obj_Recruitment_name = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_name = New System.Windows.Forms.Label()
        Me.obj_Recruitment_entrydate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Employee_entrydate = New System.Windows.Forms.Label()
        Me.obj_Recruitment_jamsostek = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_jamsostek = New System.Windows.Forms.Label()
        Me.obj_Recruitment_npwp = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_npwp = New System.Windows.Forms.Label()
        Me.obj_Recruitment_photo = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_photo = New System.Windows.Forms.Label()
        Me.obj_Position_id = New System.Windows.Forms.ComboBox()
        Me.lbl_Position_id = New System.Windows.Forms.Label()
        Me.obj_Recruitment_deleted = New System.Windows.Forms.CheckBox()
        Me.obj_Recruitment_jamsostekflag = New System.Windows.Forms.CheckBox()
        Me.PnlDataFooter = New System.Windows.Forms.Panel()
        Me.obj_Recruitment_fingerid = New System.Windows.Forms.TextBox()
        Me.lbl_employee_fingerid = New System.Windows.Forms.Label()
        Me.obj_Ptkp_id = New System.Windows.Forms.ComboBox()
        Me.lbl_Ptkp_id = New System.Windows.Forms.Label()
        Me.lbl_employeetypedetail_id = New System.Windows.Forms.Label()
        Me.obj_Recruitmenttypedetail_id = New System.Windows.Forms.ComboBox()
        Me.lbl_employeetype_id = New System.Windows.Forms.Label()
        Me.obj_Recruitmenttype_id = New System.Windows.Forms.ComboBox()
        Me.obj_Department_id = New System.Windows.Forms.ComboBox()
        Me.lbl_Grade_id = New System.Windows.Forms.Label()
        Me.obj_Grade_id = New System.Windows.Forms.ComboBox()
        Me.lbl_Unit_id = New System.Windows.Forms.Label()
        Me.obj_Recruitment_personalid = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_personalid = New System.Windows.Forms.Label()
        Me.obj_Unit_id = New System.Windows.Forms.ComboBox()
        Me.lbl_Department_id = New System.Windows.Forms.Label()
        Me.lbl_Company_id = New System.Windows.Forms.Label()
        Me.obj_Company_id = New System.Windows.Forms.ComboBox()
        Me.obj_Recruitment_outdate = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_outdate = New System.Windows.Forms.Label()
        Me.lbl_Office_id = New System.Windows.Forms.Label()
        Me.obj_Office_id = New System.Windows.Forms.ComboBox()
        Me.lbl_Division_id = New System.Windows.Forms.Label()
        Me.obj_Division_id = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstRecruitment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Personal.SuspendLayout()
        Me.ftabDataDetil_Address.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvMstRecruitmenteducation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Family.SuspendLayout()
        CType(Me.DgvMstRecruitmentfamily, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_TrainingExp.SuspendLayout()
        CType(Me.DgvMstRecruitmenttrainingexp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_WorkExp.SuspendLayout()
        CType(Me.DgvMstRecruitmentworkexp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Relation.SuspendLayout()
        CType(Me.DgvMstRecruitmentrelation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDataFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'ftabMain
        '
        Me.ftabMain.Controls.Add(Me.ftabMain_Disabled)
        Me.ftabMain.Controls.Add(Me.ftabMain_List)
        Me.ftabMain.Controls.Add(Me.ftabMain_Data)
        Me.ftabMain.Location = New System.Drawing.Point(3, 28)
        Me.ftabMain.myBackColor = System.Drawing.Color.White
        Me.ftabMain.Name = "ftabMain"
        Me.ftabMain.SelectedIndex = 0
        Me.ftabMain.Size = New System.Drawing.Size(747, 517)
        Me.ftabMain.TabIndex = 1
        '
        'ftabMain_Disabled
        '
        Me.ftabMain_Disabled.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Disabled.Name = "ftabMain_Disabled"
        Me.ftabMain_Disabled.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Disabled.TabIndex = 2
        Me.ftabMain_Disabled.Text = "Disabled"
        '
        'ftabMain_List
        '
        Me.ftabMain_List.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain_List.Controls.Add(Me.PnlDfMain)
        Me.ftabMain_List.Controls.Add(Me.PnlDfFooter)
        Me.ftabMain_List.Controls.Add(Me.PnlDfSearch)
        Me.ftabMain_List.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_List.Name = "ftabMain_List"
        Me.ftabMain_List.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_List.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_List.TabIndex = 0
        Me.ftabMain_List.Text = "List"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvMstRecruitment)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstRecruitment
        '
        Me.DgvMstRecruitment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRecruitment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstRecruitment.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstRecruitment.Name = "DgvMstRecruitment"
        Me.DgvMstRecruitment.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstRecruitment.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Controls.Add(Me.bnList)
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 433)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(733, 52)
        Me.PnlDfFooter.TabIndex = 2
        '
        'bnList
        '
        Me.bnList.AddNewItem = Nothing
        Me.bnList.CountItem = Me.bntotalPages
        Me.bnList.CountItemFormat = "1"
        Me.bnList.DeleteItem = Nothing
        Me.bnList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bnList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bnMoveFirstItem, Me.bnMovePreviousItem, Me.bnSeparator, Me.bnpage, Me.lbof, Me.bntotalPages, Me.bnSeparator1, Me.bnMoveNextItem, Me.bnMoveLastItem, Me.bnSeparator2, Me.bnRefresh, Me.lbrow, Me.bnSeparator3, Me.bnrow})
        Me.bnList.Location = New System.Drawing.Point(0, 27)
        Me.bnList.MoveFirstItem = Me.bnMoveFirstItem
        Me.bnList.MoveLastItem = Me.bnMoveLastItem
        Me.bnList.MoveNextItem = Me.bnMoveNextItem
        Me.bnList.MovePreviousItem = Me.bnMovePreviousItem
        Me.bnList.Name = "bnList"
        Me.bnList.PositionItem = Me.bnpage
        Me.bnList.Size = New System.Drawing.Size(733, 25)
        Me.bnList.TabIndex = 15
        Me.bnList.Text = "BindingNavigator1"
        Me.bnList.Visible = False
        '
        'bntotalPages
        '
        Me.bntotalPages.Name = "bntotalPages"
        Me.bntotalPages.Size = New System.Drawing.Size(13, 22)
        Me.bntotalPages.Text = "1"
        Me.bntotalPages.ToolTipText = "Total number of Pages"
        '
        'bnMoveFirstItem
        '
        Me.bnMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnMoveFirstItem.Image = CType(resources.GetObject("bnMoveFirstItem.Image"), System.Drawing.Image)
        Me.bnMoveFirstItem.Name = "bnMoveFirstItem"
        Me.bnMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.bnMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMoveFirstItem.Text = "Move first"
        '
        'bnMovePreviousItem
        '
        Me.bnMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnMovePreviousItem.Image = CType(resources.GetObject("bnMovePreviousItem.Image"), System.Drawing.Image)
        Me.bnMovePreviousItem.Name = "bnMovePreviousItem"
        Me.bnMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.bnMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMovePreviousItem.Text = "Move previous"
        '
        'bnSeparator
        '
        Me.bnSeparator.Name = "bnSeparator"
        Me.bnSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'bnpage
        '
        Me.bnpage.AccessibleName = "Position"
        Me.bnpage.AutoSize = False
        Me.bnpage.MaxLength = 5
        Me.bnpage.Name = "bnpage"
        Me.bnpage.Size = New System.Drawing.Size(50, 21)
        Me.bnpage.Text = "0"
        Me.bnpage.ToolTipText = "Current Page"
        '
        'lbof
        '
        Me.lbof.Name = "lbof"
        Me.lbof.Size = New System.Drawing.Size(17, 22)
        Me.lbof.Text = "of"
        '
        'bnSeparator1
        '
        Me.bnSeparator1.Name = "bnSeparator1"
        Me.bnSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'bnMoveNextItem
        '
        Me.bnMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnMoveNextItem.Image = CType(resources.GetObject("bnMoveNextItem.Image"), System.Drawing.Image)
        Me.bnMoveNextItem.Name = "bnMoveNextItem"
        Me.bnMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.bnMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMoveNextItem.Text = "Move next"
        '
        'bnMoveLastItem
        '
        Me.bnMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnMoveLastItem.Image = CType(resources.GetObject("bnMoveLastItem.Image"), System.Drawing.Image)
        Me.bnMoveLastItem.Name = "bnMoveLastItem"
        Me.bnMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.bnMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMoveLastItem.Text = "Move last"
        '
        'bnSeparator2
        '
        Me.bnSeparator2.Name = "bnSeparator2"
        Me.bnSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'bnRefresh
        '
        Me.bnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnRefresh.Enabled = False
        Me.bnRefresh.Image = CType(resources.GetObject("bnRefresh.Image"), System.Drawing.Image)
        Me.bnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bnRefresh.Name = "bnRefresh"
        Me.bnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.bnRefresh.Text = "Refresh"
        '
        'lbrow
        '
        Me.lbrow.Name = "lbrow"
        Me.lbrow.Size = New System.Drawing.Size(33, 22)
        Me.lbrow.Text = "Rows"
        '
        'bnSeparator3
        '
        Me.bnSeparator3.Name = "bnSeparator3"
        Me.bnSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'bnrow
        '
        Me.bnrow.AccessibleName = "Position"
        Me.bnrow.AutoSize = False
        Me.bnrow.MaxLength = 5
        Me.bnrow.Name = "bnrow"
        Me.bnrow.Size = New System.Drawing.Size(50, 21)
        Me.bnrow.Text = "0"
        Me.bnrow.ToolTipText = "Current position"
        '
        'PnlDfSearch
        '
        Me.PnlDfSearch.Controls.Add(Me.lnkClear)
        Me.PnlDfSearch.Controls.Add(Me.Label4)
        Me.PnlDfSearch.Controls.Add(Me.chkAdvSearch)
        Me.PnlDfSearch.Controls.Add(Me.lnkBuilder)
        Me.PnlDfSearch.Controls.Add(Me.txtAdvSearch)
        Me.PnlDfSearch.Controls.Add(Me.cboCategories)
        Me.PnlDfSearch.Controls.Add(Me.chkUnit)
        Me.PnlDfSearch.Controls.Add(Me.chkDepartment)
        Me.PnlDfSearch.Controls.Add(Me.chkDivision)
        Me.PnlDfSearch.Controls.Add(Me.chkOffice)
        Me.PnlDfSearch.Controls.Add(Me.cboUnit)
        Me.PnlDfSearch.Controls.Add(Me.cboDepartment)
        Me.PnlDfSearch.Controls.Add(Me.cboDivision)
        Me.PnlDfSearch.Controls.Add(Me.cboOffice)
        Me.PnlDfSearch.Controls.Add(Me.txtSearch)
        Me.PnlDfSearch.Controls.Add(Me.chkCategories)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 122)
        Me.PnlDfSearch.TabIndex = 0
        '
        'lnkClear
        '
        Me.lnkClear.AutoSize = True
        Me.lnkClear.Location = New System.Drawing.Point(128, 102)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(31, 13)
        Me.lnkClear.TabIndex = 76
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "Clear"
        Me.lnkClear.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(263, 12)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "Use semicolone (;) to enter more than one references in textbox"
        Me.Label4.Visible = False
        '
        'chkAdvSearch
        '
        Me.chkAdvSearch.AutoSize = True
        Me.chkAdvSearch.Location = New System.Drawing.Point(30, 83)
        Me.chkAdvSearch.Name = "chkAdvSearch"
        Me.chkAdvSearch.Size = New System.Drawing.Size(82, 17)
        Me.chkAdvSearch.TabIndex = 14
        Me.chkAdvSearch.Text = "Adv Search"
        Me.chkAdvSearch.UseVisualStyleBackColor = True
        Me.chkAdvSearch.Visible = False
        '
        'lnkBuilder
        '
        Me.lnkBuilder.AutoSize = True
        Me.lnkBuilder.Location = New System.Drawing.Point(173, 102)
        Me.lnkBuilder.Name = "lnkBuilder"
        Me.lnkBuilder.Size = New System.Drawing.Size(70, 13)
        Me.lnkBuilder.TabIndex = 13
        Me.lnkBuilder.TabStop = True
        Me.lnkBuilder.Text = "Query Builder"
        Me.lnkBuilder.Visible = False
        '
        'txtAdvSearch
        '
        Me.txtAdvSearch.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAdvSearch.Location = New System.Drawing.Point(131, 81)
        Me.txtAdvSearch.Name = "txtAdvSearch"
        Me.txtAdvSearch.Size = New System.Drawing.Size(159, 20)
        Me.txtAdvSearch.TabIndex = 12
        Me.txtAdvSearch.Visible = False
        '
        'cboCategories
        '
        Me.cboCategories.BackColor = System.Drawing.Color.Gainsboro
        Me.cboCategories.FormattingEnabled = True
        Me.cboCategories.Items.AddRange(New Object() {"ID", "NIK", "NAME"})
        Me.cboCategories.Location = New System.Drawing.Point(131, 5)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(159, 21)
        Me.cboCategories.TabIndex = 11
        '
        'chkUnit
        '
        Me.chkUnit.AutoSize = True
        Me.chkUnit.Location = New System.Drawing.Point(436, 84)
        Me.chkUnit.Name = "chkUnit"
        Me.chkUnit.Size = New System.Drawing.Size(45, 17)
        Me.chkUnit.TabIndex = 10
        Me.chkUnit.Text = "Unit"
        Me.chkUnit.UseVisualStyleBackColor = True
        '
        'chkDepartment
        '
        Me.chkDepartment.AutoSize = True
        Me.chkDepartment.Location = New System.Drawing.Point(436, 59)
        Me.chkDepartment.Name = "chkDepartment"
        Me.chkDepartment.Size = New System.Drawing.Size(81, 17)
        Me.chkDepartment.TabIndex = 9
        Me.chkDepartment.Text = "Department"
        Me.chkDepartment.UseVisualStyleBackColor = True
        '
        'chkDivision
        '
        Me.chkDivision.AutoSize = True
        Me.chkDivision.Location = New System.Drawing.Point(436, 34)
        Me.chkDivision.Name = "chkDivision"
        Me.chkDivision.Size = New System.Drawing.Size(63, 17)
        Me.chkDivision.TabIndex = 8
        Me.chkDivision.Text = "Division"
        Me.chkDivision.UseVisualStyleBackColor = True
        '
        'chkOffice
        '
        Me.chkOffice.AutoSize = True
        Me.chkOffice.Location = New System.Drawing.Point(436, 8)
        Me.chkOffice.Name = "chkOffice"
        Me.chkOffice.Size = New System.Drawing.Size(54, 17)
        Me.chkOffice.TabIndex = 7
        Me.chkOffice.Text = "Office"
        Me.chkOffice.UseVisualStyleBackColor = True
        '
        'cboUnit
        '
        Me.cboUnit.BackColor = System.Drawing.Color.Gainsboro
        Me.cboUnit.Enabled = False
        Me.cboUnit.FormattingEnabled = True
        Me.cboUnit.Location = New System.Drawing.Point(528, 81)
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(160, 21)
        Me.cboUnit.TabIndex = 6
        '
        'cboDepartment
        '
        Me.cboDepartment.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDepartment.Enabled = False
        Me.cboDepartment.FormattingEnabled = True
        Me.cboDepartment.Location = New System.Drawing.Point(528, 56)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(160, 21)
        Me.cboDepartment.TabIndex = 5
        '
        'cboDivision
        '
        Me.cboDivision.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDivision.Enabled = False
        Me.cboDivision.FormattingEnabled = True
        Me.cboDivision.Location = New System.Drawing.Point(528, 31)
        Me.cboDivision.Name = "cboDivision"
        Me.cboDivision.Size = New System.Drawing.Size(160, 21)
        Me.cboDivision.TabIndex = 4
        '
        'cboOffice
        '
        Me.cboOffice.BackColor = System.Drawing.Color.Gainsboro
        Me.cboOffice.Enabled = False
        Me.cboOffice.FormattingEnabled = True
        Me.cboOffice.Location = New System.Drawing.Point(528, 6)
        Me.cboOffice.Name = "cboOffice"
        Me.cboOffice.Size = New System.Drawing.Size(160, 21)
        Me.cboOffice.TabIndex = 3
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSearch.Location = New System.Drawing.Point(29, 29)
        Me.txtSearch.Multiline = True
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(261, 33)
        Me.txtSearch.TabIndex = 2
        '
        'chkCategories
        '
        Me.chkCategories.AutoSize = True
        Me.chkCategories.Location = New System.Drawing.Point(32, 9)
        Me.chkCategories.Name = "chkCategories"
        Me.chkCategories.Size = New System.Drawing.Size(76, 17)
        Me.chkCategories.TabIndex = 0
        Me.chkCategories.Text = "Categories"
        Me.chkCategories.UseVisualStyleBackColor = True
        '
        'ftabMain_Data
        '
        Me.ftabMain_Data.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain_Data.Controls.Add(Me.ftabDataDetil)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataMaster)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataFooter)
        Me.ftabMain_Data.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Data.Name = "ftabMain_Data"
        Me.ftabMain_Data.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'ftabDataDetil
        '
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Personal)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Address)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Family)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_TrainingExp)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_WorkExp)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Relation)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 216)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 182)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Personal
        '
        Me.ftabDataDetil_Personal.BackColor = System.Drawing.Color.MistyRose
        Me.ftabDataDetil_Personal.Controls.Add(Me.Label3)
        Me.ftabDataDetil_Personal.Controls.Add(Me.Label2)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_placeofbirthname)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_race_name)
        Me.ftabDataDetil_Personal.Controls.Add(Me.btn_race)
        Me.ftabDataDetil_Personal.Controls.Add(Me.btn_placeofbirth)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_placeofbirthid)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_bloodtype)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_maritalstatus)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_maritalstatus)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_religion)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_religion)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_gender)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_gender)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_dateofbirth)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_citizenship)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_citizenship)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_dateofbirth)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_height)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_placeofbirthid)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_height)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_weight)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_weight)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Race_id)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Race_id)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Recruitment_bloodtype)
        Me.ftabDataDetil_Personal.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Personal.Name = "ftabDataDetil_Personal"
        Me.ftabDataDetil_Personal.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Personal.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Personal.TabIndex = 0
        Me.ftabDataDetil_Personal.Text = "Personal"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(540, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 20)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "KG"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(540, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Meter"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'obj_Recruitment_placeofbirthname
        '
        Me.obj_Recruitment_placeofbirthname.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Recruitment_placeofbirthname.Location = New System.Drawing.Point(145, 40)
        Me.obj_Recruitment_placeofbirthname.Name = "obj_Recruitment_placeofbirthname"
        Me.obj_Recruitment_placeofbirthname.ReadOnly = True
        Me.obj_Recruitment_placeofbirthname.Size = New System.Drawing.Size(119, 20)
        Me.obj_Recruitment_placeofbirthname.TabIndex = 29
        '
        'obj_race_name
        '
        Me.obj_race_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_race_name.Location = New System.Drawing.Point(146, 119)
        Me.obj_race_name.Name = "obj_race_name"
        Me.obj_race_name.ReadOnly = True
        Me.obj_race_name.Size = New System.Drawing.Size(118, 20)
        Me.obj_race_name.TabIndex = 28
        '
        'btn_race
        '
        Me.btn_race.Location = New System.Drawing.Point(267, 118)
        Me.btn_race.Name = "btn_race"
        Me.btn_race.Size = New System.Drawing.Size(26, 23)
        Me.btn_race.TabIndex = 27
        Me.btn_race.Text = "..."
        Me.btn_race.UseVisualStyleBackColor = True
        '
        'btn_placeofbirth
        '
        Me.btn_placeofbirth.Location = New System.Drawing.Point(267, 39)
        Me.btn_placeofbirth.Name = "btn_placeofbirth"
        Me.btn_placeofbirth.Size = New System.Drawing.Size(26, 23)
        Me.btn_placeofbirth.TabIndex = 26
        Me.btn_placeofbirth.Text = "..."
        Me.btn_placeofbirth.UseVisualStyleBackColor = True
        '
        'obj_Recruitment_placeofbirthid
        '
        Me.obj_Recruitment_placeofbirthid.BackColor = System.Drawing.Color.MistyRose
        Me.obj_Recruitment_placeofbirthid.ForeColor = System.Drawing.Color.MistyRose
        Me.obj_Recruitment_placeofbirthid.Location = New System.Drawing.Point(298, 40)
        Me.obj_Recruitment_placeofbirthid.Name = "obj_Recruitment_placeofbirthid"
        Me.obj_Recruitment_placeofbirthid.Size = New System.Drawing.Size(47, 20)
        Me.obj_Recruitment_placeofbirthid.TabIndex = 17
        '
        'lbl_Employee_bloodtype
        '
        Me.lbl_Employee_bloodtype.Location = New System.Drawing.Point(396, 63)
        Me.lbl_Employee_bloodtype.Name = "lbl_Employee_bloodtype"
        Me.lbl_Employee_bloodtype.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Employee_bloodtype.TabIndex = 0
        Me.lbl_Employee_bloodtype.Text = "Blood type"
        Me.lbl_Employee_bloodtype.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_maritalstatus
        '
        Me.lbl_Employee_maritalstatus.Location = New System.Drawing.Point(341, 37)
        Me.lbl_Employee_maritalstatus.Name = "lbl_Employee_maritalstatus"
        Me.lbl_Employee_maritalstatus.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_maritalstatus.TabIndex = 0
        Me.lbl_Employee_maritalstatus.Text = "Marital Status"
        Me.lbl_Employee_maritalstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_maritalstatus
        '
        Me.obj_Recruitment_maritalstatus.Items.AddRange(New Object() {"Single", "Married", "Widow"})
        Me.obj_Recruitment_maritalstatus.Location = New System.Drawing.Point(478, 37)
        Me.obj_Recruitment_maritalstatus.Name = "obj_Recruitment_maritalstatus"
        Me.obj_Recruitment_maritalstatus.Size = New System.Drawing.Size(138, 21)
        Me.obj_Recruitment_maritalstatus.TabIndex = 13
        '
        'lbl_Employee_religion
        '
        Me.lbl_Employee_religion.Location = New System.Drawing.Point(341, 11)
        Me.lbl_Employee_religion.Name = "lbl_Employee_religion"
        Me.lbl_Employee_religion.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_religion.TabIndex = 0
        Me.lbl_Employee_religion.Text = "Religion"
        Me.lbl_Employee_religion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_religion
        '
        Me.obj_Recruitment_religion.Items.AddRange(New Object() {"Islam", "Kristen Protestan", "Kristen Katholik", "Budha", "Hindu"})
        Me.obj_Recruitment_religion.Location = New System.Drawing.Point(478, 11)
        Me.obj_Recruitment_religion.Name = "obj_Recruitment_religion"
        Me.obj_Recruitment_religion.Size = New System.Drawing.Size(138, 21)
        Me.obj_Recruitment_religion.TabIndex = 12
        '
        'lbl_Employee_gender
        '
        Me.lbl_Employee_gender.Location = New System.Drawing.Point(68, 66)
        Me.lbl_Employee_gender.Name = "lbl_Employee_gender"
        Me.lbl_Employee_gender.Size = New System.Drawing.Size(65, 20)
        Me.lbl_Employee_gender.TabIndex = 0
        Me.lbl_Employee_gender.Text = "Gender"
        Me.lbl_Employee_gender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_gender
        '
        Me.obj_Recruitment_gender.Items.AddRange(New Object() {"Male", "Female"})
        Me.obj_Recruitment_gender.Location = New System.Drawing.Point(145, 66)
        Me.obj_Recruitment_gender.Name = "obj_Recruitment_gender"
        Me.obj_Recruitment_gender.Size = New System.Drawing.Size(119, 21)
        Me.obj_Recruitment_gender.TabIndex = 10
        '
        'lbl_Employee_dateofbirth
        '
        Me.lbl_Employee_dateofbirth.Location = New System.Drawing.Point(65, 12)
        Me.lbl_Employee_dateofbirth.Name = "lbl_Employee_dateofbirth"
        Me.lbl_Employee_dateofbirth.Size = New System.Drawing.Size(68, 20)
        Me.lbl_Employee_dateofbirth.TabIndex = 0
        Me.lbl_Employee_dateofbirth.Text = "Date of birth"
        Me.lbl_Employee_dateofbirth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_citizenship
        '
        Me.obj_Recruitment_citizenship.Location = New System.Drawing.Point(146, 92)
        Me.obj_Recruitment_citizenship.Name = "obj_Recruitment_citizenship"
        Me.obj_Recruitment_citizenship.Size = New System.Drawing.Size(145, 20)
        Me.obj_Recruitment_citizenship.TabIndex = 11
        '
        'lbl_Employee_citizenship
        '
        Me.lbl_Employee_citizenship.Location = New System.Drawing.Point(44, 92)
        Me.lbl_Employee_citizenship.Name = "lbl_Employee_citizenship"
        Me.lbl_Employee_citizenship.Size = New System.Drawing.Size(90, 20)
        Me.lbl_Employee_citizenship.TabIndex = 0
        Me.lbl_Employee_citizenship.Text = "Citizenship"
        Me.lbl_Employee_citizenship.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_dateofbirth
        '
        Me.obj_Recruitment_dateofbirth.CustomFormat = "dd/MM/yyyy"
        Me.obj_Recruitment_dateofbirth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_Recruitment_dateofbirth.Location = New System.Drawing.Point(145, 13)
        Me.obj_Recruitment_dateofbirth.Name = "obj_Recruitment_dateofbirth"
        Me.obj_Recruitment_dateofbirth.Size = New System.Drawing.Size(83, 20)
        Me.obj_Recruitment_dateofbirth.TabIndex = 9
        Me.obj_Recruitment_dateofbirth.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'obj_Recruitment_height
        '
        Me.obj_Recruitment_height.Location = New System.Drawing.Point(479, 91)
        Me.obj_Recruitment_height.Name = "obj_Recruitment_height"
        Me.obj_Recruitment_height.Size = New System.Drawing.Size(55, 20)
        Me.obj_Recruitment_height.TabIndex = 15
        '
        'lbl_Employee_placeofbirthid
        '
        Me.lbl_Employee_placeofbirthid.Location = New System.Drawing.Point(44, 39)
        Me.lbl_Employee_placeofbirthid.Name = "lbl_Employee_placeofbirthid"
        Me.lbl_Employee_placeofbirthid.Size = New System.Drawing.Size(89, 20)
        Me.lbl_Employee_placeofbirthid.TabIndex = 0
        Me.lbl_Employee_placeofbirthid.Text = "Place of birth"
        Me.lbl_Employee_placeofbirthid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_height
        '
        Me.lbl_Employee_height.Location = New System.Drawing.Point(420, 91)
        Me.lbl_Employee_height.Name = "lbl_Employee_height"
        Me.lbl_Employee_height.Size = New System.Drawing.Size(47, 20)
        Me.lbl_Employee_height.TabIndex = 0
        Me.lbl_Employee_height.Text = "Height"
        Me.lbl_Employee_height.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_weight
        '
        Me.lbl_Employee_weight.Location = New System.Drawing.Point(420, 118)
        Me.lbl_Employee_weight.Name = "lbl_Employee_weight"
        Me.lbl_Employee_weight.Size = New System.Drawing.Size(47, 20)
        Me.lbl_Employee_weight.TabIndex = 0
        Me.lbl_Employee_weight.Text = "Weight"
        Me.lbl_Employee_weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_weight
        '
        Me.obj_Recruitment_weight.Location = New System.Drawing.Point(479, 118)
        Me.obj_Recruitment_weight.Name = "obj_Recruitment_weight"
        Me.obj_Recruitment_weight.Size = New System.Drawing.Size(55, 20)
        Me.obj_Recruitment_weight.TabIndex = 16
        '
        'obj_Race_id
        '
        Me.obj_Race_id.BackColor = System.Drawing.Color.MistyRose
        Me.obj_Race_id.ForeColor = System.Drawing.Color.MistyRose
        Me.obj_Race_id.Location = New System.Drawing.Point(298, 119)
        Me.obj_Race_id.Name = "obj_Race_id"
        Me.obj_Race_id.Size = New System.Drawing.Size(47, 20)
        Me.obj_Race_id.TabIndex = 20
        '
        'lbl_Race_id
        '
        Me.lbl_Race_id.Location = New System.Drawing.Point(91, 119)
        Me.lbl_Race_id.Name = "lbl_Race_id"
        Me.lbl_Race_id.Size = New System.Drawing.Size(44, 20)
        Me.lbl_Race_id.TabIndex = 0
        Me.lbl_Race_id.Text = "Race"
        Me.lbl_Race_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_bloodtype
        '
        Me.obj_Recruitment_bloodtype.Items.AddRange(New Object() {"A", "B", "AB", "O"})
        Me.obj_Recruitment_bloodtype.Location = New System.Drawing.Point(478, 63)
        Me.obj_Recruitment_bloodtype.Name = "obj_Recruitment_bloodtype"
        Me.obj_Recruitment_bloodtype.Size = New System.Drawing.Size(56, 21)
        Me.obj_Recruitment_bloodtype.TabIndex = 14
        '
        'ftabDataDetil_Address
        '
        Me.ftabDataDetil_Address.BackColor = System.Drawing.Color.Khaki
        Me.ftabDataDetil_Address.Controls.Add(Me.obj_Recruitment_address1)
        Me.ftabDataDetil_Address.Controls.Add(Me.lbl_Employee_notelp1)
        Me.ftabDataDetil_Address.Controls.Add(Me.obj_Recruitment_notelp1)
        Me.ftabDataDetil_Address.Controls.Add(Me.lbl_Employee_address2)
        Me.ftabDataDetil_Address.Controls.Add(Me.obj_Recruitment_notelp2)
        Me.ftabDataDetil_Address.Controls.Add(Me.lbl_Employee_notelp2)
        Me.ftabDataDetil_Address.Controls.Add(Me.obj_Recruitment_address2)
        Me.ftabDataDetil_Address.Controls.Add(Me.lbl_Employee_address1)
        Me.ftabDataDetil_Address.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Address.Name = "ftabDataDetil_Address"
        Me.ftabDataDetil_Address.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Address.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Address.TabIndex = 0
        Me.ftabDataDetil_Address.Text = "Address"
        '
        'obj_Recruitment_address1
        '
        Me.obj_Recruitment_address1.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Recruitment_address1.Location = New System.Drawing.Point(120, 35)
        Me.obj_Recruitment_address1.Multiline = True
        Me.obj_Recruitment_address1.Name = "obj_Recruitment_address1"
        Me.obj_Recruitment_address1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Recruitment_address1.Size = New System.Drawing.Size(219, 44)
        Me.obj_Recruitment_address1.TabIndex = 17
        '
        'lbl_Employee_notelp1
        '
        Me.lbl_Employee_notelp1.Location = New System.Drawing.Point(32, 85)
        Me.lbl_Employee_notelp1.Name = "lbl_Employee_notelp1"
        Me.lbl_Employee_notelp1.Size = New System.Drawing.Size(77, 20)
        Me.lbl_Employee_notelp1.TabIndex = 5
        Me.lbl_Employee_notelp1.Text = "Phone"
        Me.lbl_Employee_notelp1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_notelp1
        '
        Me.obj_Recruitment_notelp1.Location = New System.Drawing.Point(120, 85)
        Me.obj_Recruitment_notelp1.Name = "obj_Recruitment_notelp1"
        Me.obj_Recruitment_notelp1.Size = New System.Drawing.Size(166, 20)
        Me.obj_Recruitment_notelp1.TabIndex = 18
        '
        'lbl_Employee_address2
        '
        Me.lbl_Employee_address2.Location = New System.Drawing.Point(375, 35)
        Me.lbl_Employee_address2.Name = "lbl_Employee_address2"
        Me.lbl_Employee_address2.Size = New System.Drawing.Size(66, 35)
        Me.lbl_Employee_address2.TabIndex = 2
        Me.lbl_Employee_address2.Text = "Current Address"
        Me.lbl_Employee_address2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_notelp2
        '
        Me.obj_Recruitment_notelp2.Location = New System.Drawing.Point(453, 86)
        Me.obj_Recruitment_notelp2.Name = "obj_Recruitment_notelp2"
        Me.obj_Recruitment_notelp2.Size = New System.Drawing.Size(165, 20)
        Me.obj_Recruitment_notelp2.TabIndex = 20
        '
        'lbl_Employee_notelp2
        '
        Me.lbl_Employee_notelp2.Location = New System.Drawing.Point(378, 86)
        Me.lbl_Employee_notelp2.Name = "lbl_Employee_notelp2"
        Me.lbl_Employee_notelp2.Size = New System.Drawing.Size(63, 20)
        Me.lbl_Employee_notelp2.TabIndex = 3
        Me.lbl_Employee_notelp2.Text = "Phone"
        Me.lbl_Employee_notelp2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_address2
        '
        Me.obj_Recruitment_address2.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Recruitment_address2.Location = New System.Drawing.Point(453, 35)
        Me.obj_Recruitment_address2.Multiline = True
        Me.obj_Recruitment_address2.Name = "obj_Recruitment_address2"
        Me.obj_Recruitment_address2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Recruitment_address2.Size = New System.Drawing.Size(209, 44)
        Me.obj_Recruitment_address2.TabIndex = 19
        '
        'lbl_Employee_address1
        '
        Me.lbl_Employee_address1.Location = New System.Drawing.Point(6, 35)
        Me.lbl_Employee_address1.Name = "lbl_Employee_address1"
        Me.lbl_Employee_address1.Size = New System.Drawing.Size(102, 20)
        Me.lbl_Employee_address1.TabIndex = 4
        Me.lbl_Employee_address1.Text = "Identity Address"
        Me.lbl_Employee_address1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.MintCream
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvMstRecruitmenteducation)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Education"
        '
        'DgvMstRecruitmenteducation
        '
        Me.DgvMstRecruitmenteducation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRecruitmenteducation.Location = New System.Drawing.Point(4, 6)
        Me.DgvMstRecruitmenteducation.Name = "DgvMstRecruitmenteducation"
        Me.DgvMstRecruitmenteducation.Size = New System.Drawing.Size(709, 141)
        Me.DgvMstRecruitmenteducation.TabIndex = 0
        '
        'ftabDataDetil_Family
        '
        Me.ftabDataDetil_Family.BackColor = System.Drawing.Color.Violet
        Me.ftabDataDetil_Family.Controls.Add(Me.DgvMstRecruitmentfamily)
        Me.ftabDataDetil_Family.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Family.Name = "ftabDataDetil_Family"
        Me.ftabDataDetil_Family.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Family.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Family.TabIndex = 0
        Me.ftabDataDetil_Family.Text = "Family"
        '
        'DgvMstRecruitmentfamily
        '
        Me.DgvMstRecruitmentfamily.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRecruitmentfamily.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstRecruitmentfamily.Name = "DgvMstRecruitmentfamily"
        Me.DgvMstRecruitmentfamily.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstRecruitmentfamily.TabIndex = 0
        '
        'ftabDataDetil_TrainingExp
        '
        Me.ftabDataDetil_TrainingExp.AllowDrop = True
        Me.ftabDataDetil_TrainingExp.BackColor = System.Drawing.Color.Lavender
        Me.ftabDataDetil_TrainingExp.Controls.Add(Me.DgvMstRecruitmenttrainingexp)
        Me.ftabDataDetil_TrainingExp.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_TrainingExp.Name = "ftabDataDetil_TrainingExp"
        Me.ftabDataDetil_TrainingExp.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_TrainingExp.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_TrainingExp.TabIndex = 0
        Me.ftabDataDetil_TrainingExp.Text = "Training Exp"
        '
        'DgvMstRecruitmenttrainingexp
        '
        Me.DgvMstRecruitmenttrainingexp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRecruitmenttrainingexp.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstRecruitmenttrainingexp.Name = "DgvMstRecruitmenttrainingexp"
        Me.DgvMstRecruitmenttrainingexp.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstRecruitmenttrainingexp.TabIndex = 0
        '
        'ftabDataDetil_WorkExp
        '
        Me.ftabDataDetil_WorkExp.BackColor = System.Drawing.Color.YellowGreen
        Me.ftabDataDetil_WorkExp.Controls.Add(Me.DgvMstRecruitmentworkexp)
        Me.ftabDataDetil_WorkExp.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_WorkExp.Name = "ftabDataDetil_WorkExp"
        Me.ftabDataDetil_WorkExp.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_WorkExp.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_WorkExp.TabIndex = 0
        Me.ftabDataDetil_WorkExp.Text = "Work Exp"
        '
        'DgvMstRecruitmentworkexp
        '
        Me.DgvMstRecruitmentworkexp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRecruitmentworkexp.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstRecruitmentworkexp.Name = "DgvMstRecruitmentworkexp"
        Me.DgvMstRecruitmentworkexp.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstRecruitmentworkexp.TabIndex = 0
        '
        'ftabDataDetil_Relation
        '
        Me.ftabDataDetil_Relation.BackColor = System.Drawing.Color.LavenderBlush
        Me.ftabDataDetil_Relation.Controls.Add(Me.DgvMstRecruitmentrelation)
        Me.ftabDataDetil_Relation.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Relation.Name = "ftabDataDetil_Relation"
        Me.ftabDataDetil_Relation.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Relation.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Relation.TabIndex = 0
        Me.ftabDataDetil_Relation.Text = "Family Ref"
        '
        'DgvMstRecruitmentrelation
        '
        Me.DgvMstRecruitmentrelation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRecruitmentrelation.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstRecruitmentrelation.Name = "DgvMstRecruitmentrelation"
        Me.DgvMstRecruitmentrelation.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstRecruitmentrelation.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Recruitment_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Recruitment_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Recruitment_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Recruitment_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createdate)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Recruitment_createdate
        '
        Me.obj_Recruitment_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Recruitment_createdate.Location = New System.Drawing.Point(199, 25)
        Me.obj_Recruitment_createdate.Name = "obj_Recruitment_createdate"
        Me.obj_Recruitment_createdate.Size = New System.Drawing.Size(123, 20)
        Me.obj_Recruitment_createdate.TabIndex = 1
        '
        'lbl_employee_createby
        '
        Me.lbl_employee_createby.Location = New System.Drawing.Point(62, 103)
        Me.lbl_employee_createby.Name = "lbl_employee_createby"
        Me.lbl_employee_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_createby.TabIndex = 0
        Me.lbl_employee_createby.Text = "Create by"
        Me.lbl_employee_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_createby
        '
        Me.obj_Recruitment_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Recruitment_createby.Location = New System.Drawing.Point(199, 103)
        Me.obj_Recruitment_createby.Name = "obj_Recruitment_createby"
        Me.obj_Recruitment_createby.Size = New System.Drawing.Size(123, 20)
        Me.obj_Recruitment_createby.TabIndex = 1
        '
        'lbl_employee_modifydate
        '
        Me.lbl_employee_modifydate.Location = New System.Drawing.Point(62, 77)
        Me.lbl_employee_modifydate.Name = "lbl_employee_modifydate"
        Me.lbl_employee_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_modifydate.TabIndex = 0
        Me.lbl_employee_modifydate.Text = "Modify date"
        Me.lbl_employee_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_modifydate
        '
        Me.obj_Recruitment_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Recruitment_modifydate.Location = New System.Drawing.Point(199, 77)
        Me.obj_Recruitment_modifydate.Name = "obj_Recruitment_modifydate"
        Me.obj_Recruitment_modifydate.Size = New System.Drawing.Size(123, 20)
        Me.obj_Recruitment_modifydate.TabIndex = 1
        '
        'lbl_employee_modifyby
        '
        Me.lbl_employee_modifyby.Location = New System.Drawing.Point(62, 51)
        Me.lbl_employee_modifyby.Name = "lbl_employee_modifyby"
        Me.lbl_employee_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_modifyby.TabIndex = 0
        Me.lbl_employee_modifyby.Text = "Modify by"
        Me.lbl_employee_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_modifyby
        '
        Me.obj_Recruitment_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Recruitment_modifyby.Location = New System.Drawing.Point(199, 51)
        Me.obj_Recruitment_modifyby.Name = "obj_Recruitment_modifyby"
        Me.obj_Recruitment_modifyby.Size = New System.Drawing.Size(123, 20)
        Me.obj_Recruitment_modifyby.TabIndex = 1
        '
        'lbl_employee_createdate
        '
        Me.lbl_employee_createdate.Location = New System.Drawing.Point(62, 25)
        Me.lbl_employee_createdate.Name = "lbl_employee_createdate"
        Me.lbl_employee_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_createdate.TabIndex = 0
        Me.lbl_employee_createdate.Text = "Create date"
        Me.lbl_employee_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.Label12)
        Me.PnlDataMaster.Controls.Add(Me.Label7)
        Me.PnlDataMaster.Controls.Add(Me.obj_offering_date)
        Me.PnlDataMaster.Controls.Add(Me.obj_offering_status)
        Me.PnlDataMaster.Controls.Add(Me.obj_InterviewDir_date)
        Me.PnlDataMaster.Controls.Add(Me.obj_InterviewDir_status)
        Me.PnlDataMaster.Controls.Add(Me.obj_InterviewGM_date)
        Me.PnlDataMaster.Controls.Add(Me.obj_InterviewGM_status)
        Me.PnlDataMaster.Controls.Add(Me.obj_InterviewUser_date)
        Me.PnlDataMaster.Controls.Add(Me.obj_InterviewUser_status)
        Me.PnlDataMaster.Controls.Add(Me.obj_InterviewHR_date)
        Me.PnlDataMaster.Controls.Add(Me.Label10)
        Me.PnlDataMaster.Controls.Add(Me.obj_InterviewHR_status)
        Me.PnlDataMaster.Controls.Add(Me.Label11)
        Me.PnlDataMaster.Controls.Add(Me.obj_psikotes_date)
        Me.PnlDataMaster.Controls.Add(Me.Label8)
        Me.PnlDataMaster.Controls.Add(Me.obj_psikotes_status)
        Me.PnlDataMaster.Controls.Add(Me.Label9)
        Me.PnlDataMaster.Controls.Add(Me.obj_adm_date)
        Me.PnlDataMaster.Controls.Add(Me.obj_adm_status)
        Me.PnlDataMaster.Controls.Add(Me.Label6)
        Me.PnlDataMaster.Controls.Add(Me.obj_Position_id2)
        Me.PnlDataMaster.Controls.Add(Me.Label5)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_Idno)
        Me.PnlDataMaster.Controls.Add(Me.obj_Recruitment_Idno)
        Me.PnlDataMaster.Controls.Add(Me.lbl_jamsostekflag)
        Me.PnlDataMaster.Controls.Add(Me.PictureBox1)
        Me.PnlDataMaster.Controls.Add(Me.btnPhoto)
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_Recruitment_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Recruitment_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Recruitment_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Recruitment_jamsostek)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_jamsostek)
        Me.PnlDataMaster.Controls.Add(Me.obj_Recruitment_npwp)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_npwp)
        Me.PnlDataMaster.Controls.Add(Me.obj_Recruitment_photo)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_photo)
        Me.PnlDataMaster.Controls.Add(Me.obj_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Recruitment_deleted)
        Me.PnlDataMaster.Controls.Add(Me.obj_Recruitment_jamsostekflag)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(402, 167)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 20)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Offering"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(406, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 18)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Psikotes"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_offering_date
        '
        Me.obj_offering_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_offering_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_offering_date.Location = New System.Drawing.Point(641, 169)
        Me.obj_offering_date.Name = "obj_offering_date"
        Me.obj_offering_date.Size = New System.Drawing.Size(89, 20)
        Me.obj_offering_date.TabIndex = 50
        Me.obj_offering_date.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'obj_offering_status
        '
        Me.obj_offering_status.Items.AddRange(New Object() {"Lulus Seleksi", "Tidak Lulus Seleksi", "Tidak Hadir", "Belum Diproses"})
        Me.obj_offering_status.Location = New System.Drawing.Point(510, 168)
        Me.obj_offering_status.Name = "obj_offering_status"
        Me.obj_offering_status.Size = New System.Drawing.Size(125, 21)
        Me.obj_offering_status.TabIndex = 49
        '
        'obj_InterviewDir_date
        '
        Me.obj_InterviewDir_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_InterviewDir_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_InterviewDir_date.Location = New System.Drawing.Point(641, 142)
        Me.obj_InterviewDir_date.Name = "obj_InterviewDir_date"
        Me.obj_InterviewDir_date.Size = New System.Drawing.Size(89, 20)
        Me.obj_InterviewDir_date.TabIndex = 48
        Me.obj_InterviewDir_date.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'obj_InterviewDir_status
        '
        Me.obj_InterviewDir_status.Items.AddRange(New Object() {"Lulus Seleksi", "Tidak Lulus Seleksi", "Tidak Hadir", "Belum Diproses"})
        Me.obj_InterviewDir_status.Location = New System.Drawing.Point(510, 141)
        Me.obj_InterviewDir_status.Name = "obj_InterviewDir_status"
        Me.obj_InterviewDir_status.Size = New System.Drawing.Size(125, 21)
        Me.obj_InterviewDir_status.TabIndex = 47
        '
        'obj_InterviewGM_date
        '
        Me.obj_InterviewGM_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_InterviewGM_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_InterviewGM_date.Location = New System.Drawing.Point(641, 116)
        Me.obj_InterviewGM_date.Name = "obj_InterviewGM_date"
        Me.obj_InterviewGM_date.Size = New System.Drawing.Size(89, 20)
        Me.obj_InterviewGM_date.TabIndex = 46
        Me.obj_InterviewGM_date.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'obj_InterviewGM_status
        '
        Me.obj_InterviewGM_status.Items.AddRange(New Object() {"Lulus Seleksi", "Tidak Lulus Seleksi", "Tidak Hadir", "Belum Diproses"})
        Me.obj_InterviewGM_status.Location = New System.Drawing.Point(510, 115)
        Me.obj_InterviewGM_status.Name = "obj_InterviewGM_status"
        Me.obj_InterviewGM_status.Size = New System.Drawing.Size(125, 21)
        Me.obj_InterviewGM_status.TabIndex = 45
        '
        'obj_InterviewUser_date
        '
        Me.obj_InterviewUser_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_InterviewUser_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_InterviewUser_date.Location = New System.Drawing.Point(641, 89)
        Me.obj_InterviewUser_date.Name = "obj_InterviewUser_date"
        Me.obj_InterviewUser_date.Size = New System.Drawing.Size(89, 20)
        Me.obj_InterviewUser_date.TabIndex = 44
        Me.obj_InterviewUser_date.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'obj_InterviewUser_status
        '
        Me.obj_InterviewUser_status.Items.AddRange(New Object() {"Lulus Seleksi", "Tidak Lulus Seleksi", "Tidak Hadir", "Belum Diproses"})
        Me.obj_InterviewUser_status.Location = New System.Drawing.Point(510, 88)
        Me.obj_InterviewUser_status.Name = "obj_InterviewUser_status"
        Me.obj_InterviewUser_status.Size = New System.Drawing.Size(125, 21)
        Me.obj_InterviewUser_status.TabIndex = 43
        '
        'obj_InterviewHR_date
        '
        Me.obj_InterviewHR_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_InterviewHR_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_InterviewHR_date.Location = New System.Drawing.Point(641, 62)
        Me.obj_InterviewHR_date.Name = "obj_InterviewHR_date"
        Me.obj_InterviewHR_date.Size = New System.Drawing.Size(89, 20)
        Me.obj_InterviewHR_date.TabIndex = 42
        Me.obj_InterviewHR_date.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(403, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 20)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Interview Dir"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_InterviewHR_status
        '
        Me.obj_InterviewHR_status.Items.AddRange(New Object() {"Lulus Seleksi", "Tidak Lulus Seleksi", "Tidak Hadir", "Belum Diproses"})
        Me.obj_InterviewHR_status.Location = New System.Drawing.Point(510, 61)
        Me.obj_InterviewHR_status.Name = "obj_InterviewHR_status"
        Me.obj_InterviewHR_status.Size = New System.Drawing.Size(125, 21)
        Me.obj_InterviewHR_status.TabIndex = 40
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(376, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(129, 18)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Interview GM"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_psikotes_date
        '
        Me.obj_psikotes_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_psikotes_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_psikotes_date.Location = New System.Drawing.Point(641, 35)
        Me.obj_psikotes_date.Name = "obj_psikotes_date"
        Me.obj_psikotes_date.Size = New System.Drawing.Size(89, 20)
        Me.obj_psikotes_date.TabIndex = 38
        Me.obj_psikotes_date.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(419, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 20)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Interview User"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_psikotes_status
        '
        Me.obj_psikotes_status.Items.AddRange(New Object() {"Lulus Seleksi", "Tidak Lulus Seleksi", "Tidak Hadir", "Belum Diproses"})
        Me.obj_psikotes_status.Location = New System.Drawing.Point(510, 34)
        Me.obj_psikotes_status.Name = "obj_psikotes_status"
        Me.obj_psikotes_status.Size = New System.Drawing.Size(125, 21)
        Me.obj_psikotes_status.TabIndex = 36
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(416, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 18)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Interview HR"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_adm_date
        '
        Me.obj_adm_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_adm_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_adm_date.Location = New System.Drawing.Point(641, 6)
        Me.obj_adm_date.Name = "obj_adm_date"
        Me.obj_adm_date.Size = New System.Drawing.Size(89, 20)
        Me.obj_adm_date.TabIndex = 34
        Me.obj_adm_date.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'obj_adm_status
        '
        Me.obj_adm_status.Items.AddRange(New Object() {"Lulus Seleksi", "Tidak Lulus Seleksi", "Tidak Hadir", "Belum Diproses"})
        Me.obj_adm_status.Location = New System.Drawing.Point(510, 7)
        Me.obj_adm_status.Name = "obj_adm_status"
        Me.obj_adm_status.Size = New System.Drawing.Size(125, 21)
        Me.obj_adm_status.TabIndex = 32
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(406, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 18)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "ADM"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Position_id2
        '
        Me.obj_Position_id2.Location = New System.Drawing.Point(174, 152)
        Me.obj_Position_id2.Name = "obj_Position_id2"
        Me.obj_Position_id2.Size = New System.Drawing.Size(177, 21)
        Me.obj_Position_id2.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(108, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 18)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Position 2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_Idno
        '
        Me.lbl_Employee_Idno.AutoSize = True
        Me.lbl_Employee_Idno.Location = New System.Drawing.Point(100, 79)
        Me.lbl_Employee_Idno.Name = "lbl_Employee_Idno"
        Me.lbl_Employee_Idno.Size = New System.Drawing.Size(58, 13)
        Me.lbl_Employee_Idno.TabIndex = 28
        Me.lbl_Employee_Idno.Text = "ID Number"
        '
        'obj_Recruitment_Idno
        '
        Me.obj_Recruitment_Idno.Location = New System.Drawing.Point(172, 76)
        Me.obj_Recruitment_Idno.Name = "obj_Recruitment_Idno"
        Me.obj_Recruitment_Idno.Size = New System.Drawing.Size(113, 20)
        Me.obj_Recruitment_Idno.TabIndex = 4
        '
        'lbl_jamsostekflag
        '
        Me.lbl_jamsostekflag.AutoSize = True
        Me.lbl_jamsostekflag.Location = New System.Drawing.Point(355, 96)
        Me.lbl_jamsostekflag.Name = "lbl_jamsostekflag"
        Me.lbl_jamsostekflag.Size = New System.Drawing.Size(58, 13)
        Me.lbl_jamsostekflag.TabIndex = 22
        Me.lbl_jamsostekflag.Text = "Registered"
        Me.lbl_jamsostekflag.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(7, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 100)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'btnPhoto
        '
        Me.btnPhoto.Location = New System.Drawing.Point(9, 176)
        Me.btnPhoto.Name = "btnPhoto"
        Me.btnPhoto.Size = New System.Drawing.Size(50, 23)
        Me.btnPhoto.TabIndex = 16
        Me.btnPhoto.Text = "Browse"
        Me.btnPhoto.UseVisualStyleBackColor = True
        Me.btnPhoto.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(321, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Deleted"
        '
        'obj_Recruitment_id
        '
        Me.obj_Recruitment_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Recruitment_id.Location = New System.Drawing.Point(172, 7)
        Me.obj_Recruitment_id.Name = "obj_Recruitment_id"
        Me.obj_Recruitment_id.ReadOnly = True
        Me.obj_Recruitment_id.Size = New System.Drawing.Size(126, 20)
        Me.obj_Recruitment_id.TabIndex = 0
        '
        'lbl_Employee_id
        '
        Me.lbl_Employee_id.Location = New System.Drawing.Point(109, 7)
        Me.lbl_Employee_id.Name = "lbl_Employee_id"
        Me.lbl_Employee_id.Size = New System.Drawing.Size(52, 20)
        Me.lbl_Employee_id.TabIndex = 0
        Me.lbl_Employee_id.Text = "ID"
        Me.lbl_Employee_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_name
        '
        Me.obj_Recruitment_name.Location = New System.Drawing.Point(172, 30)
        Me.obj_Recruitment_name.Name = "obj_Recruitment_name"
        Me.obj_Recruitment_name.Size = New System.Drawing.Size(224, 20)
        Me.obj_Recruitment_name.TabIndex = 2
        '
        'lbl_Employee_name
        '
        Me.lbl_Employee_name.Location = New System.Drawing.Point(109, 27)
        Me.lbl_Employee_name.Name = "lbl_Employee_name"
        Me.lbl_Employee_name.Size = New System.Drawing.Size(52, 20)
        Me.lbl_Employee_name.TabIndex = 0
        Me.lbl_Employee_name.Text = "Name"
        Me.lbl_Employee_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_entrydate
        '
        Me.obj_Recruitment_entrydate.CustomFormat = "dd/MM/yyyy"
        Me.obj_Recruitment_entrydate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_Recruitment_entrydate.Location = New System.Drawing.Point(174, 179)
        Me.obj_Recruitment_entrydate.Name = "obj_Recruitment_entrydate"
        Me.obj_Recruitment_entrydate.Size = New System.Drawing.Size(93, 20)
        Me.obj_Recruitment_entrydate.TabIndex = 8
        Me.obj_Recruitment_entrydate.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'lbl_Employee_entrydate
        '
        Me.lbl_Employee_entrydate.Location = New System.Drawing.Point(100, 179)
        Me.lbl_Employee_entrydate.Name = "lbl_Employee_entrydate"
        Me.lbl_Employee_entrydate.Size = New System.Drawing.Size(63, 20)
        Me.lbl_Employee_entrydate.TabIndex = 0
        Me.lbl_Employee_entrydate.Text = "Entry date"
        Me.lbl_Employee_entrydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_jamsostek
        '
        Me.obj_Recruitment_jamsostek.Location = New System.Drawing.Point(172, 99)
        Me.obj_Recruitment_jamsostek.Name = "obj_Recruitment_jamsostek"
        Me.obj_Recruitment_jamsostek.Size = New System.Drawing.Size(155, 20)
        Me.obj_Recruitment_jamsostek.TabIndex = 5
        '
        'lbl_Employee_jamsostek
        '
        Me.lbl_Employee_jamsostek.Location = New System.Drawing.Point(99, 98)
        Me.lbl_Employee_jamsostek.Name = "lbl_Employee_jamsostek"
        Me.lbl_Employee_jamsostek.Size = New System.Drawing.Size(59, 20)
        Me.lbl_Employee_jamsostek.TabIndex = 0
        Me.lbl_Employee_jamsostek.Text = "Jamsostek"
        Me.lbl_Employee_jamsostek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_npwp
        '
        Me.obj_Recruitment_npwp.Location = New System.Drawing.Point(172, 53)
        Me.obj_Recruitment_npwp.Name = "obj_Recruitment_npwp"
        Me.obj_Recruitment_npwp.Size = New System.Drawing.Size(156, 20)
        Me.obj_Recruitment_npwp.TabIndex = 3
        '
        'lbl_Employee_npwp
        '
        Me.lbl_Employee_npwp.Location = New System.Drawing.Point(117, 49)
        Me.lbl_Employee_npwp.Name = "lbl_Employee_npwp"
        Me.lbl_Employee_npwp.Size = New System.Drawing.Size(43, 20)
        Me.lbl_Employee_npwp.TabIndex = 0
        Me.lbl_Employee_npwp.Text = "Npwp"
        Me.lbl_Employee_npwp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_photo
        '
        Me.obj_Recruitment_photo.Location = New System.Drawing.Point(9, 155)
        Me.obj_Recruitment_photo.MaxLength = 1000000
        Me.obj_Recruitment_photo.Name = "obj_Recruitment_photo"
        Me.obj_Recruitment_photo.Size = New System.Drawing.Size(75, 20)
        Me.obj_Recruitment_photo.TabIndex = 15
        Me.obj_Recruitment_photo.Visible = False
        '
        'lbl_Employee_photo
        '
        Me.lbl_Employee_photo.Location = New System.Drawing.Point(-14, 131)
        Me.lbl_Employee_photo.Name = "lbl_Employee_photo"
        Me.lbl_Employee_photo.Size = New System.Drawing.Size(54, 18)
        Me.lbl_Employee_photo.TabIndex = 0
        Me.lbl_Employee_photo.Text = "Photo"
        Me.lbl_Employee_photo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Employee_photo.Visible = False
        '
        'obj_Position_id
        '
        Me.obj_Position_id.Location = New System.Drawing.Point(173, 125)
        Me.obj_Position_id.Name = "obj_Position_id"
        Me.obj_Position_id.Size = New System.Drawing.Size(177, 21)
        Me.obj_Position_id.TabIndex = 6
        '
        'lbl_Position_id
        '
        Me.lbl_Position_id.Location = New System.Drawing.Point(109, 125)
        Me.lbl_Position_id.Name = "lbl_Position_id"
        Me.lbl_Position_id.Size = New System.Drawing.Size(54, 18)
        Me.lbl_Position_id.TabIndex = 0
        Me.lbl_Position_id.Text = "Position 1"
        Me.lbl_Position_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Recruitment_deleted
        '
        Me.obj_Recruitment_deleted.Location = New System.Drawing.Point(305, 7)
        Me.obj_Recruitment_deleted.Name = "obj_Recruitment_deleted"
        Me.obj_Recruitment_deleted.Size = New System.Drawing.Size(21, 20)
        Me.obj_Recruitment_deleted.TabIndex = 0
        '
        'obj_Recruitment_jamsostekflag
        '
        Me.obj_Recruitment_jamsostekflag.Location = New System.Drawing.Point(333, 96)
        Me.obj_Recruitment_jamsostekflag.Name = "obj_Recruitment_jamsostekflag"
        Me.obj_Recruitment_jamsostekflag.Size = New System.Drawing.Size(20, 20)
        Me.obj_Recruitment_jamsostekflag.TabIndex = 8
        Me.obj_Recruitment_jamsostekflag.Visible = False
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Controls.Add(Me.obj_Recruitment_fingerid)
        Me.PnlDataFooter.Controls.Add(Me.lbl_employee_fingerid)
        Me.PnlDataFooter.Controls.Add(Me.obj_Ptkp_id)
        Me.PnlDataFooter.Controls.Add(Me.lbl_Ptkp_id)
        Me.PnlDataFooter.Controls.Add(Me.lbl_employeetypedetail_id)
        Me.PnlDataFooter.Controls.Add(Me.obj_Recruitmenttypedetail_id)
        Me.PnlDataFooter.Controls.Add(Me.lbl_employeetype_id)
        Me.PnlDataFooter.Controls.Add(Me.obj_Recruitmenttype_id)
        Me.PnlDataFooter.Controls.Add(Me.obj_Department_id)
        Me.PnlDataFooter.Controls.Add(Me.lbl_Grade_id)
        Me.PnlDataFooter.Controls.Add(Me.obj_Grade_id)
        Me.PnlDataFooter.Controls.Add(Me.lbl_Unit_id)
        Me.PnlDataFooter.Controls.Add(Me.obj_Recruitment_personalid)
        Me.PnlDataFooter.Controls.Add(Me.lbl_Employee_personalid)
        Me.PnlDataFooter.Controls.Add(Me.obj_Unit_id)
        Me.PnlDataFooter.Controls.Add(Me.lbl_Department_id)
        Me.PnlDataFooter.Controls.Add(Me.lbl_Company_id)
        Me.PnlDataFooter.Controls.Add(Me.obj_Company_id)
        Me.PnlDataFooter.Controls.Add(Me.obj_Recruitment_outdate)
        Me.PnlDataFooter.Controls.Add(Me.lbl_Employee_outdate)
        Me.PnlDataFooter.Controls.Add(Me.lbl_Office_id)
        Me.PnlDataFooter.Controls.Add(Me.obj_Office_id)
        Me.PnlDataFooter.Controls.Add(Me.lbl_Division_id)
        Me.PnlDataFooter.Controls.Add(Me.obj_Division_id)
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'obj_Recruitment_fingerid
        '
        Me.obj_Recruitment_fingerid.Location = New System.Drawing.Point(394, 46)
        Me.obj_Recruitment_fingerid.Name = "obj_Recruitment_fingerid"
        Me.obj_Recruitment_fingerid.Size = New System.Drawing.Size(91, 20)
        Me.obj_Recruitment_fingerid.TabIndex = 30
        Me.obj_Recruitment_fingerid.Visible = False
        '
        'lbl_employee_fingerid
        '
        Me.lbl_employee_fingerid.AutoSize = True
        Me.lbl_employee_fingerid.Location = New System.Drawing.Point(338, 51)
        Me.lbl_employee_fingerid.Name = "lbl_employee_fingerid"
        Me.lbl_employee_fingerid.Size = New System.Drawing.Size(50, 13)
        Me.lbl_employee_fingerid.TabIndex = 29
        Me.lbl_employee_fingerid.Text = "Finger ID"
        Me.lbl_employee_fingerid.Visible = False
        '
        'obj_Ptkp_id
        '
        Me.obj_Ptkp_id.Location = New System.Drawing.Point(393, 19)
        Me.obj_Ptkp_id.Name = "obj_Ptkp_id"
        Me.obj_Ptkp_id.Size = New System.Drawing.Size(80, 21)
        Me.obj_Ptkp_id.TabIndex = 6
        Me.obj_Ptkp_id.Visible = False
        '
        'lbl_Ptkp_id
        '
        Me.lbl_Ptkp_id.Location = New System.Drawing.Point(325, 18)
        Me.lbl_Ptkp_id.Name = "lbl_Ptkp_id"
        Me.lbl_Ptkp_id.Size = New System.Drawing.Size(62, 20)
        Me.lbl_Ptkp_id.TabIndex = 0
        Me.lbl_Ptkp_id.Text = "Status Ptkp"
        Me.lbl_Ptkp_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Ptkp_id.Visible = False
        '
        'lbl_employeetypedetail_id
        '
        Me.lbl_employeetypedetail_id.Location = New System.Drawing.Point(167, 47)
        Me.lbl_employeetypedetail_id.Name = "lbl_employeetypedetail_id"
        Me.lbl_employeetypedetail_id.Size = New System.Drawing.Size(100, 21)
        Me.lbl_employeetypedetail_id.TabIndex = 19
        Me.lbl_employeetypedetail_id.Text = "Status Detail"
        Me.lbl_employeetypedetail_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_employeetypedetail_id.Visible = False
        '
        'obj_Recruitmenttypedetail_id
        '
        Me.obj_Recruitmenttypedetail_id.Location = New System.Drawing.Point(273, 46)
        Me.obj_Recruitmenttypedetail_id.Name = "obj_Recruitmenttypedetail_id"
        Me.obj_Recruitmenttypedetail_id.Size = New System.Drawing.Size(52, 21)
        Me.obj_Recruitmenttypedetail_id.TabIndex = 5
        Me.obj_Recruitmenttypedetail_id.Visible = False
        '
        'lbl_employeetype_id
        '
        Me.lbl_employeetype_id.Location = New System.Drawing.Point(220, 16)
        Me.lbl_employeetype_id.Name = "lbl_employeetype_id"
        Me.lbl_employeetype_id.Size = New System.Drawing.Size(48, 21)
        Me.lbl_employeetype_id.TabIndex = 0
        Me.lbl_employeetype_id.Text = "Status"
        Me.lbl_employeetype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_employeetype_id.Visible = False
        '
        'obj_Recruitmenttype_id
        '
        Me.obj_Recruitmenttype_id.Location = New System.Drawing.Point(274, 17)
        Me.obj_Recruitmenttype_id.Name = "obj_Recruitmenttype_id"
        Me.obj_Recruitmenttype_id.Size = New System.Drawing.Size(45, 21)
        Me.obj_Recruitmenttype_id.TabIndex = 5
        Me.obj_Recruitmenttype_id.Visible = False
        '
        'obj_Department_id
        '
        Me.obj_Department_id.Location = New System.Drawing.Point(549, 3)
        Me.obj_Department_id.Name = "obj_Department_id"
        Me.obj_Department_id.Size = New System.Drawing.Size(177, 21)
        Me.obj_Department_id.TabIndex = 11
        Me.obj_Department_id.Visible = False
        '
        'lbl_Grade_id
        '
        Me.lbl_Grade_id.Location = New System.Drawing.Point(483, 54)
        Me.lbl_Grade_id.Name = "lbl_Grade_id"
        Me.lbl_Grade_id.Size = New System.Drawing.Size(54, 17)
        Me.lbl_Grade_id.TabIndex = 0
        Me.lbl_Grade_id.Text = "Grade"
        Me.lbl_Grade_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Grade_id.Visible = False
        '
        'obj_Grade_id
        '
        Me.obj_Grade_id.Location = New System.Drawing.Point(549, 54)
        Me.obj_Grade_id.Name = "obj_Grade_id"
        Me.obj_Grade_id.Size = New System.Drawing.Size(177, 21)
        Me.obj_Grade_id.TabIndex = 13
        Me.obj_Grade_id.Visible = False
        '
        'lbl_Unit_id
        '
        Me.lbl_Unit_id.Location = New System.Drawing.Point(483, 28)
        Me.lbl_Unit_id.Name = "lbl_Unit_id"
        Me.lbl_Unit_id.Size = New System.Drawing.Size(54, 19)
        Me.lbl_Unit_id.TabIndex = 0
        Me.lbl_Unit_id.Text = "Unit"
        Me.lbl_Unit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Unit_id.Visible = False
        '
        'obj_Recruitment_personalid
        '
        Me.obj_Recruitment_personalid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Recruitment_personalid.Location = New System.Drawing.Point(358, 0)
        Me.obj_Recruitment_personalid.Name = "obj_Recruitment_personalid"
        Me.obj_Recruitment_personalid.ReadOnly = True
        Me.obj_Recruitment_personalid.Size = New System.Drawing.Size(30, 20)
        Me.obj_Recruitment_personalid.TabIndex = 1
        Me.obj_Recruitment_personalid.Visible = False
        '
        'lbl_Employee_personalid
        '
        Me.lbl_Employee_personalid.Location = New System.Drawing.Point(295, 0)
        Me.lbl_Employee_personalid.Name = "lbl_Employee_personalid"
        Me.lbl_Employee_personalid.Size = New System.Drawing.Size(52, 20)
        Me.lbl_Employee_personalid.TabIndex = 0
        Me.lbl_Employee_personalid.Text = "NIK"
        Me.lbl_Employee_personalid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Employee_personalid.Visible = False
        '
        'obj_Unit_id
        '
        Me.obj_Unit_id.Location = New System.Drawing.Point(549, 28)
        Me.obj_Unit_id.Name = "obj_Unit_id"
        Me.obj_Unit_id.Size = New System.Drawing.Size(177, 21)
        Me.obj_Unit_id.TabIndex = 12
        Me.obj_Unit_id.Visible = False
        '
        'lbl_Department_id
        '
        Me.lbl_Department_id.Location = New System.Drawing.Point(465, 3)
        Me.lbl_Department_id.Name = "lbl_Department_id"
        Me.lbl_Department_id.Size = New System.Drawing.Size(72, 19)
        Me.lbl_Department_id.TabIndex = 0
        Me.lbl_Department_id.Text = "Department"
        Me.lbl_Department_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Department_id.Visible = False
        '
        'lbl_Company_id
        '
        Me.lbl_Company_id.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Company_id.Location = New System.Drawing.Point(51, 3)
        Me.lbl_Company_id.Name = "lbl_Company_id"
        Me.lbl_Company_id.Size = New System.Drawing.Size(68, 23)
        Me.lbl_Company_id.TabIndex = 21
        Me.lbl_Company_id.Text = "Company"
        Me.lbl_Company_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Company_id.Visible = False
        '
        'obj_Company_id
        '
        Me.obj_Company_id.Location = New System.Drawing.Point(117, 1)
        Me.obj_Company_id.Name = "obj_Company_id"
        Me.obj_Company_id.Size = New System.Drawing.Size(52, 21)
        Me.obj_Company_id.TabIndex = 8
        Me.obj_Company_id.Visible = False
        '
        'obj_Recruitment_outdate
        '
        Me.obj_Recruitment_outdate.Location = New System.Drawing.Point(224, 4)
        Me.obj_Recruitment_outdate.Name = "obj_Recruitment_outdate"
        Me.obj_Recruitment_outdate.Size = New System.Drawing.Size(43, 20)
        Me.obj_Recruitment_outdate.TabIndex = 4
        Me.obj_Recruitment_outdate.Visible = False
        '
        'lbl_Employee_outdate
        '
        Me.lbl_Employee_outdate.Location = New System.Drawing.Point(168, 3)
        Me.lbl_Employee_outdate.Name = "lbl_Employee_outdate"
        Me.lbl_Employee_outdate.Size = New System.Drawing.Size(50, 20)
        Me.lbl_Employee_outdate.TabIndex = 0
        Me.lbl_Employee_outdate.Text = "Out date"
        Me.lbl_Employee_outdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Employee_outdate.Visible = False
        '
        'lbl_Office_id
        '
        Me.lbl_Office_id.Location = New System.Drawing.Point(54, 27)
        Me.lbl_Office_id.Name = "lbl_Office_id"
        Me.lbl_Office_id.Size = New System.Drawing.Size(65, 19)
        Me.lbl_Office_id.TabIndex = 0
        Me.lbl_Office_id.Text = "Office"
        Me.lbl_Office_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Office_id.Visible = False
        '
        'obj_Office_id
        '
        Me.obj_Office_id.Location = New System.Drawing.Point(117, 27)
        Me.obj_Office_id.Name = "obj_Office_id"
        Me.obj_Office_id.Size = New System.Drawing.Size(52, 21)
        Me.obj_Office_id.TabIndex = 9
        Me.obj_Office_id.Visible = False
        '
        'lbl_Division_id
        '
        Me.lbl_Division_id.Location = New System.Drawing.Point(48, 52)
        Me.lbl_Division_id.Name = "lbl_Division_id"
        Me.lbl_Division_id.Size = New System.Drawing.Size(71, 19)
        Me.lbl_Division_id.TabIndex = 0
        Me.lbl_Division_id.Text = "Division"
        Me.lbl_Division_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Division_id.Visible = False
        '
        'obj_Division_id
        '
        Me.obj_Division_id.Location = New System.Drawing.Point(117, 52)
        Me.obj_Division_id.Name = "obj_Division_id"
        Me.obj_Division_id.Size = New System.Drawing.Size(52, 21)
        Me.obj_Division_id.TabIndex = 10
        Me.obj_Division_id.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uiMstRecruitment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstRecruitment"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstRecruitment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfFooter.ResumeLayout(False)
        Me.PnlDfFooter.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Personal.ResumeLayout(False)
        Me.ftabDataDetil_Personal.PerformLayout()
        Me.ftabDataDetil_Address.ResumeLayout(False)
        Me.ftabDataDetil_Address.PerformLayout()
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvMstRecruitmenteducation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Family.ResumeLayout(False)
        CType(Me.DgvMstRecruitmentfamily, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_TrainingExp.ResumeLayout(False)
        CType(Me.DgvMstRecruitmenttrainingexp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_WorkExp.ResumeLayout(False)
        CType(Me.DgvMstRecruitmentworkexp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Relation.ResumeLayout(False)
        CType(Me.DgvMstRecruitmentrelation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDataFooter.ResumeLayout(False)
        Me.PnlDataFooter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
