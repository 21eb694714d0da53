Partial Class uiTrnAbsenceSearch
    Inherits uiBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstAbsence = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.bnList = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bntotalPages = New System.Windows.Forms.ToolStripLabel
        Me.bnMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.bnMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.bnSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.bnpage = New System.Windows.Forms.ToolStripTextBox
        Me.lbof = New System.Windows.Forms.ToolStripLabel
        Me.bnSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.bnMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.bnMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.bnSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.bnRefresh = New System.Windows.Forms.ToolStripButton
        Me.lbrow = New System.Windows.Forms.ToolStripLabel
        Me.bnSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.bnrow = New System.Windows.Forms.ToolStripTextBox
        Me.obj_total_Record = New System.Windows.Forms.TextBox
        Me.lblTotalRecord = New System.Windows.Forms.Label
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.txtFilterAbsence = New System.Windows.Forms.TextBox
        Me.ckCode = New System.Windows.Forms.CheckBox
        Me.obj_end_date = New System.Windows.Forms.DateTimePicker
        Me.chkEndDate = New System.Windows.Forms.CheckBox
        Me.obj_Start_Date = New System.Windows.Forms.DateTimePicker
        Me.chkStartDate = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkSearchDepartment = New System.Windows.Forms.CheckBox
        Me.cboSearchOffice = New System.Windows.Forms.ComboBox
        Me.chkSearchOffice = New System.Windows.Forms.CheckBox
        Me.chkSearchDivision = New System.Windows.Forms.CheckBox
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.cboSearchUnit = New System.Windows.Forms.ComboBox
        Me.cmbFilter = New System.Windows.Forms.ComboBox
        Me.cboSearchDivision = New System.Windows.Forms.ComboBox
        Me.chkID = New System.Windows.Forms.CheckBox
        Me.chkSearchUnit = New System.Windows.Forms.CheckBox
        Me.cboSearchDepartment = New System.Windows.Forms.ComboBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage
        Me.DgvAbsenceovertime = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.lbl_Employee_modifyby = New System.Windows.Forms.Label
        Me.lbl_Employee_createby = New System.Windows.Forms.Label
        Me.obj_Employee_createby = New System.Windows.Forms.TextBox
        Me.lbl_Employee_modifydate = New System.Windows.Forms.Label
        Me.obj_Employee_modifydate = New System.Windows.Forms.TextBox
        Me.obj_Employee_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Employee_createdate = New System.Windows.Forms.Label
        Me.obj_Employee_createdate = New System.Windows.Forms.TextBox
        Me.obj_Employee_npwp = New System.Windows.Forms.TextBox
        Me.obj_Employee_notelp2 = New System.Windows.Forms.TextBox
        Me.obj_Employee_notelp1 = New System.Windows.Forms.TextBox
        Me.obj_Employee_address2 = New System.Windows.Forms.TextBox
        Me.obj_Employee_address1 = New System.Windows.Forms.TextBox
        Me.obj_Employee_idno = New System.Windows.Forms.TextBox
        Me.obj_Employee_fingerid = New System.Windows.Forms.TextBox
        Me.obj_Employee_jamsostek = New System.Windows.Forms.TextBox
        Me.obj_Employee_photo = New System.Windows.Forms.TextBox
        Me.obj_Race_id = New System.Windows.Forms.TextBox
        Me.obj_Ptkp_id = New System.Windows.Forms.TextBox
        Me.obj_Employeetypedetail_id = New System.Windows.Forms.TextBox
        Me.obj_Employeetype_id = New System.Windows.Forms.TextBox
        Me.obj_Employee_deleted = New System.Windows.Forms.TextBox
        Me.obj_Employee_jamsostekflag = New System.Windows.Forms.TextBox
        Me.obj_Employee_weight = New System.Windows.Forms.TextBox
        Me.obj_Employee_height = New System.Windows.Forms.TextBox
        Me.obj_Employee_citizenship = New System.Windows.Forms.TextBox
        Me.obj_Employee_bloodtype = New System.Windows.Forms.TextBox
        Me.obj_Employee_maritalstatus = New System.Windows.Forms.TextBox
        Me.lbl_Employee_religion = New System.Windows.Forms.Label
        Me.lbl_Employee_maritalstatus = New System.Windows.Forms.Label
        Me.lbl_Employee_bloodtype = New System.Windows.Forms.Label
        Me.lbl_Employee_citizenship = New System.Windows.Forms.Label
        Me.lbl_Employee_height = New System.Windows.Forms.Label
        Me.lbl_Employee_weight = New System.Windows.Forms.Label
        Me.lbl_Employee_jamsostek = New System.Windows.Forms.Label
        Me.lbl_Employee_fingerid = New System.Windows.Forms.Label
        Me.lbl_Employee_idno = New System.Windows.Forms.Label
        Me.lbl_Employee_address1 = New System.Windows.Forms.Label
        Me.lbl_Employee_address2 = New System.Windows.Forms.Label
        Me.lbl_Employee_notelp1 = New System.Windows.Forms.Label
        Me.lbl_Employee_notelp2 = New System.Windows.Forms.Label
        Me.lbl_Employee_npwp = New System.Windows.Forms.Label
        Me.obj_Employee_religion = New System.Windows.Forms.TextBox
        Me.lbl_Employee_gender = New System.Windows.Forms.Label
        Me.obj_Employee_gender = New System.Windows.Forms.TextBox
        Me.obj_Employee_dateofbirth = New System.Windows.Forms.TextBox
        Me.lbl_Employee_placeofbirthid = New System.Windows.Forms.Label
        Me.lbl_Employee_dateofbirth = New System.Windows.Forms.Label
        Me.obj_Employee_placeofbirthid = New System.Windows.Forms.TextBox
        Me.obj_Employee_outdate = New System.Windows.Forms.TextBox
        Me.lbl_Race_id = New System.Windows.Forms.Label
        Me.lbl_Employee_photo = New System.Windows.Forms.Label
        Me.lbl_Employee_outdate = New System.Windows.Forms.Label
        Me.lbl_Employee_deleted = New System.Windows.Forms.Label
        Me.lbl_Employeetype_id = New System.Windows.Forms.Label
        Me.lbl_Employeetypedetail_id = New System.Windows.Forms.Label
        Me.lbl_Ptkp_id = New System.Windows.Forms.Label
        Me.lbl_Employee_jamsostekflag = New System.Windows.Forms.Label
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_finger_id = New System.Windows.Forms.TextBox
        Me.obj_finger_name = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.obj_position_id = New System.Windows.Forms.TextBox
        Me.obj_position_name = New System.Windows.Forms.TextBox
        Me.obj_grade_id = New System.Windows.Forms.TextBox
        Me.obj_grade_name = New System.Windows.Forms.TextBox
        Me.obj_unit_id = New System.Windows.Forms.TextBox
        Me.obj_unit_name = New System.Windows.Forms.TextBox
        Me.obj_department_id = New System.Windows.Forms.TextBox
        Me.obj_department_name = New System.Windows.Forms.TextBox
        Me.obj_division_id = New System.Windows.Forms.TextBox
        Me.obj_division_name = New System.Windows.Forms.TextBox
        Me.obj_office_id = New System.Windows.Forms.TextBox
        Me.obj_office_name = New System.Windows.Forms.TextBox
        Me.obj_company_name = New System.Windows.Forms.TextBox
        Me.obj_company_id = New System.Windows.Forms.TextBox
        Me.obj_Employee_id = New System.Windows.Forms.TextBox
        Me.lbl_Employee_id = New System.Windows.Forms.Label
        Me.obj_Employee_name = New System.Windows.Forms.TextBox
        Me.lbl_Employee_name = New System.Windows.Forms.Label
        Me.obj_Employee_personalid = New System.Windows.Forms.TextBox
        Me.lbl_Employee_personalid = New System.Windows.Forms.Label
        Me.obj_Employee_entrydate = New System.Windows.Forms.TextBox
        Me.lbl_Employee_entrydate = New System.Windows.Forms.Label
        Me.lbl_Division_id = New System.Windows.Forms.Label
        Me.lbl_Department_id = New System.Windows.Forms.Label
        Me.lbl_Unit_id = New System.Windows.Forms.Label
        Me.lbl_Grade_id = New System.Windows.Forms.Label
        Me.lbl_Position_id = New System.Windows.Forms.Label
        Me.lbl_Office_id = New System.Windows.Forms.Label
        Me.lbl_company_id = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.obj_total_record2 = New System.Windows.Forms.TextBox
        Me.ftabMain_Upload = New System.Windows.Forms.TabPage
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnUpload = New System.Windows.Forms.Button
        Me.btnBrowseFile = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtexcelPath = New System.Windows.Forms.TextBox
        Me.BukaFile = New System.Windows.Forms.OpenFileDialog
        Me.txtTotalRecord = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.obj_Absence_id = New System.Windows.Forms.TextBox
        Me.lbl_Absence_id = New System.Windows.Forms.Label
        Me.obj_Absence_date = New System.Windows.Forms.TextBox
        Me.lbl_Absence_date = New System.Windows.Forms.Label
        Me.obj_Absence_tin = New System.Windows.Forms.TextBox
        Me.lbl_Absence_tin = New System.Windows.Forms.Label
        Me.obj_Absence_tout = New System.Windows.Forms.TextBox
        Me.lbl_Absence_tout = New System.Windows.Forms.Label
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstAbsence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvAbsenceovertime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        Me.PnlDataFooter.SuspendLayout()
        Me.ftabMain_Upload.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ftabMain
        '
        Me.ftabMain.Controls.Add(Me.ftabMain_List)
        Me.ftabMain.Controls.Add(Me.ftabMain_Data)
        Me.ftabMain.Location = New System.Drawing.Point(3, 28)
        Me.ftabMain.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain.Name = "ftabMain"
        Me.ftabMain.SelectedIndex = 0
        Me.ftabMain.Size = New System.Drawing.Size(747, 517)
        Me.ftabMain.TabIndex = 0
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstAbsence)
        Me.PnlDfMain.Location = New System.Drawing.Point(6, 159)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(727, 281)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstAbsence
        '
        Me.DgvMstAbsence.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstAbsence.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstAbsence.Name = "DgvMstAbsence"
        Me.DgvMstAbsence.Size = New System.Drawing.Size(727, 281)
        Me.DgvMstAbsence.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Controls.Add(Me.bnList)
        Me.PnlDfFooter.Controls.Add(Me.obj_total_Record)
        Me.PnlDfFooter.Controls.Add(Me.lblTotalRecord)
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 446)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(733, 39)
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
        Me.bnList.Location = New System.Drawing.Point(0, 14)
        Me.bnList.MoveFirstItem = Me.bnMoveFirstItem
        Me.bnList.MoveLastItem = Me.bnMoveLastItem
        Me.bnList.MoveNextItem = Me.bnMoveNextItem
        Me.bnList.MovePreviousItem = Me.bnMovePreviousItem
        Me.bnList.Name = "bnList"
        Me.bnList.PositionItem = Me.bnpage
        Me.bnList.Size = New System.Drawing.Size(733, 25)
        Me.bnList.TabIndex = 16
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
        Me.bnMoveFirstItem.Name = "bnMoveFirstItem"
        Me.bnMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.bnMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMoveFirstItem.Text = "Move first"
        '
        'bnMovePreviousItem
        '
        Me.bnMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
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
        Me.bnMoveNextItem.Name = "bnMoveNextItem"
        Me.bnMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.bnMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.bnMoveNextItem.Text = "Move next"
        '
        'bnMoveLastItem
        '
        Me.bnMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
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
        'obj_total_Record
        '
        Me.obj_total_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_total_Record.Location = New System.Drawing.Point(660, 11)
        Me.obj_total_Record.Name = "obj_total_Record"
        Me.obj_total_Record.ReadOnly = True
        Me.obj_total_Record.Size = New System.Drawing.Size(55, 20)
        Me.obj_total_Record.TabIndex = 1
        '
        'lblTotalRecord
        '
        Me.lblTotalRecord.AutoSize = True
        Me.lblTotalRecord.Location = New System.Drawing.Point(585, 14)
        Me.lblTotalRecord.Name = "lblTotalRecord"
        Me.lblTotalRecord.Size = New System.Drawing.Size(69, 13)
        Me.lblTotalRecord.TabIndex = 0
        Me.lblTotalRecord.Text = "Total Record"
        '
        'PnlDfSearch
        '
        Me.PnlDfSearch.Controls.Add(Me.txtFilterAbsence)
        Me.PnlDfSearch.Controls.Add(Me.ckCode)
        Me.PnlDfSearch.Controls.Add(Me.obj_end_date)
        Me.PnlDfSearch.Controls.Add(Me.chkEndDate)
        Me.PnlDfSearch.Controls.Add(Me.obj_Start_Date)
        Me.PnlDfSearch.Controls.Add(Me.chkStartDate)
        Me.PnlDfSearch.Controls.Add(Me.GroupBox3)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 150)
        Me.PnlDfSearch.TabIndex = 0
        '
        'txtFilterAbsence
        '
        Me.txtFilterAbsence.BackColor = System.Drawing.Color.White
        Me.txtFilterAbsence.Location = New System.Drawing.Point(153, 16)
        Me.txtFilterAbsence.Multiline = True
        Me.txtFilterAbsence.Name = "txtFilterAbsence"
        Me.txtFilterAbsence.Size = New System.Drawing.Size(106, 21)
        Me.txtFilterAbsence.TabIndex = 89
        '
        'ckCode
        '
        Me.ckCode.AutoSize = True
        Me.ckCode.Location = New System.Drawing.Point(42, 20)
        Me.ckCode.Name = "ckCode"
        Me.ckCode.Size = New System.Drawing.Size(96, 17)
        Me.ckCode.TabIndex = 90
        Me.ckCode.Text = "Absence Code"
        Me.ckCode.UseVisualStyleBackColor = True
        '
        'obj_end_date
        '
        Me.obj_end_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_end_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_end_date.Location = New System.Drawing.Point(128, 104)
        Me.obj_end_date.Name = "obj_end_date"
        Me.obj_end_date.Size = New System.Drawing.Size(171, 20)
        Me.obj_end_date.TabIndex = 88
        Me.obj_end_date.Value = New Date(2011, 6, 30, 0, 0, 0, 0)
        '
        'chkEndDate
        '
        Me.chkEndDate.AutoSize = True
        Me.chkEndDate.Location = New System.Drawing.Point(40, 107)
        Me.chkEndDate.Name = "chkEndDate"
        Me.chkEndDate.Size = New System.Drawing.Size(71, 17)
        Me.chkEndDate.TabIndex = 87
        Me.chkEndDate.Text = "End Date"
        Me.chkEndDate.UseVisualStyleBackColor = True
        '
        'obj_Start_Date
        '
        Me.obj_Start_Date.CustomFormat = "dd/MM/yyyy"
        Me.obj_Start_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_Start_Date.Location = New System.Drawing.Point(128, 77)
        Me.obj_Start_Date.Name = "obj_Start_Date"
        Me.obj_Start_Date.Size = New System.Drawing.Size(171, 20)
        Me.obj_Start_Date.TabIndex = 86
        Me.obj_Start_Date.Value = New Date(2011, 6, 1, 0, 0, 0, 0)
        '
        'chkStartDate
        '
        Me.chkStartDate.AutoSize = True
        Me.chkStartDate.Location = New System.Drawing.Point(40, 81)
        Me.chkStartDate.Name = "chkStartDate"
        Me.chkStartDate.Size = New System.Drawing.Size(74, 17)
        Me.chkStartDate.TabIndex = 85
        Me.chkStartDate.Text = "Start Date"
        Me.chkStartDate.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkSearchDepartment)
        Me.GroupBox3.Controls.Add(Me.cboSearchOffice)
        Me.GroupBox3.Controls.Add(Me.chkSearchOffice)
        Me.GroupBox3.Controls.Add(Me.chkSearchDivision)
        Me.GroupBox3.Controls.Add(Me.txtFilter)
        Me.GroupBox3.Controls.Add(Me.cboSearchUnit)
        Me.GroupBox3.Controls.Add(Me.cmbFilter)
        Me.GroupBox3.Controls.Add(Me.cboSearchDivision)
        Me.GroupBox3.Controls.Add(Me.chkID)
        Me.GroupBox3.Controls.Add(Me.chkSearchUnit)
        Me.GroupBox3.Controls.Add(Me.cboSearchDepartment)
        Me.GroupBox3.Location = New System.Drawing.Point(362, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(351, 144)
        Me.GroupBox3.TabIndex = 58
        Me.GroupBox3.TabStop = False
        '
        'chkSearchDepartment
        '
        Me.chkSearchDepartment.AutoSize = True
        Me.chkSearchDepartment.Location = New System.Drawing.Point(28, 92)
        Me.chkSearchDepartment.Name = "chkSearchDepartment"
        Me.chkSearchDepartment.Size = New System.Drawing.Size(81, 17)
        Me.chkSearchDepartment.TabIndex = 81
        Me.chkSearchDepartment.Text = "Department"
        Me.chkSearchDepartment.UseVisualStyleBackColor = True
        '
        'cboSearchOffice
        '
        Me.cboSearchOffice.BackColor = System.Drawing.Color.Gainsboro
        Me.cboSearchOffice.FormattingEnabled = True
        Me.cboSearchOffice.Location = New System.Drawing.Point(117, 35)
        Me.cboSearchOffice.Name = "cboSearchOffice"
        Me.cboSearchOffice.Size = New System.Drawing.Size(201, 21)
        Me.cboSearchOffice.TabIndex = 74
        '
        'chkSearchOffice
        '
        Me.chkSearchOffice.AutoSize = True
        Me.chkSearchOffice.Location = New System.Drawing.Point(28, 38)
        Me.chkSearchOffice.Name = "chkSearchOffice"
        Me.chkSearchOffice.Size = New System.Drawing.Size(54, 17)
        Me.chkSearchOffice.TabIndex = 75
        Me.chkSearchOffice.Text = "Office"
        Me.chkSearchOffice.UseVisualStyleBackColor = True
        '
        'chkSearchDivision
        '
        Me.chkSearchDivision.AutoSize = True
        Me.chkSearchDivision.Location = New System.Drawing.Point(28, 64)
        Me.chkSearchDivision.Name = "chkSearchDivision"
        Me.chkSearchDivision.Size = New System.Drawing.Size(63, 17)
        Me.chkSearchDivision.TabIndex = 78
        Me.chkSearchDivision.Text = "Division"
        Me.chkSearchDivision.UseVisualStyleBackColor = True
        '
        'txtFilter
        '
        Me.txtFilter.BackColor = System.Drawing.Color.Gainsboro
        Me.txtFilter.Enabled = False
        Me.txtFilter.Location = New System.Drawing.Point(212, 11)
        Me.txtFilter.Multiline = True
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(106, 21)
        Me.txtFilter.TabIndex = 73
        '
        'cboSearchUnit
        '
        Me.cboSearchUnit.BackColor = System.Drawing.Color.Gainsboro
        Me.cboSearchUnit.FormattingEnabled = True
        Me.cboSearchUnit.Location = New System.Drawing.Point(117, 118)
        Me.cboSearchUnit.Name = "cboSearchUnit"
        Me.cboSearchUnit.Size = New System.Drawing.Size(201, 21)
        Me.cboSearchUnit.TabIndex = 83
        '
        'cmbFilter
        '
        Me.cmbFilter.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbFilter.FormattingEnabled = True
        Me.cmbFilter.Items.AddRange(New Object() {"Finger ID", "Employee Name", "NIK"})
        Me.cmbFilter.Location = New System.Drawing.Point(117, 11)
        Me.cmbFilter.Name = "cmbFilter"
        Me.cmbFilter.Size = New System.Drawing.Size(89, 21)
        Me.cmbFilter.TabIndex = 77
        '
        'cboSearchDivision
        '
        Me.cboSearchDivision.BackColor = System.Drawing.Color.Gainsboro
        Me.cboSearchDivision.FormattingEnabled = True
        Me.cboSearchDivision.Location = New System.Drawing.Point(116, 64)
        Me.cboSearchDivision.Name = "cboSearchDivision"
        Me.cboSearchDivision.Size = New System.Drawing.Size(201, 21)
        Me.cboSearchDivision.TabIndex = 79
        '
        'chkID
        '
        Me.chkID.AutoSize = True
        Me.chkID.Location = New System.Drawing.Point(28, 15)
        Me.chkID.Name = "chkID"
        Me.chkID.Size = New System.Drawing.Size(76, 17)
        Me.chkID.TabIndex = 76
        Me.chkID.Text = "Categories"
        Me.chkID.UseVisualStyleBackColor = True
        '
        'chkSearchUnit
        '
        Me.chkSearchUnit.AutoSize = True
        Me.chkSearchUnit.Location = New System.Drawing.Point(28, 119)
        Me.chkSearchUnit.Name = "chkSearchUnit"
        Me.chkSearchUnit.Size = New System.Drawing.Size(45, 17)
        Me.chkSearchUnit.TabIndex = 82
        Me.chkSearchUnit.Text = "Unit"
        Me.chkSearchUnit.UseVisualStyleBackColor = True
        '
        'cboSearchDepartment
        '
        Me.cboSearchDepartment.BackColor = System.Drawing.Color.Gainsboro
        Me.cboSearchDepartment.FormattingEnabled = True
        Me.cboSearchDepartment.Location = New System.Drawing.Point(117, 91)
        Me.cboSearchDepartment.Name = "cboSearchDepartment"
        Me.cboSearchDepartment.Size = New System.Drawing.Size(201, 21)
        Me.cboSearchDepartment.TabIndex = 80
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 216)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 182)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvAbsenceovertime)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Detil"
        '
        'DgvAbsenceovertime
        '
        Me.DgvAbsenceovertime.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvAbsenceovertime.Location = New System.Drawing.Point(6, 6)
        Me.DgvAbsenceovertime.Name = "DgvAbsenceovertime"
        Me.DgvAbsenceovertime.Size = New System.Drawing.Size(707, 141)
        Me.DgvAbsenceovertime.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_npwp)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_notelp2)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_notelp1)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_address2)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_address1)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_idno)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_fingerid)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_jamsostek)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_photo)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Race_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Ptkp_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employeetypedetail_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employeetype_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_deleted)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_jamsostekflag)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_weight)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_height)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_citizenship)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_bloodtype)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_maritalstatus)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_religion)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_maritalstatus)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_bloodtype)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_citizenship)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_height)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_weight)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_jamsostek)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_fingerid)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_idno)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_address1)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_address2)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_notelp1)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_notelp2)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_npwp)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_religion)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_gender)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_gender)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_dateofbirth)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_placeofbirthid)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_dateofbirth)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_placeofbirthid)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_outdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Race_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_photo)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_outdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_deleted)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employeetype_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employeetypedetail_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Ptkp_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_jamsostekflag)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'lbl_Employee_modifyby
        '
        Me.lbl_Employee_modifyby.Location = New System.Drawing.Point(44, 83)
        Me.lbl_Employee_modifyby.Name = "lbl_Employee_modifyby"
        Me.lbl_Employee_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_modifyby.TabIndex = 0
        Me.lbl_Employee_modifyby.Text = "Modify By"
        Me.lbl_Employee_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_createby
        '
        Me.lbl_Employee_createby.Location = New System.Drawing.Point(44, 26)
        Me.lbl_Employee_createby.Name = "lbl_Employee_createby"
        Me.lbl_Employee_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_createby.TabIndex = 0
        Me.lbl_Employee_createby.Text = "Create By"
        Me.lbl_Employee_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_createby
        '
        Me.obj_Employee_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_createby.Location = New System.Drawing.Point(183, 23)
        Me.obj_Employee_createby.Name = "obj_Employee_createby"
        Me.obj_Employee_createby.ReadOnly = True
        Me.obj_Employee_createby.Size = New System.Drawing.Size(156, 20)
        Me.obj_Employee_createby.TabIndex = 1
        '
        'lbl_Employee_modifydate
        '
        Me.lbl_Employee_modifydate.Location = New System.Drawing.Point(45, 108)
        Me.lbl_Employee_modifydate.Name = "lbl_Employee_modifydate"
        Me.lbl_Employee_modifydate.Size = New System.Drawing.Size(125, 20)
        Me.lbl_Employee_modifydate.TabIndex = 0
        Me.lbl_Employee_modifydate.Text = "Modify Date"
        Me.lbl_Employee_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_modifydate
        '
        Me.obj_Employee_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_modifydate.Location = New System.Drawing.Point(183, 112)
        Me.obj_Employee_modifydate.Name = "obj_Employee_modifydate"
        Me.obj_Employee_modifydate.ReadOnly = True
        Me.obj_Employee_modifydate.Size = New System.Drawing.Size(156, 20)
        Me.obj_Employee_modifydate.TabIndex = 1
        '
        'obj_Employee_modifyby
        '
        Me.obj_Employee_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_modifyby.Location = New System.Drawing.Point(183, 81)
        Me.obj_Employee_modifyby.Name = "obj_Employee_modifyby"
        Me.obj_Employee_modifyby.ReadOnly = True
        Me.obj_Employee_modifyby.Size = New System.Drawing.Size(156, 20)
        Me.obj_Employee_modifyby.TabIndex = 1
        '
        'lbl_Employee_createdate
        '
        Me.lbl_Employee_createdate.Location = New System.Drawing.Point(44, 55)
        Me.lbl_Employee_createdate.Name = "lbl_Employee_createdate"
        Me.lbl_Employee_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_createdate.TabIndex = 0
        Me.lbl_Employee_createdate.Text = "Create Date"
        Me.lbl_Employee_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_createdate
        '
        Me.obj_Employee_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_createdate.Location = New System.Drawing.Point(183, 52)
        Me.obj_Employee_createdate.Name = "obj_Employee_createdate"
        Me.obj_Employee_createdate.ReadOnly = True
        Me.obj_Employee_createdate.Size = New System.Drawing.Size(156, 20)
        Me.obj_Employee_createdate.TabIndex = 1
        '
        'obj_Employee_npwp
        '
        Me.obj_Employee_npwp.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_npwp.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_npwp.Location = New System.Drawing.Point(572, 26)
        Me.obj_Employee_npwp.Name = "obj_Employee_npwp"
        Me.obj_Employee_npwp.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_npwp.TabIndex = 1
        Me.obj_Employee_npwp.Visible = False
        '
        'obj_Employee_notelp2
        '
        Me.obj_Employee_notelp2.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_notelp2.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_notelp2.Location = New System.Drawing.Point(584, 27)
        Me.obj_Employee_notelp2.Name = "obj_Employee_notelp2"
        Me.obj_Employee_notelp2.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_notelp2.TabIndex = 1
        Me.obj_Employee_notelp2.Visible = False
        '
        'obj_Employee_notelp1
        '
        Me.obj_Employee_notelp1.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_notelp1.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_notelp1.Location = New System.Drawing.Point(584, 26)
        Me.obj_Employee_notelp1.Name = "obj_Employee_notelp1"
        Me.obj_Employee_notelp1.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_notelp1.TabIndex = 1
        Me.obj_Employee_notelp1.Visible = False
        '
        'obj_Employee_address2
        '
        Me.obj_Employee_address2.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_address2.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_address2.Location = New System.Drawing.Point(574, 33)
        Me.obj_Employee_address2.Name = "obj_Employee_address2"
        Me.obj_Employee_address2.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_address2.TabIndex = 1
        Me.obj_Employee_address2.Visible = False
        '
        'obj_Employee_address1
        '
        Me.obj_Employee_address1.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_address1.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_address1.Location = New System.Drawing.Point(574, 27)
        Me.obj_Employee_address1.Name = "obj_Employee_address1"
        Me.obj_Employee_address1.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_address1.TabIndex = 1
        Me.obj_Employee_address1.Visible = False
        '
        'obj_Employee_idno
        '
        Me.obj_Employee_idno.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_idno.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_idno.Location = New System.Drawing.Point(584, 26)
        Me.obj_Employee_idno.Name = "obj_Employee_idno"
        Me.obj_Employee_idno.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_idno.TabIndex = 1
        Me.obj_Employee_idno.Visible = False
        '
        'obj_Employee_fingerid
        '
        Me.obj_Employee_fingerid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_fingerid.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_fingerid.Location = New System.Drawing.Point(584, 27)
        Me.obj_Employee_fingerid.Name = "obj_Employee_fingerid"
        Me.obj_Employee_fingerid.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_fingerid.TabIndex = 1
        Me.obj_Employee_fingerid.Visible = False
        '
        'obj_Employee_jamsostek
        '
        Me.obj_Employee_jamsostek.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_jamsostek.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_jamsostek.Location = New System.Drawing.Point(584, 27)
        Me.obj_Employee_jamsostek.Name = "obj_Employee_jamsostek"
        Me.obj_Employee_jamsostek.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_jamsostek.TabIndex = 1
        Me.obj_Employee_jamsostek.Visible = False
        '
        'obj_Employee_photo
        '
        Me.obj_Employee_photo.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_photo.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_photo.Location = New System.Drawing.Point(584, 27)
        Me.obj_Employee_photo.Name = "obj_Employee_photo"
        Me.obj_Employee_photo.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_photo.TabIndex = 1
        Me.obj_Employee_photo.Visible = False
        '
        'obj_Race_id
        '
        Me.obj_Race_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Race_id.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Race_id.Location = New System.Drawing.Point(584, 27)
        Me.obj_Race_id.Name = "obj_Race_id"
        Me.obj_Race_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Race_id.TabIndex = 1
        Me.obj_Race_id.Visible = False
        '
        'obj_Ptkp_id
        '
        Me.obj_Ptkp_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Ptkp_id.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Ptkp_id.Location = New System.Drawing.Point(574, 27)
        Me.obj_Ptkp_id.Name = "obj_Ptkp_id"
        Me.obj_Ptkp_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Ptkp_id.TabIndex = 1
        Me.obj_Ptkp_id.Visible = False
        '
        'obj_Employeetypedetail_id
        '
        Me.obj_Employeetypedetail_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeetypedetail_id.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeetypedetail_id.Location = New System.Drawing.Point(574, 27)
        Me.obj_Employeetypedetail_id.Name = "obj_Employeetypedetail_id"
        Me.obj_Employeetypedetail_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeetypedetail_id.TabIndex = 1
        Me.obj_Employeetypedetail_id.Visible = False
        '
        'obj_Employeetype_id
        '
        Me.obj_Employeetype_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeetype_id.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeetype_id.Location = New System.Drawing.Point(584, 26)
        Me.obj_Employeetype_id.Name = "obj_Employeetype_id"
        Me.obj_Employeetype_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeetype_id.TabIndex = 1
        Me.obj_Employeetype_id.Visible = False
        '
        'obj_Employee_deleted
        '
        Me.obj_Employee_deleted.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_deleted.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_deleted.Location = New System.Drawing.Point(584, 29)
        Me.obj_Employee_deleted.Name = "obj_Employee_deleted"
        Me.obj_Employee_deleted.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_deleted.TabIndex = 1
        Me.obj_Employee_deleted.Visible = False
        '
        'obj_Employee_jamsostekflag
        '
        Me.obj_Employee_jamsostekflag.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_jamsostekflag.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_jamsostekflag.Location = New System.Drawing.Point(574, 30)
        Me.obj_Employee_jamsostekflag.Name = "obj_Employee_jamsostekflag"
        Me.obj_Employee_jamsostekflag.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_jamsostekflag.TabIndex = 1
        Me.obj_Employee_jamsostekflag.Visible = False
        '
        'obj_Employee_weight
        '
        Me.obj_Employee_weight.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_weight.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_weight.Location = New System.Drawing.Point(584, 26)
        Me.obj_Employee_weight.Name = "obj_Employee_weight"
        Me.obj_Employee_weight.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_weight.TabIndex = 1
        Me.obj_Employee_weight.Visible = False
        '
        'obj_Employee_height
        '
        Me.obj_Employee_height.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_height.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_height.Location = New System.Drawing.Point(584, 26)
        Me.obj_Employee_height.Name = "obj_Employee_height"
        Me.obj_Employee_height.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_height.TabIndex = 1
        Me.obj_Employee_height.Visible = False
        '
        'obj_Employee_citizenship
        '
        Me.obj_Employee_citizenship.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_citizenship.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_citizenship.Location = New System.Drawing.Point(584, 27)
        Me.obj_Employee_citizenship.Name = "obj_Employee_citizenship"
        Me.obj_Employee_citizenship.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_citizenship.TabIndex = 1
        Me.obj_Employee_citizenship.Visible = False
        '
        'obj_Employee_bloodtype
        '
        Me.obj_Employee_bloodtype.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_bloodtype.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_bloodtype.Location = New System.Drawing.Point(584, 27)
        Me.obj_Employee_bloodtype.Name = "obj_Employee_bloodtype"
        Me.obj_Employee_bloodtype.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_bloodtype.TabIndex = 1
        Me.obj_Employee_bloodtype.Visible = False
        '
        'obj_Employee_maritalstatus
        '
        Me.obj_Employee_maritalstatus.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_maritalstatus.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_maritalstatus.Location = New System.Drawing.Point(584, 27)
        Me.obj_Employee_maritalstatus.Name = "obj_Employee_maritalstatus"
        Me.obj_Employee_maritalstatus.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_maritalstatus.TabIndex = 1
        Me.obj_Employee_maritalstatus.Visible = False
        '
        'lbl_Employee_religion
        '
        Me.lbl_Employee_religion.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_religion.Location = New System.Drawing.Point(443, 33)
        Me.lbl_Employee_religion.Name = "lbl_Employee_religion"
        Me.lbl_Employee_religion.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_religion.TabIndex = 0
        Me.lbl_Employee_religion.Text = "Employee_religion"
        Me.lbl_Employee_religion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_maritalstatus
        '
        Me.lbl_Employee_maritalstatus.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_maritalstatus.Location = New System.Drawing.Point(443, 34)
        Me.lbl_Employee_maritalstatus.Name = "lbl_Employee_maritalstatus"
        Me.lbl_Employee_maritalstatus.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_maritalstatus.TabIndex = 0
        Me.lbl_Employee_maritalstatus.Text = "Employee_maritalstatus"
        Me.lbl_Employee_maritalstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_bloodtype
        '
        Me.lbl_Employee_bloodtype.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_bloodtype.Location = New System.Drawing.Point(443, 33)
        Me.lbl_Employee_bloodtype.Name = "lbl_Employee_bloodtype"
        Me.lbl_Employee_bloodtype.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_bloodtype.TabIndex = 0
        Me.lbl_Employee_bloodtype.Text = "Employee_bloodtype"
        Me.lbl_Employee_bloodtype.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_citizenship
        '
        Me.lbl_Employee_citizenship.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_citizenship.Location = New System.Drawing.Point(421, 29)
        Me.lbl_Employee_citizenship.Name = "lbl_Employee_citizenship"
        Me.lbl_Employee_citizenship.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_citizenship.TabIndex = 0
        Me.lbl_Employee_citizenship.Text = "Employee_citizenship"
        Me.lbl_Employee_citizenship.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_height
        '
        Me.lbl_Employee_height.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_height.Location = New System.Drawing.Point(431, 29)
        Me.lbl_Employee_height.Name = "lbl_Employee_height"
        Me.lbl_Employee_height.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_height.TabIndex = 0
        Me.lbl_Employee_height.Text = "Employee_height"
        Me.lbl_Employee_height.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_weight
        '
        Me.lbl_Employee_weight.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_weight.Location = New System.Drawing.Point(431, 33)
        Me.lbl_Employee_weight.Name = "lbl_Employee_weight"
        Me.lbl_Employee_weight.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_weight.TabIndex = 0
        Me.lbl_Employee_weight.Text = "Employee_weight"
        Me.lbl_Employee_weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_jamsostek
        '
        Me.lbl_Employee_jamsostek.Location = New System.Drawing.Point(431, 33)
        Me.lbl_Employee_jamsostek.Name = "lbl_Employee_jamsostek"
        Me.lbl_Employee_jamsostek.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_jamsostek.TabIndex = 0
        Me.lbl_Employee_jamsostek.Text = "Employee_jamsostek"
        Me.lbl_Employee_jamsostek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_fingerid
        '
        Me.lbl_Employee_fingerid.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_fingerid.Location = New System.Drawing.Point(431, 27)
        Me.lbl_Employee_fingerid.Name = "lbl_Employee_fingerid"
        Me.lbl_Employee_fingerid.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_fingerid.TabIndex = 0
        Me.lbl_Employee_fingerid.Text = "Employee_fingerid"
        Me.lbl_Employee_fingerid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_idno
        '
        Me.lbl_Employee_idno.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_idno.Location = New System.Drawing.Point(431, 34)
        Me.lbl_Employee_idno.Name = "lbl_Employee_idno"
        Me.lbl_Employee_idno.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_idno.TabIndex = 0
        Me.lbl_Employee_idno.Text = "Employee_idno"
        Me.lbl_Employee_idno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_address1
        '
        Me.lbl_Employee_address1.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_address1.Location = New System.Drawing.Point(421, 29)
        Me.lbl_Employee_address1.Name = "lbl_Employee_address1"
        Me.lbl_Employee_address1.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_address1.TabIndex = 0
        Me.lbl_Employee_address1.Text = "Employee_address1"
        Me.lbl_Employee_address1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_address2
        '
        Me.lbl_Employee_address2.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_address2.Location = New System.Drawing.Point(431, 33)
        Me.lbl_Employee_address2.Name = "lbl_Employee_address2"
        Me.lbl_Employee_address2.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_address2.TabIndex = 0
        Me.lbl_Employee_address2.Text = "Employee_address2"
        Me.lbl_Employee_address2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_notelp1
        '
        Me.lbl_Employee_notelp1.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_notelp1.Location = New System.Drawing.Point(421, 29)
        Me.lbl_Employee_notelp1.Name = "lbl_Employee_notelp1"
        Me.lbl_Employee_notelp1.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_notelp1.TabIndex = 0
        Me.lbl_Employee_notelp1.Text = "Employee_notelp1"
        Me.lbl_Employee_notelp1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_notelp2
        '
        Me.lbl_Employee_notelp2.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_notelp2.Location = New System.Drawing.Point(421, 30)
        Me.lbl_Employee_notelp2.Name = "lbl_Employee_notelp2"
        Me.lbl_Employee_notelp2.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_notelp2.TabIndex = 0
        Me.lbl_Employee_notelp2.Text = "Employee_notelp2"
        Me.lbl_Employee_notelp2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_npwp
        '
        Me.lbl_Employee_npwp.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_npwp.Location = New System.Drawing.Point(431, 33)
        Me.lbl_Employee_npwp.Name = "lbl_Employee_npwp"
        Me.lbl_Employee_npwp.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_npwp.TabIndex = 0
        Me.lbl_Employee_npwp.Text = "Employee_npwp"
        Me.lbl_Employee_npwp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_religion
        '
        Me.obj_Employee_religion.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_religion.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_religion.Location = New System.Drawing.Point(584, 27)
        Me.obj_Employee_religion.Name = "obj_Employee_religion"
        Me.obj_Employee_religion.ReadOnly = True
        Me.obj_Employee_religion.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_religion.TabIndex = 1
        Me.obj_Employee_religion.Visible = False
        '
        'lbl_Employee_gender
        '
        Me.lbl_Employee_gender.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_gender.Location = New System.Drawing.Point(431, 33)
        Me.lbl_Employee_gender.Name = "lbl_Employee_gender"
        Me.lbl_Employee_gender.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_gender.TabIndex = 0
        Me.lbl_Employee_gender.Text = "Employee_gender"
        Me.lbl_Employee_gender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_gender
        '
        Me.obj_Employee_gender.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_gender.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_gender.Location = New System.Drawing.Point(584, 26)
        Me.obj_Employee_gender.Name = "obj_Employee_gender"
        Me.obj_Employee_gender.ReadOnly = True
        Me.obj_Employee_gender.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_gender.TabIndex = 1
        Me.obj_Employee_gender.Visible = False
        '
        'obj_Employee_dateofbirth
        '
        Me.obj_Employee_dateofbirth.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_dateofbirth.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_dateofbirth.Location = New System.Drawing.Point(584, 26)
        Me.obj_Employee_dateofbirth.Name = "obj_Employee_dateofbirth"
        Me.obj_Employee_dateofbirth.ReadOnly = True
        Me.obj_Employee_dateofbirth.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_dateofbirth.TabIndex = 1
        Me.obj_Employee_dateofbirth.Visible = False
        '
        'lbl_Employee_placeofbirthid
        '
        Me.lbl_Employee_placeofbirthid.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_placeofbirthid.Location = New System.Drawing.Point(443, 29)
        Me.lbl_Employee_placeofbirthid.Name = "lbl_Employee_placeofbirthid"
        Me.lbl_Employee_placeofbirthid.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_placeofbirthid.TabIndex = 0
        Me.lbl_Employee_placeofbirthid.Text = "Employee_placeofbirthid"
        Me.lbl_Employee_placeofbirthid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_dateofbirth
        '
        Me.lbl_Employee_dateofbirth.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_dateofbirth.Location = New System.Drawing.Point(443, 30)
        Me.lbl_Employee_dateofbirth.Name = "lbl_Employee_dateofbirth"
        Me.lbl_Employee_dateofbirth.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_dateofbirth.TabIndex = 0
        Me.lbl_Employee_dateofbirth.Text = "Employee_dateofbirth"
        Me.lbl_Employee_dateofbirth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_placeofbirthid
        '
        Me.obj_Employee_placeofbirthid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_placeofbirthid.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_placeofbirthid.Location = New System.Drawing.Point(584, 26)
        Me.obj_Employee_placeofbirthid.Name = "obj_Employee_placeofbirthid"
        Me.obj_Employee_placeofbirthid.ReadOnly = True
        Me.obj_Employee_placeofbirthid.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_placeofbirthid.TabIndex = 1
        Me.obj_Employee_placeofbirthid.Visible = False
        '
        'obj_Employee_outdate
        '
        Me.obj_Employee_outdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_outdate.ForeColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_outdate.Location = New System.Drawing.Point(584, 26)
        Me.obj_Employee_outdate.Name = "obj_Employee_outdate"
        Me.obj_Employee_outdate.ReadOnly = True
        Me.obj_Employee_outdate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_outdate.TabIndex = 1
        Me.obj_Employee_outdate.Visible = False
        '
        'lbl_Race_id
        '
        Me.lbl_Race_id.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Race_id.Location = New System.Drawing.Point(431, 27)
        Me.lbl_Race_id.Name = "lbl_Race_id"
        Me.lbl_Race_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Race_id.TabIndex = 0
        Me.lbl_Race_id.Text = "Race_id"
        Me.lbl_Race_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_photo
        '
        Me.lbl_Employee_photo.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_photo.Location = New System.Drawing.Point(443, 29)
        Me.lbl_Employee_photo.Name = "lbl_Employee_photo"
        Me.lbl_Employee_photo.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_photo.TabIndex = 0
        Me.lbl_Employee_photo.Text = "Employee_photo"
        Me.lbl_Employee_photo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_outdate
        '
        Me.lbl_Employee_outdate.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_outdate.Location = New System.Drawing.Point(396, 26)
        Me.lbl_Employee_outdate.Name = "lbl_Employee_outdate"
        Me.lbl_Employee_outdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_outdate.TabIndex = 0
        Me.lbl_Employee_outdate.Text = "Employee_outdate"
        Me.lbl_Employee_outdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_deleted
        '
        Me.lbl_Employee_deleted.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_deleted.Location = New System.Drawing.Point(431, 33)
        Me.lbl_Employee_deleted.Name = "lbl_Employee_deleted"
        Me.lbl_Employee_deleted.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_deleted.TabIndex = 0
        Me.lbl_Employee_deleted.Text = "Employee_deleted"
        Me.lbl_Employee_deleted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employeetype_id
        '
        Me.lbl_Employeetype_id.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employeetype_id.Location = New System.Drawing.Point(431, 27)
        Me.lbl_Employeetype_id.Name = "lbl_Employeetype_id"
        Me.lbl_Employeetype_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeetype_id.TabIndex = 0
        Me.lbl_Employeetype_id.Text = "Employeetype_id"
        Me.lbl_Employeetype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employeetypedetail_id
        '
        Me.lbl_Employeetypedetail_id.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employeetypedetail_id.Location = New System.Drawing.Point(431, 29)
        Me.lbl_Employeetypedetail_id.Name = "lbl_Employeetypedetail_id"
        Me.lbl_Employeetypedetail_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeetypedetail_id.TabIndex = 0
        Me.lbl_Employeetypedetail_id.Text = "Employeetypedetail_id"
        Me.lbl_Employeetypedetail_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Ptkp_id
        '
        Me.lbl_Ptkp_id.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Ptkp_id.Location = New System.Drawing.Point(431, 30)
        Me.lbl_Ptkp_id.Name = "lbl_Ptkp_id"
        Me.lbl_Ptkp_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Ptkp_id.TabIndex = 0
        Me.lbl_Ptkp_id.Text = "Ptkp_id"
        Me.lbl_Ptkp_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_jamsostekflag
        '
        Me.lbl_Employee_jamsostekflag.ForeColor = System.Drawing.Color.Gainsboro
        Me.lbl_Employee_jamsostekflag.Location = New System.Drawing.Point(431, 30)
        Me.lbl_Employee_jamsostekflag.Name = "lbl_Employee_jamsostekflag"
        Me.lbl_Employee_jamsostekflag.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_jamsostekflag.TabIndex = 0
        Me.lbl_Employee_jamsostekflag.Text = "Employee_jamsostekflag"
        Me.lbl_Employee_jamsostekflag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PnlDataMaster.Controls.Add(Me.obj_finger_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_finger_name)
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_position_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_position_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_grade_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_grade_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_unit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_unit_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_department_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_department_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_division_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_division_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_office_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_office_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_company_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_company_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Unit_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_company_id)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.ForeColor = System.Drawing.Color.Gainsboro
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_finger_id
        '
        Me.obj_finger_id.Location = New System.Drawing.Point(673, 152)
        Me.obj_finger_id.Name = "obj_finger_id"
        Me.obj_finger_id.Size = New System.Drawing.Size(19, 20)
        Me.obj_finger_id.TabIndex = 18
        Me.obj_finger_id.Visible = False
        '
        'obj_finger_name
        '
        Me.obj_finger_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_finger_name.Location = New System.Drawing.Point(468, 152)
        Me.obj_finger_name.Name = "obj_finger_name"
        Me.obj_finger_name.ReadOnly = True
        Me.obj_finger_name.Size = New System.Drawing.Size(199, 20)
        Me.obj_finger_name.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(381, 153)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 17)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Finger ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_position_id
        '
        Me.obj_position_id.Location = New System.Drawing.Point(673, 125)
        Me.obj_position_id.Name = "obj_position_id"
        Me.obj_position_id.Size = New System.Drawing.Size(19, 20)
        Me.obj_position_id.TabIndex = 15
        Me.obj_position_id.Visible = False
        '
        'obj_position_name
        '
        Me.obj_position_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_position_name.Location = New System.Drawing.Point(468, 125)
        Me.obj_position_name.Name = "obj_position_name"
        Me.obj_position_name.ReadOnly = True
        Me.obj_position_name.Size = New System.Drawing.Size(199, 20)
        Me.obj_position_name.TabIndex = 14
        '
        'obj_grade_id
        '
        Me.obj_grade_id.Location = New System.Drawing.Point(673, 95)
        Me.obj_grade_id.Name = "obj_grade_id"
        Me.obj_grade_id.Size = New System.Drawing.Size(19, 20)
        Me.obj_grade_id.TabIndex = 13
        Me.obj_grade_id.Visible = False
        '
        'obj_grade_name
        '
        Me.obj_grade_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_grade_name.Location = New System.Drawing.Point(468, 97)
        Me.obj_grade_name.Name = "obj_grade_name"
        Me.obj_grade_name.ReadOnly = True
        Me.obj_grade_name.Size = New System.Drawing.Size(199, 20)
        Me.obj_grade_name.TabIndex = 12
        '
        'obj_unit_id
        '
        Me.obj_unit_id.Location = New System.Drawing.Point(673, 71)
        Me.obj_unit_id.Name = "obj_unit_id"
        Me.obj_unit_id.Size = New System.Drawing.Size(19, 20)
        Me.obj_unit_id.TabIndex = 11
        Me.obj_unit_id.Visible = False
        '
        'obj_unit_name
        '
        Me.obj_unit_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_unit_name.Location = New System.Drawing.Point(468, 72)
        Me.obj_unit_name.Name = "obj_unit_name"
        Me.obj_unit_name.ReadOnly = True
        Me.obj_unit_name.Size = New System.Drawing.Size(199, 20)
        Me.obj_unit_name.TabIndex = 10
        '
        'obj_department_id
        '
        Me.obj_department_id.Location = New System.Drawing.Point(673, 43)
        Me.obj_department_id.Name = "obj_department_id"
        Me.obj_department_id.Size = New System.Drawing.Size(19, 20)
        Me.obj_department_id.TabIndex = 9
        Me.obj_department_id.Visible = False
        '
        'obj_department_name
        '
        Me.obj_department_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_department_name.Location = New System.Drawing.Point(468, 43)
        Me.obj_department_name.Name = "obj_department_name"
        Me.obj_department_name.ReadOnly = True
        Me.obj_department_name.Size = New System.Drawing.Size(199, 20)
        Me.obj_department_name.TabIndex = 8
        '
        'obj_division_id
        '
        Me.obj_division_id.Location = New System.Drawing.Point(673, 17)
        Me.obj_division_id.Name = "obj_division_id"
        Me.obj_division_id.Size = New System.Drawing.Size(19, 20)
        Me.obj_division_id.TabIndex = 7
        Me.obj_division_id.Visible = False
        '
        'obj_division_name
        '
        Me.obj_division_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_division_name.Location = New System.Drawing.Point(468, 17)
        Me.obj_division_name.Name = "obj_division_name"
        Me.obj_division_name.ReadOnly = True
        Me.obj_division_name.Size = New System.Drawing.Size(199, 20)
        Me.obj_division_name.TabIndex = 6
        '
        'obj_office_id
        '
        Me.obj_office_id.Location = New System.Drawing.Point(308, 153)
        Me.obj_office_id.Name = "obj_office_id"
        Me.obj_office_id.Size = New System.Drawing.Size(19, 20)
        Me.obj_office_id.TabIndex = 5
        Me.obj_office_id.Visible = False
        '
        'obj_office_name
        '
        Me.obj_office_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_office_name.Location = New System.Drawing.Point(117, 154)
        Me.obj_office_name.Name = "obj_office_name"
        Me.obj_office_name.ReadOnly = True
        Me.obj_office_name.Size = New System.Drawing.Size(185, 20)
        Me.obj_office_name.TabIndex = 4
        '
        'obj_company_name
        '
        Me.obj_company_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_company_name.Location = New System.Drawing.Point(117, 127)
        Me.obj_company_name.Name = "obj_company_name"
        Me.obj_company_name.ReadOnly = True
        Me.obj_company_name.Size = New System.Drawing.Size(185, 20)
        Me.obj_company_name.TabIndex = 3
        '
        'obj_company_id
        '
        Me.obj_company_id.Location = New System.Drawing.Point(308, 127)
        Me.obj_company_id.Name = "obj_company_id"
        Me.obj_company_id.Size = New System.Drawing.Size(19, 20)
        Me.obj_company_id.TabIndex = 2
        Me.obj_company_id.Visible = False
        '
        'obj_Employee_id
        '
        Me.obj_Employee_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_id.ForeColor = System.Drawing.SystemColors.ControlText
        Me.obj_Employee_id.Location = New System.Drawing.Point(118, 16)
        Me.obj_Employee_id.Name = "obj_Employee_id"
        Me.obj_Employee_id.ReadOnly = True
        Me.obj_Employee_id.Size = New System.Drawing.Size(185, 20)
        Me.obj_Employee_id.TabIndex = 1
        '
        'lbl_Employee_id
        '
        Me.lbl_Employee_id.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Employee_id.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Employee_id.Location = New System.Drawing.Point(25, 16)
        Me.lbl_Employee_id.Name = "lbl_Employee_id"
        Me.lbl_Employee_id.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Employee_id.TabIndex = 0
        Me.lbl_Employee_id.Text = "Employee ID"
        Me.lbl_Employee_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_name
        '
        Me.obj_Employee_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.obj_Employee_name.Location = New System.Drawing.Point(117, 46)
        Me.obj_Employee_name.Name = "obj_Employee_name"
        Me.obj_Employee_name.ReadOnly = True
        Me.obj_Employee_name.Size = New System.Drawing.Size(186, 20)
        Me.obj_Employee_name.TabIndex = 1
        '
        'lbl_Employee_name
        '
        Me.lbl_Employee_name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Employee_name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Employee_name.Location = New System.Drawing.Point(-20, 46)
        Me.lbl_Employee_name.Name = "lbl_Employee_name"
        Me.lbl_Employee_name.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_name.TabIndex = 0
        Me.lbl_Employee_name.Text = "Name"
        Me.lbl_Employee_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_personalid
        '
        Me.obj_Employee_personalid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_personalid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.obj_Employee_personalid.Location = New System.Drawing.Point(117, 72)
        Me.obj_Employee_personalid.Name = "obj_Employee_personalid"
        Me.obj_Employee_personalid.ReadOnly = True
        Me.obj_Employee_personalid.Size = New System.Drawing.Size(186, 20)
        Me.obj_Employee_personalid.TabIndex = 1
        '
        'lbl_Employee_personalid
        '
        Me.lbl_Employee_personalid.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Employee_personalid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Employee_personalid.Location = New System.Drawing.Point(-20, 72)
        Me.lbl_Employee_personalid.Name = "lbl_Employee_personalid"
        Me.lbl_Employee_personalid.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_personalid.TabIndex = 0
        Me.lbl_Employee_personalid.Text = "NIK"
        Me.lbl_Employee_personalid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_entrydate
        '
        Me.obj_Employee_entrydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_entrydate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.obj_Employee_entrydate.Location = New System.Drawing.Point(117, 98)
        Me.obj_Employee_entrydate.Name = "obj_Employee_entrydate"
        Me.obj_Employee_entrydate.ReadOnly = True
        Me.obj_Employee_entrydate.Size = New System.Drawing.Size(186, 20)
        Me.obj_Employee_entrydate.TabIndex = 1
        '
        'lbl_Employee_entrydate
        '
        Me.lbl_Employee_entrydate.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Employee_entrydate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Employee_entrydate.Location = New System.Drawing.Point(-20, 98)
        Me.lbl_Employee_entrydate.Name = "lbl_Employee_entrydate"
        Me.lbl_Employee_entrydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_entrydate.TabIndex = 0
        Me.lbl_Employee_entrydate.Text = "Entry Date"
        Me.lbl_Employee_entrydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Division_id
        '
        Me.lbl_Division_id.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Division_id.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Division_id.Location = New System.Drawing.Point(325, 20)
        Me.lbl_Division_id.Name = "lbl_Division_id"
        Me.lbl_Division_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Division_id.TabIndex = 0
        Me.lbl_Division_id.Text = "Division"
        Me.lbl_Division_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Department_id
        '
        Me.lbl_Department_id.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Department_id.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Department_id.Location = New System.Drawing.Point(325, 46)
        Me.lbl_Department_id.Name = "lbl_Department_id"
        Me.lbl_Department_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Department_id.TabIndex = 0
        Me.lbl_Department_id.Text = "Department"
        Me.lbl_Department_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Unit_id
        '
        Me.lbl_Unit_id.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Unit_id.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Unit_id.Location = New System.Drawing.Point(323, 71)
        Me.lbl_Unit_id.Name = "lbl_Unit_id"
        Me.lbl_Unit_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Unit_id.TabIndex = 0
        Me.lbl_Unit_id.Text = "Unit"
        Me.lbl_Unit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Grade_id
        '
        Me.lbl_Grade_id.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Grade_id.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Grade_id.Location = New System.Drawing.Point(325, 98)
        Me.lbl_Grade_id.Name = "lbl_Grade_id"
        Me.lbl_Grade_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Grade_id.TabIndex = 0
        Me.lbl_Grade_id.Text = "Grade"
        Me.lbl_Grade_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Position_id
        '
        Me.lbl_Position_id.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Position_id.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Position_id.Location = New System.Drawing.Point(325, 125)
        Me.lbl_Position_id.Name = "lbl_Position_id"
        Me.lbl_Position_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Position_id.TabIndex = 0
        Me.lbl_Position_id.Text = "Position"
        Me.lbl_Position_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Office_id
        '
        Me.lbl_Office_id.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Office_id.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Office_id.Location = New System.Drawing.Point(-20, 157)
        Me.lbl_Office_id.Name = "lbl_Office_id"
        Me.lbl_Office_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Office_id.TabIndex = 0
        Me.lbl_Office_id.Text = "Office"
        Me.lbl_Office_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_company_id
        '
        Me.lbl_company_id.BackColor = System.Drawing.Color.Transparent
        Me.lbl_company_id.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_company_id.Location = New System.Drawing.Point(-20, 130)
        Me.lbl_company_id.Name = "lbl_company_id"
        Me.lbl_company_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_company_id.TabIndex = 0
        Me.lbl_company_id.Text = "Company"
        Me.lbl_company_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Controls.Add(Me.Label5)
        Me.PnlDataFooter.Controls.Add(Me.obj_total_record2)
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(579, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Total Record"
        '
        'obj_total_record2
        '
        Me.obj_total_record2.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_total_record2.Location = New System.Drawing.Point(660, 15)
        Me.obj_total_record2.Name = "obj_total_record2"
        Me.obj_total_record2.ReadOnly = True
        Me.obj_total_record2.Size = New System.Drawing.Size(61, 20)
        Me.obj_total_record2.TabIndex = 1
        '
        'ftabMain_Upload
        '
        Me.ftabMain_Upload.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain_Upload.Controls.Add(Me.DataGridView2)
        Me.ftabMain_Upload.Controls.Add(Me.GroupBox1)
        Me.ftabMain_Upload.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Upload.Name = "ftabMain_Upload"
        Me.ftabMain_Upload.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Upload.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Upload.TabIndex = 1
        Me.ftabMain_Upload.Text = "Upload"
        '
        'DataGridView2
        '
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(23, 125)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(701, 345)
        Me.DataGridView2.TabIndex = 21
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnUpload)
        Me.GroupBox1.Controls.Add(Me.btnBrowseFile)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtexcelPath)
        Me.GroupBox1.Location = New System.Drawing.Point(51, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(623, 70)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Excel Info"
        '
        'btnUpload
        '
        Me.btnUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpload.Location = New System.Drawing.Point(492, 41)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(116, 23)
        Me.btnUpload.TabIndex = 0
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'btnBrowseFile
        '
        Me.btnBrowseFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseFile.Location = New System.Drawing.Point(492, 12)
        Me.btnBrowseFile.Name = "btnBrowseFile"
        Me.btnBrowseFile.Size = New System.Drawing.Size(116, 23)
        Me.btnBrowseFile.TabIndex = 0
        Me.btnBrowseFile.Text = "Browse File"
        Me.btnBrowseFile.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBrowseFile.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Excel File"
        '
        'txtexcelPath
        '
        Me.txtexcelPath.Location = New System.Drawing.Point(66, 28)
        Me.txtexcelPath.Name = "txtexcelPath"
        Me.txtexcelPath.Size = New System.Drawing.Size(406, 20)
        Me.txtexcelPath.TabIndex = 10
        '
        'txtTotalRecord
        '
        Me.txtTotalRecord.Location = New System.Drawing.Point(0, 0)
        Me.txtTotalRecord.Name = "txtTotalRecord"
        Me.txtTotalRecord.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalRecord.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(0, 0)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(0, 0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 0
        '
        'obj_Absence_id
        '
        Me.obj_Absence_id.Location = New System.Drawing.Point(0, 0)
        Me.obj_Absence_id.Name = "obj_Absence_id"
        Me.obj_Absence_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Absence_id.TabIndex = 0
        '
        'lbl_Absence_id
        '
        Me.lbl_Absence_id.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Absence_id.Name = "lbl_Absence_id"
        Me.lbl_Absence_id.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Absence_id.TabIndex = 0
        '
        'obj_Absence_date
        '
        Me.obj_Absence_date.Location = New System.Drawing.Point(0, 0)
        Me.obj_Absence_date.Name = "obj_Absence_date"
        Me.obj_Absence_date.Size = New System.Drawing.Size(100, 20)
        Me.obj_Absence_date.TabIndex = 0
        '
        'lbl_Absence_date
        '
        Me.lbl_Absence_date.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Absence_date.Name = "lbl_Absence_date"
        Me.lbl_Absence_date.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Absence_date.TabIndex = 0
        '
        'obj_Absence_tin
        '
        Me.obj_Absence_tin.Location = New System.Drawing.Point(0, 0)
        Me.obj_Absence_tin.Name = "obj_Absence_tin"
        Me.obj_Absence_tin.Size = New System.Drawing.Size(100, 20)
        Me.obj_Absence_tin.TabIndex = 0
        '
        'lbl_Absence_tin
        '
        Me.lbl_Absence_tin.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Absence_tin.Name = "lbl_Absence_tin"
        Me.lbl_Absence_tin.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Absence_tin.TabIndex = 0
        '
        'obj_Absence_tout
        '
        Me.obj_Absence_tout.Location = New System.Drawing.Point(0, 0)
        Me.obj_Absence_tout.Name = "obj_Absence_tout"
        Me.obj_Absence_tout.Size = New System.Drawing.Size(100, 20)
        Me.obj_Absence_tout.TabIndex = 0
        '
        'lbl_Absence_tout
        '
        Me.lbl_Absence_tout.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Absence_tout.Name = "lbl_Absence_tout"
        Me.lbl_Absence_tout.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Absence_tout.TabIndex = 0
        '
        'uiTrnAbsenceSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = mUiName
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstAbsence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfFooter.ResumeLayout(False)
        Me.PnlDfFooter.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvAbsenceovertime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.PnlDataFooter.ResumeLayout(False)
        Me.PnlDataFooter.PerformLayout()
        Me.ftabMain_Upload.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
