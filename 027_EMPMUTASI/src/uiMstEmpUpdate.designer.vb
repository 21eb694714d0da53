Partial Class uiMstEmpUpdate
    Inherits EMPMUTASI.uiBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstEmpUpdate))
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstEmployee = New System.Windows.Forms.DataGridView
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
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.lnkClear = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkAdvSearch = New System.Windows.Forms.CheckBox
        Me.lnkBuilder = New System.Windows.Forms.LinkLabel
        Me.txtAdvSearch = New System.Windows.Forms.TextBox
        Me.cboCategories = New System.Windows.Forms.ComboBox
        Me.chkUnit = New System.Windows.Forms.CheckBox
        Me.chkDepartment = New System.Windows.Forms.CheckBox
        Me.chkDivision = New System.Windows.Forms.CheckBox
        Me.chkOffice = New System.Windows.Forms.CheckBox
        Me.cboUnit = New System.Windows.Forms.ComboBox
        Me.cboDepartment = New System.Windows.Forms.ComboBox
        Me.cboDivision = New System.Windows.Forms.ComboBox
        Me.cboOffice = New System.Windows.Forms.ComboBox
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.chkCategories = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Mutation = New System.Windows.Forms.TabPage
        Me.DgvMstmutation = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Contract = New System.Windows.Forms.TabPage
        Me.DgvMstEmployeecontract = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_employee_createdate = New System.Windows.Forms.TextBox
        Me.lbl_employee_createby = New System.Windows.Forms.Label
        Me.obj_employee_createby = New System.Windows.Forms.TextBox
        Me.lbl_employee_modifydate = New System.Windows.Forms.Label
        Me.obj_employee_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_employee_modifyby = New System.Windows.Forms.Label
        Me.obj_employee_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_employee_createdate = New System.Windows.Forms.Label
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Obj_KK = New System.Windows.Forms.TextBox
        Me.obj_struktur_date = New System.Windows.Forms.DateTimePicker
        Me.obj_sk_no = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.obj_bpjskesehatan_no = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.obj_Employee_bpjsflag = New System.Windows.Forms.CheckBox
        Me.obj_serviceno = New System.Windows.Forms.TextBox
        Me.obj_definitif = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.obj_email = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl_costcenter = New System.Windows.Forms.Label
        Me.obj_employee_CostCenter = New System.Windows.Forms.TextBox
        Me.obj_employee_fingerid = New System.Windows.Forms.TextBox
        Me.lbl_employee_fingerid = New System.Windows.Forms.Label
        Me.lbl_Employee_Idno = New System.Windows.Forms.Label
        Me.obj_Employee_Idno = New System.Windows.Forms.TextBox
        Me.lbl_jamsostekflag = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnPhoto = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.obj_Employee_id = New System.Windows.Forms.TextBox
        Me.lbl_Employee_id = New System.Windows.Forms.Label
        Me.obj_Employee_name = New System.Windows.Forms.TextBox
        Me.lbl_Employee_name = New System.Windows.Forms.Label
        Me.obj_Employee_personalid = New System.Windows.Forms.TextBox
        Me.lbl_Employee_personalid = New System.Windows.Forms.Label
        Me.obj_Employee_entrydate = New System.Windows.Forms.DateTimePicker
        Me.lbl_Employee_entrydate = New System.Windows.Forms.Label
        Me.obj_Employee_outdate = New System.Windows.Forms.TextBox
        Me.lbl_Employee_outdate = New System.Windows.Forms.Label
        Me.obj_Employee_jamsostek = New System.Windows.Forms.TextBox
        Me.lbl_Employee_jamsostek = New System.Windows.Forms.Label
        Me.obj_Employee_npwp = New System.Windows.Forms.TextBox
        Me.lbl_Employee_npwp = New System.Windows.Forms.Label
        Me.obj_Division_id = New System.Windows.Forms.ComboBox
        Me.lbl_Division_id = New System.Windows.Forms.Label
        Me.obj_Department_id = New System.Windows.Forms.ComboBox
        Me.lbl_Department_id = New System.Windows.Forms.Label
        Me.obj_Unit_id = New System.Windows.Forms.ComboBox
        Me.lbl_Unit_id = New System.Windows.Forms.Label
        Me.obj_Grade_id = New System.Windows.Forms.ComboBox
        Me.lbl_Grade_id = New System.Windows.Forms.Label
        Me.obj_Employee_photo = New System.Windows.Forms.TextBox
        Me.lbl_Employee_photo = New System.Windows.Forms.Label
        Me.obj_Position_id = New System.Windows.Forms.ComboBox
        Me.lbl_Position_id = New System.Windows.Forms.Label
        Me.obj_Employee_deleted = New System.Windows.Forms.CheckBox
        Me.obj_employeetype_id = New System.Windows.Forms.ComboBox
        Me.lbl_employeetype_id = New System.Windows.Forms.Label
        Me.obj_employeetypedetail_id = New System.Windows.Forms.ComboBox
        Me.lbl_employeetypedetail_id = New System.Windows.Forms.Label
        Me.obj_Ptkp_id = New System.Windows.Forms.ComboBox
        Me.lbl_Ptkp_id = New System.Windows.Forms.Label
        Me.obj_Office_id = New System.Windows.Forms.ComboBox
        Me.lbl_Office_id = New System.Windows.Forms.Label
        Me.obj_Company_id = New System.Windows.Forms.ComboBox
        Me.lbl_Company_id = New System.Windows.Forms.Label
        Me.obj_Employee_jamsostekflag = New System.Windows.Forms.CheckBox
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Mutation.SuspendLayout()
        CType(Me.DgvMstmutation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Contract.SuspendLayout()
        CType(Me.DgvMstEmployeecontract, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ftabMain.Size = New System.Drawing.Size(793, 517)
        Me.ftabMain.TabIndex = 1
        '
        'ftabMain_Disabled
        '
        Me.ftabMain_Disabled.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Disabled.Name = "ftabMain_Disabled"
        Me.ftabMain_Disabled.Size = New System.Drawing.Size(785, 488)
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
        Me.ftabMain_List.Size = New System.Drawing.Size(785, 488)
        Me.ftabMain_List.TabIndex = 0
        Me.ftabMain_List.Text = "List"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvMstEmployee)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstEmployee
        '
        Me.DgvMstEmployee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstEmployee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstEmployee.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstEmployee.Name = "DgvMstEmployee"
        Me.DgvMstEmployee.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstEmployee.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Controls.Add(Me.bnList)
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 433)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(779, 52)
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
        Me.lbof.Size = New System.Drawing.Size(18, 22)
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
        Me.lbrow.Size = New System.Drawing.Size(35, 22)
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
        Me.PnlDfSearch.Size = New System.Drawing.Size(779, 122)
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
        '
        'txtAdvSearch
        '
        Me.txtAdvSearch.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAdvSearch.Location = New System.Drawing.Point(131, 81)
        Me.txtAdvSearch.Name = "txtAdvSearch"
        Me.txtAdvSearch.Size = New System.Drawing.Size(159, 20)
        Me.txtAdvSearch.TabIndex = 12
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
        Me.chkUnit.Location = New System.Drawing.Point(428, 91)
        Me.chkUnit.Name = "chkUnit"
        Me.chkUnit.Size = New System.Drawing.Size(45, 17)
        Me.chkUnit.TabIndex = 10
        Me.chkUnit.Text = "Unit"
        Me.chkUnit.UseVisualStyleBackColor = True
        '
        'chkDepartment
        '
        Me.chkDepartment.AutoSize = True
        Me.chkDepartment.Location = New System.Drawing.Point(428, 66)
        Me.chkDepartment.Name = "chkDepartment"
        Me.chkDepartment.Size = New System.Drawing.Size(81, 17)
        Me.chkDepartment.TabIndex = 9
        Me.chkDepartment.Text = "Department"
        Me.chkDepartment.UseVisualStyleBackColor = True
        '
        'chkDivision
        '
        Me.chkDivision.AutoSize = True
        Me.chkDivision.Location = New System.Drawing.Point(428, 42)
        Me.chkDivision.Name = "chkDivision"
        Me.chkDivision.Size = New System.Drawing.Size(63, 17)
        Me.chkDivision.TabIndex = 8
        Me.chkDivision.Text = "Division"
        Me.chkDivision.UseVisualStyleBackColor = True
        '
        'chkOffice
        '
        Me.chkOffice.AutoSize = True
        Me.chkOffice.Location = New System.Drawing.Point(428, 17)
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
        Me.cboUnit.Location = New System.Drawing.Point(514, 88)
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(207, 21)
        Me.cboUnit.TabIndex = 6
        '
        'cboDepartment
        '
        Me.cboDepartment.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDepartment.Enabled = False
        Me.cboDepartment.FormattingEnabled = True
        Me.cboDepartment.Location = New System.Drawing.Point(514, 63)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(207, 21)
        Me.cboDepartment.TabIndex = 5
        '
        'cboDivision
        '
        Me.cboDivision.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDivision.Enabled = False
        Me.cboDivision.FormattingEnabled = True
        Me.cboDivision.Location = New System.Drawing.Point(514, 39)
        Me.cboDivision.Name = "cboDivision"
        Me.cboDivision.Size = New System.Drawing.Size(207, 21)
        Me.cboDivision.TabIndex = 4
        '
        'cboOffice
        '
        Me.cboOffice.BackColor = System.Drawing.Color.Gainsboro
        Me.cboOffice.Enabled = False
        Me.cboOffice.FormattingEnabled = True
        Me.cboOffice.Location = New System.Drawing.Point(514, 15)
        Me.cboOffice.Name = "cboOffice"
        Me.cboOffice.Size = New System.Drawing.Size(207, 21)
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
        Me.ftabMain_Data.Size = New System.Drawing.Size(785, 488)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'ftabDataDetil
        '
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Mutation)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Contract)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 258)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(773, 208)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Mutation
        '
        Me.ftabDataDetil_Mutation.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Mutation.Controls.Add(Me.DgvMstmutation)
        Me.ftabDataDetil_Mutation.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Mutation.Name = "ftabDataDetil_Mutation"
        Me.ftabDataDetil_Mutation.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Mutation.Size = New System.Drawing.Size(765, 179)
        Me.ftabDataDetil_Mutation.TabIndex = 0
        Me.ftabDataDetil_Mutation.Text = "Mutation"
        '
        'DgvMstmutation
        '
        Me.DgvMstmutation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvMstmutation.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstmutation.Name = "DgvMstmutation"
        Me.DgvMstmutation.Size = New System.Drawing.Size(766, 173)
        Me.DgvMstmutation.TabIndex = 1
        '
        'ftabDataDetil_Contract
        '
        Me.ftabDataDetil_Contract.Controls.Add(Me.DgvMstEmployeecontract)
        Me.ftabDataDetil_Contract.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Contract.Name = "ftabDataDetil_Contract"
        Me.ftabDataDetil_Contract.Size = New System.Drawing.Size(765, 179)
        Me.ftabDataDetil_Contract.TabIndex = 1
        Me.ftabDataDetil_Contract.Text = "Contract"
        '
        'DgvMstEmployeecontract
        '
        Me.DgvMstEmployeecontract.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstEmployeecontract.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstEmployeecontract.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstEmployeecontract.Name = "DgvMstEmployeecontract"
        Me.DgvMstEmployeecontract.Size = New System.Drawing.Size(765, 179)
        Me.DgvMstEmployeecontract.TabIndex = 1
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_employee_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createdate)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(765, 179)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_employee_createdate
        '
        Me.obj_employee_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_createdate.Location = New System.Drawing.Point(222, 51)
        Me.obj_employee_createdate.Name = "obj_employee_createdate"
        Me.obj_employee_createdate.Size = New System.Drawing.Size(123, 20)
        Me.obj_employee_createdate.TabIndex = 1
        '
        'lbl_employee_createby
        '
        Me.lbl_employee_createby.Location = New System.Drawing.Point(366, 77)
        Me.lbl_employee_createby.Name = "lbl_employee_createby"
        Me.lbl_employee_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_createby.TabIndex = 0
        Me.lbl_employee_createby.Text = "Create by"
        Me.lbl_employee_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_employee_createby
        '
        Me.obj_employee_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_createby.Location = New System.Drawing.Point(503, 77)
        Me.obj_employee_createby.Name = "obj_employee_createby"
        Me.obj_employee_createby.Size = New System.Drawing.Size(123, 20)
        Me.obj_employee_createby.TabIndex = 1
        '
        'lbl_employee_modifydate
        '
        Me.lbl_employee_modifydate.Location = New System.Drawing.Point(366, 51)
        Me.lbl_employee_modifydate.Name = "lbl_employee_modifydate"
        Me.lbl_employee_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_modifydate.TabIndex = 0
        Me.lbl_employee_modifydate.Text = "Modify date"
        Me.lbl_employee_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_employee_modifydate
        '
        Me.obj_employee_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_modifydate.Location = New System.Drawing.Point(503, 51)
        Me.obj_employee_modifydate.Name = "obj_employee_modifydate"
        Me.obj_employee_modifydate.Size = New System.Drawing.Size(123, 20)
        Me.obj_employee_modifydate.TabIndex = 1
        '
        'lbl_employee_modifyby
        '
        Me.lbl_employee_modifyby.Location = New System.Drawing.Point(85, 77)
        Me.lbl_employee_modifyby.Name = "lbl_employee_modifyby"
        Me.lbl_employee_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_modifyby.TabIndex = 0
        Me.lbl_employee_modifyby.Text = "Modify by"
        Me.lbl_employee_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_employee_modifyby
        '
        Me.obj_employee_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_modifyby.Location = New System.Drawing.Point(222, 77)
        Me.obj_employee_modifyby.Name = "obj_employee_modifyby"
        Me.obj_employee_modifyby.Size = New System.Drawing.Size(123, 20)
        Me.obj_employee_modifyby.TabIndex = 1
        '
        'lbl_employee_createdate
        '
        Me.lbl_employee_createdate.Location = New System.Drawing.Point(85, 51)
        Me.lbl_employee_createdate.Name = "lbl_employee_createdate"
        Me.lbl_employee_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_createdate.TabIndex = 0
        Me.lbl_employee_createdate.Text = "Create date"
        Me.lbl_employee_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.Label29)
        Me.PnlDataMaster.Controls.Add(Me.Obj_KK)
        Me.PnlDataMaster.Controls.Add(Me.obj_struktur_date)
        Me.PnlDataMaster.Controls.Add(Me.obj_sk_no)
        Me.PnlDataMaster.Controls.Add(Me.Label14)
        Me.PnlDataMaster.Controls.Add(Me.obj_bpjskesehatan_no)
        Me.PnlDataMaster.Controls.Add(Me.Label12)
        Me.PnlDataMaster.Controls.Add(Me.Label10)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_bpjsflag)
        Me.PnlDataMaster.Controls.Add(Me.obj_serviceno)
        Me.PnlDataMaster.Controls.Add(Me.obj_definitif)
        Me.PnlDataMaster.Controls.Add(Me.Label7)
        Me.PnlDataMaster.Controls.Add(Me.obj_email)
        Me.PnlDataMaster.Controls.Add(Me.Label5)
        Me.PnlDataMaster.Controls.Add(Me.lbl_costcenter)
        Me.PnlDataMaster.Controls.Add(Me.obj_employee_CostCenter)
        Me.PnlDataMaster.Controls.Add(Me.obj_employee_fingerid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_employee_fingerid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_Idno)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_Idno)
        Me.PnlDataMaster.Controls.Add(Me.lbl_jamsostekflag)
        Me.PnlDataMaster.Controls.Add(Me.PictureBox1)
        Me.PnlDataMaster.Controls.Add(Me.btnPhoto)
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_outdate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_outdate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_jamsostek)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_jamsostek)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_npwp)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_npwp)
        Me.PnlDataMaster.Controls.Add(Me.obj_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Unit_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Unit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_photo)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_photo)
        Me.PnlDataMaster.Controls.Add(Me.obj_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_deleted)
        Me.PnlDataMaster.Controls.Add(Me.obj_employeetype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_employeetype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_employeetypedetail_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_employeetypedetail_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Ptkp_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Ptkp_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Company_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Company_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_jamsostekflag)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(779, 257)
        Me.PnlDataMaster.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(472, 168)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 13)
        Me.Label29.TabIndex = 61
        Me.Label29.Text = "No KK"
        '
        'Obj_KK
        '
        Me.Obj_KK.Location = New System.Drawing.Point(520, 164)
        Me.Obj_KK.Name = "Obj_KK"
        Me.Obj_KK.Size = New System.Drawing.Size(156, 20)
        Me.Obj_KK.TabIndex = 60
        '
        'obj_struktur_date
        '
        Me.obj_struktur_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_struktur_date.Enabled = False
        Me.obj_struktur_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_struktur_date.Location = New System.Drawing.Point(671, 190)
        Me.obj_struktur_date.Name = "obj_struktur_date"
        Me.obj_struktur_date.Size = New System.Drawing.Size(93, 20)
        Me.obj_struktur_date.TabIndex = 59
        Me.obj_struktur_date.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'obj_sk_no
        '
        Me.obj_sk_no.Enabled = False
        Me.obj_sk_no.Location = New System.Drawing.Point(520, 188)
        Me.obj_sk_no.Name = "obj_sk_no"
        Me.obj_sk_no.Size = New System.Drawing.Size(138, 20)
        Me.obj_sk_no.TabIndex = 58
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(468, 187)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 20)
        Me.Label14.TabIndex = 57
        Me.Label14.Text = "SK No"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_bpjskesehatan_no
        '
        Me.obj_bpjskesehatan_no.Enabled = False
        Me.obj_bpjskesehatan_no.Location = New System.Drawing.Point(172, 207)
        Me.obj_bpjskesehatan_no.Name = "obj_bpjskesehatan_no"
        Me.obj_bpjskesehatan_no.Size = New System.Drawing.Size(155, 20)
        Me.obj_bpjskesehatan_no.TabIndex = 56
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(52, 207)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(111, 20)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "BPJS Kesehatan"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(347, 206)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 13)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "BPJS Kesehatan"
        '
        'obj_Employee_bpjsflag
        '
        Me.obj_Employee_bpjsflag.Enabled = False
        Me.obj_Employee_bpjsflag.Location = New System.Drawing.Point(333, 202)
        Me.obj_Employee_bpjsflag.Name = "obj_Employee_bpjsflag"
        Me.obj_Employee_bpjsflag.Size = New System.Drawing.Size(20, 20)
        Me.obj_Employee_bpjsflag.TabIndex = 45
        '
        'obj_serviceno
        '
        Me.obj_serviceno.Location = New System.Drawing.Point(39, 135)
        Me.obj_serviceno.Name = "obj_serviceno"
        Me.obj_serviceno.Size = New System.Drawing.Size(15, 20)
        Me.obj_serviceno.TabIndex = 40
        Me.obj_serviceno.Visible = False
        '
        'obj_definitif
        '
        Me.obj_definitif.Location = New System.Drawing.Point(49, 189)
        Me.obj_definitif.Name = "obj_definitif"
        Me.obj_definitif.Size = New System.Drawing.Size(20, 20)
        Me.obj_definitif.TabIndex = 38
        Me.obj_definitif.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(60, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 18)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "PJS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'obj_email
        '
        Me.obj_email.BackColor = System.Drawing.Color.White
        Me.obj_email.Location = New System.Drawing.Point(12, 207)
        Me.obj_email.Name = "obj_email"
        Me.obj_email.ReadOnly = True
        Me.obj_email.Size = New System.Drawing.Size(17, 20)
        Me.obj_email.TabIndex = 34
        Me.obj_email.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 20)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "E-Mail"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Visible = False
        '
        'lbl_costcenter
        '
        Me.lbl_costcenter.AutoSize = True
        Me.lbl_costcenter.Location = New System.Drawing.Point(20, 142)
        Me.lbl_costcenter.Name = "lbl_costcenter"
        Me.lbl_costcenter.Size = New System.Drawing.Size(62, 13)
        Me.lbl_costcenter.TabIndex = 32
        Me.lbl_costcenter.Text = "Cost Center"
        Me.lbl_costcenter.Visible = False
        '
        'obj_employee_CostCenter
        '
        Me.obj_employee_CostCenter.Location = New System.Drawing.Point(23, 157)
        Me.obj_employee_CostCenter.Name = "obj_employee_CostCenter"
        Me.obj_employee_CostCenter.Size = New System.Drawing.Size(20, 20)
        Me.obj_employee_CostCenter.TabIndex = 31
        Me.obj_employee_CostCenter.Visible = False
        '
        'obj_employee_fingerid
        '
        Me.obj_employee_fingerid.BackColor = System.Drawing.Color.White
        Me.obj_employee_fingerid.Location = New System.Drawing.Point(346, 162)
        Me.obj_employee_fingerid.Name = "obj_employee_fingerid"
        Me.obj_employee_fingerid.ReadOnly = True
        Me.obj_employee_fingerid.Size = New System.Drawing.Size(69, 20)
        Me.obj_employee_fingerid.TabIndex = 30
        '
        'lbl_employee_fingerid
        '
        Me.lbl_employee_fingerid.AutoSize = True
        Me.lbl_employee_fingerid.Location = New System.Drawing.Point(290, 167)
        Me.lbl_employee_fingerid.Name = "lbl_employee_fingerid"
        Me.lbl_employee_fingerid.Size = New System.Drawing.Size(50, 13)
        Me.lbl_employee_fingerid.TabIndex = 29
        Me.lbl_employee_fingerid.Text = "Finger ID"
        '
        'lbl_Employee_Idno
        '
        Me.lbl_Employee_Idno.AutoSize = True
        Me.lbl_Employee_Idno.Location = New System.Drawing.Point(77, 168)
        Me.lbl_Employee_Idno.Name = "lbl_Employee_Idno"
        Me.lbl_Employee_Idno.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Employee_Idno.TabIndex = 28
        Me.lbl_Employee_Idno.Text = "Identity Number"
        '
        'obj_Employee_Idno
        '
        Me.obj_Employee_Idno.BackColor = System.Drawing.Color.White
        Me.obj_Employee_Idno.Location = New System.Drawing.Point(172, 163)
        Me.obj_Employee_Idno.Name = "obj_Employee_Idno"
        Me.obj_Employee_Idno.ReadOnly = True
        Me.obj_Employee_Idno.Size = New System.Drawing.Size(113, 20)
        Me.obj_Employee_Idno.TabIndex = 27
        '
        'lbl_jamsostekflag
        '
        Me.lbl_jamsostekflag.AutoSize = True
        Me.lbl_jamsostekflag.Location = New System.Drawing.Point(347, 189)
        Me.lbl_jamsostekflag.Name = "lbl_jamsostekflag"
        Me.lbl_jamsostekflag.Size = New System.Drawing.Size(50, 13)
        Me.lbl_jamsostekflag.TabIndex = 22
        Me.lbl_jamsostekflag.Text = "BPJS TK"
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
        Me.btnPhoto.Location = New System.Drawing.Point(300, 228)
        Me.btnPhoto.Name = "btnPhoto"
        Me.btnPhoto.Size = New System.Drawing.Size(50, 23)
        Me.btnPhoto.TabIndex = 16
        Me.btnPhoto.Text = "Browse"
        Me.btnPhoto.UseVisualStyleBackColor = True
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
        'obj_Employee_id
        '
        Me.obj_Employee_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_id.Location = New System.Drawing.Point(172, 7)
        Me.obj_Employee_id.Name = "obj_Employee_id"
        Me.obj_Employee_id.ReadOnly = True
        Me.obj_Employee_id.Size = New System.Drawing.Size(126, 20)
        Me.obj_Employee_id.TabIndex = 0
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
        'obj_Employee_name
        '
        Me.obj_Employee_name.BackColor = System.Drawing.Color.White
        Me.obj_Employee_name.Location = New System.Drawing.Point(172, 51)
        Me.obj_Employee_name.Name = "obj_Employee_name"
        Me.obj_Employee_name.ReadOnly = True
        Me.obj_Employee_name.Size = New System.Drawing.Size(265, 20)
        Me.obj_Employee_name.TabIndex = 2
        '
        'lbl_Employee_name
        '
        Me.lbl_Employee_name.Location = New System.Drawing.Point(108, 51)
        Me.lbl_Employee_name.Name = "lbl_Employee_name"
        Me.lbl_Employee_name.Size = New System.Drawing.Size(52, 20)
        Me.lbl_Employee_name.TabIndex = 0
        Me.lbl_Employee_name.Text = "Name"
        Me.lbl_Employee_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_personalid
        '
        Me.obj_Employee_personalid.BackColor = System.Drawing.Color.White
        Me.obj_Employee_personalid.Location = New System.Drawing.Point(172, 29)
        Me.obj_Employee_personalid.Name = "obj_Employee_personalid"
        Me.obj_Employee_personalid.ReadOnly = True
        Me.obj_Employee_personalid.Size = New System.Drawing.Size(180, 20)
        Me.obj_Employee_personalid.TabIndex = 1
        '
        'lbl_Employee_personalid
        '
        Me.lbl_Employee_personalid.Location = New System.Drawing.Point(109, 29)
        Me.lbl_Employee_personalid.Name = "lbl_Employee_personalid"
        Me.lbl_Employee_personalid.Size = New System.Drawing.Size(52, 20)
        Me.lbl_Employee_personalid.TabIndex = 0
        Me.lbl_Employee_personalid.Text = "NIK"
        Me.lbl_Employee_personalid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_entrydate
        '
        Me.obj_Employee_entrydate.CustomFormat = "dd/MM/yyyy"
        Me.obj_Employee_entrydate.Enabled = False
        Me.obj_Employee_entrydate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_Employee_entrydate.Location = New System.Drawing.Point(172, 73)
        Me.obj_Employee_entrydate.Name = "obj_Employee_entrydate"
        Me.obj_Employee_entrydate.Size = New System.Drawing.Size(80, 20)
        Me.obj_Employee_entrydate.TabIndex = 3
        Me.obj_Employee_entrydate.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'lbl_Employee_entrydate
        '
        Me.lbl_Employee_entrydate.Location = New System.Drawing.Point(98, 73)
        Me.lbl_Employee_entrydate.Name = "lbl_Employee_entrydate"
        Me.lbl_Employee_entrydate.Size = New System.Drawing.Size(68, 20)
        Me.lbl_Employee_entrydate.TabIndex = 0
        Me.lbl_Employee_entrydate.Text = "Joining date"
        Me.lbl_Employee_entrydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_outdate
        '
        Me.obj_Employee_outdate.BackColor = System.Drawing.Color.White
        Me.obj_Employee_outdate.Location = New System.Drawing.Point(357, 73)
        Me.obj_Employee_outdate.Name = "obj_Employee_outdate"
        Me.obj_Employee_outdate.ReadOnly = True
        Me.obj_Employee_outdate.Size = New System.Drawing.Size(80, 20)
        Me.obj_Employee_outdate.TabIndex = 4
        Me.obj_Employee_outdate.Visible = False
        '
        'lbl_Employee_outdate
        '
        Me.lbl_Employee_outdate.Location = New System.Drawing.Point(303, 74)
        Me.lbl_Employee_outdate.Name = "lbl_Employee_outdate"
        Me.lbl_Employee_outdate.Size = New System.Drawing.Size(50, 20)
        Me.lbl_Employee_outdate.TabIndex = 0
        Me.lbl_Employee_outdate.Text = "Out date"
        Me.lbl_Employee_outdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Employee_outdate.Visible = False
        '
        'obj_Employee_jamsostek
        '
        Me.obj_Employee_jamsostek.BackColor = System.Drawing.Color.White
        Me.obj_Employee_jamsostek.Location = New System.Drawing.Point(172, 185)
        Me.obj_Employee_jamsostek.Name = "obj_Employee_jamsostek"
        Me.obj_Employee_jamsostek.ReadOnly = True
        Me.obj_Employee_jamsostek.Size = New System.Drawing.Size(155, 20)
        Me.obj_Employee_jamsostek.TabIndex = 8
        '
        'lbl_Employee_jamsostek
        '
        Me.lbl_Employee_jamsostek.Location = New System.Drawing.Point(104, 185)
        Me.lbl_Employee_jamsostek.Name = "lbl_Employee_jamsostek"
        Me.lbl_Employee_jamsostek.Size = New System.Drawing.Size(59, 20)
        Me.lbl_Employee_jamsostek.TabIndex = 0
        Me.lbl_Employee_jamsostek.Text = "BPJS TK"
        Me.lbl_Employee_jamsostek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_npwp
        '
        Me.obj_Employee_npwp.BackColor = System.Drawing.Color.White
        Me.obj_Employee_npwp.Location = New System.Drawing.Point(172, 141)
        Me.obj_Employee_npwp.Name = "obj_Employee_npwp"
        Me.obj_Employee_npwp.ReadOnly = True
        Me.obj_Employee_npwp.Size = New System.Drawing.Size(156, 20)
        Me.obj_Employee_npwp.TabIndex = 7
        '
        'lbl_Employee_npwp
        '
        Me.lbl_Employee_npwp.Location = New System.Drawing.Point(118, 139)
        Me.lbl_Employee_npwp.Name = "lbl_Employee_npwp"
        Me.lbl_Employee_npwp.Size = New System.Drawing.Size(43, 20)
        Me.lbl_Employee_npwp.TabIndex = 0
        Me.lbl_Employee_npwp.Text = "Npwp"
        Me.lbl_Employee_npwp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Division_id
        '
        Me.obj_Division_id.BackColor = System.Drawing.Color.White
        Me.obj_Division_id.Enabled = False
        Me.obj_Division_id.Location = New System.Drawing.Point(519, 49)
        Me.obj_Division_id.Name = "obj_Division_id"
        Me.obj_Division_id.Size = New System.Drawing.Size(245, 21)
        Me.obj_Division_id.TabIndex = 10
        '
        'lbl_Division_id
        '
        Me.lbl_Division_id.Location = New System.Drawing.Point(456, 49)
        Me.lbl_Division_id.Name = "lbl_Division_id"
        Me.lbl_Division_id.Size = New System.Drawing.Size(57, 19)
        Me.lbl_Division_id.TabIndex = 0
        Me.lbl_Division_id.Text = "Division"
        Me.lbl_Division_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Department_id
        '
        Me.obj_Department_id.BackColor = System.Drawing.Color.White
        Me.obj_Department_id.Enabled = False
        Me.obj_Department_id.Location = New System.Drawing.Point(519, 72)
        Me.obj_Department_id.Name = "obj_Department_id"
        Me.obj_Department_id.Size = New System.Drawing.Size(245, 21)
        Me.obj_Department_id.TabIndex = 11
        '
        'lbl_Department_id
        '
        Me.lbl_Department_id.Location = New System.Drawing.Point(441, 72)
        Me.lbl_Department_id.Name = "lbl_Department_id"
        Me.lbl_Department_id.Size = New System.Drawing.Size(72, 19)
        Me.lbl_Department_id.TabIndex = 0
        Me.lbl_Department_id.Text = "Department"
        Me.lbl_Department_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Unit_id
        '
        Me.obj_Unit_id.BackColor = System.Drawing.Color.White
        Me.obj_Unit_id.Enabled = False
        Me.obj_Unit_id.Location = New System.Drawing.Point(519, 94)
        Me.obj_Unit_id.Name = "obj_Unit_id"
        Me.obj_Unit_id.Size = New System.Drawing.Size(245, 21)
        Me.obj_Unit_id.TabIndex = 12
        '
        'lbl_Unit_id
        '
        Me.lbl_Unit_id.Location = New System.Drawing.Point(459, 96)
        Me.lbl_Unit_id.Name = "lbl_Unit_id"
        Me.lbl_Unit_id.Size = New System.Drawing.Size(54, 19)
        Me.lbl_Unit_id.TabIndex = 0
        Me.lbl_Unit_id.Text = "Unit"
        Me.lbl_Unit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Grade_id
        '
        Me.obj_Grade_id.BackColor = System.Drawing.Color.White
        Me.obj_Grade_id.Enabled = False
        Me.obj_Grade_id.Location = New System.Drawing.Point(519, 118)
        Me.obj_Grade_id.Name = "obj_Grade_id"
        Me.obj_Grade_id.Size = New System.Drawing.Size(245, 21)
        Me.obj_Grade_id.TabIndex = 13
        '
        'lbl_Grade_id
        '
        Me.lbl_Grade_id.Location = New System.Drawing.Point(459, 118)
        Me.lbl_Grade_id.Name = "lbl_Grade_id"
        Me.lbl_Grade_id.Size = New System.Drawing.Size(54, 17)
        Me.lbl_Grade_id.TabIndex = 0
        Me.lbl_Grade_id.Text = "Grade"
        Me.lbl_Grade_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_photo
        '
        Me.obj_Employee_photo.BackColor = System.Drawing.Color.White
        Me.obj_Employee_photo.Location = New System.Drawing.Point(173, 231)
        Me.obj_Employee_photo.MaxLength = 1000000
        Me.obj_Employee_photo.Name = "obj_Employee_photo"
        Me.obj_Employee_photo.ReadOnly = True
        Me.obj_Employee_photo.Size = New System.Drawing.Size(120, 20)
        Me.obj_Employee_photo.TabIndex = 15
        '
        'lbl_Employee_photo
        '
        Me.lbl_Employee_photo.Location = New System.Drawing.Point(107, 231)
        Me.lbl_Employee_photo.Name = "lbl_Employee_photo"
        Me.lbl_Employee_photo.Size = New System.Drawing.Size(54, 18)
        Me.lbl_Employee_photo.TabIndex = 0
        Me.lbl_Employee_photo.Text = "Photo"
        Me.lbl_Employee_photo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Position_id
        '
        Me.obj_Position_id.BackColor = System.Drawing.Color.White
        Me.obj_Position_id.Enabled = False
        Me.obj_Position_id.Location = New System.Drawing.Point(519, 140)
        Me.obj_Position_id.Name = "obj_Position_id"
        Me.obj_Position_id.Size = New System.Drawing.Size(245, 21)
        Me.obj_Position_id.TabIndex = 14
        '
        'lbl_Position_id
        '
        Me.lbl_Position_id.Location = New System.Drawing.Point(459, 137)
        Me.lbl_Position_id.Name = "lbl_Position_id"
        Me.lbl_Position_id.Size = New System.Drawing.Size(54, 18)
        Me.lbl_Position_id.TabIndex = 0
        Me.lbl_Position_id.Text = "Position"
        Me.lbl_Position_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_deleted
        '
        Me.obj_Employee_deleted.Location = New System.Drawing.Point(305, 7)
        Me.obj_Employee_deleted.Name = "obj_Employee_deleted"
        Me.obj_Employee_deleted.Size = New System.Drawing.Size(21, 20)
        Me.obj_Employee_deleted.TabIndex = 0
        '
        'obj_employeetype_id
        '
        Me.obj_employeetype_id.BackColor = System.Drawing.Color.White
        Me.obj_employeetype_id.Enabled = False
        Me.obj_employeetype_id.Location = New System.Drawing.Point(172, 95)
        Me.obj_employeetype_id.Name = "obj_employeetype_id"
        Me.obj_employeetype_id.Size = New System.Drawing.Size(113, 21)
        Me.obj_employeetype_id.TabIndex = 5
        '
        'lbl_employeetype_id
        '
        Me.lbl_employeetype_id.Location = New System.Drawing.Point(112, 93)
        Me.lbl_employeetype_id.Name = "lbl_employeetype_id"
        Me.lbl_employeetype_id.Size = New System.Drawing.Size(48, 21)
        Me.lbl_employeetype_id.TabIndex = 0
        Me.lbl_employeetype_id.Text = "Status"
        Me.lbl_employeetype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_employeetypedetail_id
        '
        Me.obj_employeetypedetail_id.BackColor = System.Drawing.Color.White
        Me.obj_employeetypedetail_id.Enabled = False
        Me.obj_employeetypedetail_id.Location = New System.Drawing.Point(172, 118)
        Me.obj_employeetypedetail_id.Name = "obj_employeetypedetail_id"
        Me.obj_employeetypedetail_id.Size = New System.Drawing.Size(156, 21)
        Me.obj_employeetypedetail_id.TabIndex = 5
        '
        'lbl_employeetypedetail_id
        '
        Me.lbl_employeetypedetail_id.Location = New System.Drawing.Point(60, 116)
        Me.lbl_employeetypedetail_id.Name = "lbl_employeetypedetail_id"
        Me.lbl_employeetypedetail_id.Size = New System.Drawing.Size(100, 21)
        Me.lbl_employeetypedetail_id.TabIndex = 19
        Me.lbl_employeetypedetail_id.Text = "Status Detail"
        Me.lbl_employeetypedetail_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Ptkp_id
        '
        Me.obj_Ptkp_id.BackColor = System.Drawing.Color.White
        Me.obj_Ptkp_id.Enabled = False
        Me.obj_Ptkp_id.Location = New System.Drawing.Point(357, 95)
        Me.obj_Ptkp_id.Name = "obj_Ptkp_id"
        Me.obj_Ptkp_id.Size = New System.Drawing.Size(80, 21)
        Me.obj_Ptkp_id.TabIndex = 6
        '
        'lbl_Ptkp_id
        '
        Me.lbl_Ptkp_id.Location = New System.Drawing.Point(291, 95)
        Me.lbl_Ptkp_id.Name = "lbl_Ptkp_id"
        Me.lbl_Ptkp_id.Size = New System.Drawing.Size(62, 20)
        Me.lbl_Ptkp_id.TabIndex = 0
        Me.lbl_Ptkp_id.Text = "Status Ptkp"
        Me.lbl_Ptkp_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Office_id
        '
        Me.obj_Office_id.BackColor = System.Drawing.Color.White
        Me.obj_Office_id.Enabled = False
        Me.obj_Office_id.Location = New System.Drawing.Point(519, 27)
        Me.obj_Office_id.Name = "obj_Office_id"
        Me.obj_Office_id.Size = New System.Drawing.Size(245, 21)
        Me.obj_Office_id.TabIndex = 9
        '
        'lbl_Office_id
        '
        Me.lbl_Office_id.Location = New System.Drawing.Point(462, 28)
        Me.lbl_Office_id.Name = "lbl_Office_id"
        Me.lbl_Office_id.Size = New System.Drawing.Size(51, 19)
        Me.lbl_Office_id.TabIndex = 0
        Me.lbl_Office_id.Text = "Office"
        Me.lbl_Office_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Company_id
        '
        Me.obj_Company_id.BackColor = System.Drawing.Color.White
        Me.obj_Company_id.Enabled = False
        Me.obj_Company_id.Location = New System.Drawing.Point(519, 4)
        Me.obj_Company_id.Name = "obj_Company_id"
        Me.obj_Company_id.Size = New System.Drawing.Size(245, 21)
        Me.obj_Company_id.TabIndex = 8
        '
        'lbl_Company_id
        '
        Me.lbl_Company_id.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Company_id.Location = New System.Drawing.Point(459, 6)
        Me.lbl_Company_id.Name = "lbl_Company_id"
        Me.lbl_Company_id.Size = New System.Drawing.Size(54, 23)
        Me.lbl_Company_id.TabIndex = 21
        Me.lbl_Company_id.Text = "Company"
        Me.lbl_Company_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_jamsostekflag
        '
        Me.obj_Employee_jamsostekflag.Enabled = False
        Me.obj_Employee_jamsostekflag.Location = New System.Drawing.Point(333, 184)
        Me.obj_Employee_jamsostekflag.Name = "obj_Employee_jamsostekflag"
        Me.obj_Employee_jamsostekflag.Size = New System.Drawing.Size(20, 20)
        Me.obj_Employee_jamsostekflag.TabIndex = 8
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 468)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(779, 17)
        Me.PnlDataFooter.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uiMstEmpUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstEmpUpdate"
        Me.Size = New System.Drawing.Size(795, 548)
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfFooter.ResumeLayout(False)
        Me.PnlDfFooter.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Mutation.ResumeLayout(False)
        CType(Me.DgvMstmutation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Contract.ResumeLayout(False)
        CType(Me.DgvMstEmployeecontract, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
