Partial Class uiMstEmployeepremi
    Inherits CALBETIA.uiBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstEmployeepremi))
        Me.ftabMain = New FlatTabControl.FlatTabControl()
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage()
        Me.ftabMain_List = New System.Windows.Forms.TabPage()
        Me.PnlDfMain = New System.Windows.Forms.Panel()
        Me.DgvMstEmployee = New System.Windows.Forms.DataGridView()
        Me.PnlDfFooter = New System.Windows.Forms.Panel()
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
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage()
        Me.DgvMstItemPajak = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage()
        Me.obj_Employee_createdate = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_createby = New System.Windows.Forms.Label()
        Me.obj_Employee_createby = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_modifydate = New System.Windows.Forms.Label()
        Me.obj_Employee_modifydate = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_modifyby = New System.Windows.Forms.Label()
        Me.obj_Employee_modifyby = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_createdate = New System.Windows.Forms.Label()
        Me.obj_Employee_jamsostekflag = New System.Windows.Forms.TextBox()
        Me.obj_Employeetypedetail_id = New System.Windows.Forms.TextBox()
        Me.obj_Employeetype_id = New System.Windows.Forms.TextBox()
        Me.obj_Ptkp_id = New System.Windows.Forms.TextBox()
        Me.obj_Employee_deleted = New System.Windows.Forms.TextBox()
        Me.obj_Employee_photo = New System.Windows.Forms.TextBox()
        Me.obj_Employee_gender = New System.Windows.Forms.TextBox()
        Me.obj_Employee_religion = New System.Windows.Forms.TextBox()
        Me.obj_Employee_maritalstatus = New System.Windows.Forms.TextBox()
        Me.obj_Employee_bloodtype = New System.Windows.Forms.TextBox()
        Me.obj_Race_id = New System.Windows.Forms.TextBox()
        Me.obj_Employee_npwp = New System.Windows.Forms.TextBox()
        Me.obj_Employee_notelp2 = New System.Windows.Forms.TextBox()
        Me.obj_Employee_notelp1 = New System.Windows.Forms.TextBox()
        Me.obj_Employee_address2 = New System.Windows.Forms.TextBox()
        Me.obj_Employee_address1 = New System.Windows.Forms.TextBox()
        Me.obj_Employee_jamsostek = New System.Windows.Forms.TextBox()
        Me.obj_Employee_weight = New System.Windows.Forms.TextBox()
        Me.obj_Employee_citizenship = New System.Windows.Forms.TextBox()
        Me.obj_Employee_height = New System.Windows.Forms.TextBox()
        Me.PnlDataMaster = New System.Windows.Forms.Panel()
        Me.obj_Position_name = New System.Windows.Forms.TextBox()
        Me.obj_Grade_name = New System.Windows.Forms.TextBox()
        Me.obj_Unit_name = New System.Windows.Forms.TextBox()
        Me.obj_Department_name = New System.Windows.Forms.TextBox()
        Me.obj_Division_name = New System.Windows.Forms.TextBox()
        Me.obj_office_name = New System.Windows.Forms.TextBox()
        Me.obj_company_name = New System.Windows.Forms.TextBox()
        Me.obj_Employee_id = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_id = New System.Windows.Forms.Label()
        Me.obj_Employee_name = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_name = New System.Windows.Forms.Label()
        Me.obj_Employee_personalid = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_personalid = New System.Windows.Forms.Label()
        Me.obj_Employee_entrydate = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_entrydate = New System.Windows.Forms.Label()
        Me.obj_Division_id = New System.Windows.Forms.Label()
        Me.lbl_Division_id = New System.Windows.Forms.Label()
        Me.obj_Department_id = New System.Windows.Forms.Label()
        Me.lbl_Department_id = New System.Windows.Forms.Label()
        Me.obj_Unit_id = New System.Windows.Forms.Label()
        Me.lbl_Unit_id = New System.Windows.Forms.Label()
        Me.obj_Grade_id = New System.Windows.Forms.Label()
        Me.lbl_Grade_id = New System.Windows.Forms.Label()
        Me.obj_Position_id = New System.Windows.Forms.Label()
        Me.lbl_Position_id = New System.Windows.Forms.Label()
        Me.obj_Office_id = New System.Windows.Forms.Label()
        Me.lbl_Office_id = New System.Windows.Forms.Label()
        Me.obj_Company_id = New System.Windows.Forms.Label()
        Me.lbl_Company_id = New System.Windows.Forms.Label()
        Me.PnlDataFooter = New System.Windows.Forms.Panel()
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
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvMstItemPajak, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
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
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 446)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(733, 39)
        Me.PnlDfFooter.TabIndex = 2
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
        Me.lnkClear.Location = New System.Drawing.Point(144, 99)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(31, 13)
        Me.lnkClear.TabIndex = 81
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "Clear"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(43, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(263, 12)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "Use semicolone (;) to enter more than one references in textbox"
        '
        'chkAdvSearch
        '
        Me.chkAdvSearch.AutoSize = True
        Me.chkAdvSearch.Location = New System.Drawing.Point(46, 81)
        Me.chkAdvSearch.Name = "chkAdvSearch"
        Me.chkAdvSearch.Size = New System.Drawing.Size(82, 17)
        Me.chkAdvSearch.TabIndex = 79
        Me.chkAdvSearch.Text = "Adv Search"
        Me.chkAdvSearch.UseVisualStyleBackColor = True
        '
        'lnkBuilder
        '
        Me.lnkBuilder.AutoSize = True
        Me.lnkBuilder.Location = New System.Drawing.Point(189, 99)
        Me.lnkBuilder.Name = "lnkBuilder"
        Me.lnkBuilder.Size = New System.Drawing.Size(70, 13)
        Me.lnkBuilder.TabIndex = 78
        Me.lnkBuilder.TabStop = True
        Me.lnkBuilder.Text = "Query Builder"
        '
        'txtAdvSearch
        '
        Me.txtAdvSearch.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAdvSearch.Location = New System.Drawing.Point(147, 79)
        Me.txtAdvSearch.Name = "txtAdvSearch"
        Me.txtAdvSearch.Size = New System.Drawing.Size(159, 20)
        Me.txtAdvSearch.TabIndex = 77
        '
        'cboCategories
        '
        Me.cboCategories.BackColor = System.Drawing.Color.Gainsboro
        Me.cboCategories.FormattingEnabled = True
        Me.cboCategories.Items.AddRange(New Object() {"ID", "NIK", "NAME"})
        Me.cboCategories.Location = New System.Drawing.Point(129, 3)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(177, 21)
        Me.cboCategories.TabIndex = 22
        '
        'chkUnit
        '
        Me.chkUnit.AutoSize = True
        Me.chkUnit.Location = New System.Drawing.Point(433, 83)
        Me.chkUnit.Name = "chkUnit"
        Me.chkUnit.Size = New System.Drawing.Size(45, 17)
        Me.chkUnit.TabIndex = 21
        Me.chkUnit.Text = "Unit"
        Me.chkUnit.UseVisualStyleBackColor = True
        '
        'chkDepartment
        '
        Me.chkDepartment.AutoSize = True
        Me.chkDepartment.Location = New System.Drawing.Point(433, 59)
        Me.chkDepartment.Name = "chkDepartment"
        Me.chkDepartment.Size = New System.Drawing.Size(81, 17)
        Me.chkDepartment.TabIndex = 20
        Me.chkDepartment.Text = "Department"
        Me.chkDepartment.UseVisualStyleBackColor = True
        '
        'chkDivision
        '
        Me.chkDivision.AutoSize = True
        Me.chkDivision.Location = New System.Drawing.Point(433, 36)
        Me.chkDivision.Name = "chkDivision"
        Me.chkDivision.Size = New System.Drawing.Size(63, 17)
        Me.chkDivision.TabIndex = 19
        Me.chkDivision.Text = "Division"
        Me.chkDivision.UseVisualStyleBackColor = True
        '
        'chkOffice
        '
        Me.chkOffice.AutoSize = True
        Me.chkOffice.Location = New System.Drawing.Point(433, 13)
        Me.chkOffice.Name = "chkOffice"
        Me.chkOffice.Size = New System.Drawing.Size(54, 17)
        Me.chkOffice.TabIndex = 18
        Me.chkOffice.Text = "Office"
        Me.chkOffice.UseVisualStyleBackColor = True
        '
        'cboUnit
        '
        Me.cboUnit.BackColor = System.Drawing.Color.Gainsboro
        Me.cboUnit.Enabled = False
        Me.cboUnit.FormattingEnabled = True
        Me.cboUnit.Location = New System.Drawing.Point(525, 80)
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(160, 21)
        Me.cboUnit.TabIndex = 17
        '
        'cboDepartment
        '
        Me.cboDepartment.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDepartment.Enabled = False
        Me.cboDepartment.FormattingEnabled = True
        Me.cboDepartment.Location = New System.Drawing.Point(525, 56)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(160, 21)
        Me.cboDepartment.TabIndex = 16
        '
        'cboDivision
        '
        Me.cboDivision.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDivision.Enabled = False
        Me.cboDivision.FormattingEnabled = True
        Me.cboDivision.Location = New System.Drawing.Point(525, 33)
        Me.cboDivision.Name = "cboDivision"
        Me.cboDivision.Size = New System.Drawing.Size(160, 21)
        Me.cboDivision.TabIndex = 15
        '
        'cboOffice
        '
        Me.cboOffice.BackColor = System.Drawing.Color.Gainsboro
        Me.cboOffice.Enabled = False
        Me.cboOffice.FormattingEnabled = True
        Me.cboOffice.Location = New System.Drawing.Point(525, 11)
        Me.cboOffice.Name = "cboOffice"
        Me.cboOffice.Size = New System.Drawing.Size(160, 21)
        Me.cboOffice.TabIndex = 14
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSearch.Location = New System.Drawing.Point(47, 26)
        Me.txtSearch.Multiline = True
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(259, 33)
        Me.txtSearch.TabIndex = 13
        '
        'chkCategories
        '
        Me.chkCategories.AutoSize = True
        Me.chkCategories.Location = New System.Drawing.Point(47, 5)
        Me.chkCategories.Name = "chkCategories"
        Me.chkCategories.Size = New System.Drawing.Size(76, 17)
        Me.chkCategories.TabIndex = 12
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 216)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 231)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvMstItemPajak)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 202)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Detil"
        '
        'DgvMstItemPajak
        '
        Me.DgvMstItemPajak.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstItemPajak.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstItemPajak.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstItemPajak.Name = "DgvMstItemPajak"
        Me.DgvMstItemPajak.Size = New System.Drawing.Size(713, 196)
        Me.DgvMstItemPajak.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_jamsostekflag)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employeetypedetail_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employeetype_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Ptkp_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_deleted)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_photo)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_gender)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_religion)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_maritalstatus)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_bloodtype)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Race_id)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_npwp)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_notelp2)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_notelp1)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_address2)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_address1)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_jamsostek)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_weight)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_citizenship)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_height)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 202)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Employee_createdate
        '
        Me.obj_Employee_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_createdate.Location = New System.Drawing.Point(201, 22)
        Me.obj_Employee_createdate.Name = "obj_Employee_createdate"
        Me.obj_Employee_createdate.ReadOnly = True
        Me.obj_Employee_createdate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_createdate.TabIndex = 1
        '
        'lbl_Employee_createby
        '
        Me.lbl_Employee_createby.Location = New System.Drawing.Point(64, 100)
        Me.lbl_Employee_createby.Name = "lbl_Employee_createby"
        Me.lbl_Employee_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_createby.TabIndex = 0
        Me.lbl_Employee_createby.Text = "Create by"
        Me.lbl_Employee_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_createby
        '
        Me.obj_Employee_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_createby.Location = New System.Drawing.Point(201, 100)
        Me.obj_Employee_createby.Name = "obj_Employee_createby"
        Me.obj_Employee_createby.ReadOnly = True
        Me.obj_Employee_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_createby.TabIndex = 1
        '
        'lbl_Employee_modifydate
        '
        Me.lbl_Employee_modifydate.Location = New System.Drawing.Point(64, 74)
        Me.lbl_Employee_modifydate.Name = "lbl_Employee_modifydate"
        Me.lbl_Employee_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_modifydate.TabIndex = 0
        Me.lbl_Employee_modifydate.Text = "Modify date"
        Me.lbl_Employee_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_modifydate
        '
        Me.obj_Employee_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_modifydate.Location = New System.Drawing.Point(201, 74)
        Me.obj_Employee_modifydate.Name = "obj_Employee_modifydate"
        Me.obj_Employee_modifydate.ReadOnly = True
        Me.obj_Employee_modifydate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_modifydate.TabIndex = 1
        '
        'lbl_Employee_modifyby
        '
        Me.lbl_Employee_modifyby.Location = New System.Drawing.Point(64, 48)
        Me.lbl_Employee_modifyby.Name = "lbl_Employee_modifyby"
        Me.lbl_Employee_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_modifyby.TabIndex = 0
        Me.lbl_Employee_modifyby.Text = "Modify by"
        Me.lbl_Employee_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_modifyby
        '
        Me.obj_Employee_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_modifyby.Location = New System.Drawing.Point(201, 48)
        Me.obj_Employee_modifyby.Name = "obj_Employee_modifyby"
        Me.obj_Employee_modifyby.ReadOnly = True
        Me.obj_Employee_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_modifyby.TabIndex = 1
        '
        'lbl_Employee_createdate
        '
        Me.lbl_Employee_createdate.Location = New System.Drawing.Point(64, 22)
        Me.lbl_Employee_createdate.Name = "lbl_Employee_createdate"
        Me.lbl_Employee_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_createdate.TabIndex = 0
        Me.lbl_Employee_createdate.Text = "Create date"
        Me.lbl_Employee_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_jamsostekflag
        '
        Me.obj_Employee_jamsostekflag.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_jamsostekflag.Location = New System.Drawing.Point(524, 20)
        Me.obj_Employee_jamsostekflag.Name = "obj_Employee_jamsostekflag"
        Me.obj_Employee_jamsostekflag.ReadOnly = True
        Me.obj_Employee_jamsostekflag.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_jamsostekflag.TabIndex = 1
        Me.obj_Employee_jamsostekflag.Visible = False
        '
        'obj_Employeetypedetail_id
        '
        Me.obj_Employeetypedetail_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeetypedetail_id.Location = New System.Drawing.Point(524, 20)
        Me.obj_Employeetypedetail_id.Name = "obj_Employeetypedetail_id"
        Me.obj_Employeetypedetail_id.ReadOnly = True
        Me.obj_Employeetypedetail_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeetypedetail_id.TabIndex = 1
        Me.obj_Employeetypedetail_id.Visible = False
        '
        'obj_Employeetype_id
        '
        Me.obj_Employeetype_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeetype_id.Location = New System.Drawing.Point(524, 20)
        Me.obj_Employeetype_id.Name = "obj_Employeetype_id"
        Me.obj_Employeetype_id.ReadOnly = True
        Me.obj_Employeetype_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeetype_id.TabIndex = 1
        Me.obj_Employeetype_id.Visible = False
        '
        'obj_Ptkp_id
        '
        Me.obj_Ptkp_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Ptkp_id.Location = New System.Drawing.Point(524, 20)
        Me.obj_Ptkp_id.Name = "obj_Ptkp_id"
        Me.obj_Ptkp_id.ReadOnly = True
        Me.obj_Ptkp_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Ptkp_id.TabIndex = 1
        Me.obj_Ptkp_id.Visible = False
        '
        'obj_Employee_deleted
        '
        Me.obj_Employee_deleted.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_deleted.Location = New System.Drawing.Point(524, 20)
        Me.obj_Employee_deleted.Name = "obj_Employee_deleted"
        Me.obj_Employee_deleted.ReadOnly = True
        Me.obj_Employee_deleted.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_deleted.TabIndex = 1
        Me.obj_Employee_deleted.Visible = False
        '
        'obj_Employee_photo
        '
        Me.obj_Employee_photo.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_photo.Location = New System.Drawing.Point(524, 20)
        Me.obj_Employee_photo.Name = "obj_Employee_photo"
        Me.obj_Employee_photo.ReadOnly = True
        Me.obj_Employee_photo.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_photo.TabIndex = 1
        Me.obj_Employee_photo.Visible = False
        '
        'obj_Employee_gender
        '
        Me.obj_Employee_gender.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_gender.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_gender.Name = "obj_Employee_gender"
        Me.obj_Employee_gender.ReadOnly = True
        Me.obj_Employee_gender.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_gender.TabIndex = 1
        Me.obj_Employee_gender.Visible = False
        '
        'obj_Employee_religion
        '
        Me.obj_Employee_religion.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_religion.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_religion.Name = "obj_Employee_religion"
        Me.obj_Employee_religion.ReadOnly = True
        Me.obj_Employee_religion.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_religion.TabIndex = 1
        Me.obj_Employee_religion.Visible = False
        '
        'obj_Employee_maritalstatus
        '
        Me.obj_Employee_maritalstatus.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_maritalstatus.Location = New System.Drawing.Point(524, 20)
        Me.obj_Employee_maritalstatus.Name = "obj_Employee_maritalstatus"
        Me.obj_Employee_maritalstatus.ReadOnly = True
        Me.obj_Employee_maritalstatus.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_maritalstatus.TabIndex = 1
        Me.obj_Employee_maritalstatus.Visible = False
        '
        'obj_Employee_bloodtype
        '
        Me.obj_Employee_bloodtype.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_bloodtype.Location = New System.Drawing.Point(524, 22)
        Me.obj_Employee_bloodtype.Name = "obj_Employee_bloodtype"
        Me.obj_Employee_bloodtype.ReadOnly = True
        Me.obj_Employee_bloodtype.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_bloodtype.TabIndex = 1
        Me.obj_Employee_bloodtype.Visible = False
        '
        'obj_Race_id
        '
        Me.obj_Race_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Race_id.Location = New System.Drawing.Point(524, 20)
        Me.obj_Race_id.Name = "obj_Race_id"
        Me.obj_Race_id.ReadOnly = True
        Me.obj_Race_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Race_id.TabIndex = 1
        Me.obj_Race_id.Visible = False
        '
        'obj_Employee_npwp
        '
        Me.obj_Employee_npwp.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_npwp.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_npwp.Name = "obj_Employee_npwp"
        Me.obj_Employee_npwp.ReadOnly = True
        Me.obj_Employee_npwp.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_npwp.TabIndex = 1
        Me.obj_Employee_npwp.Visible = False
        '
        'obj_Employee_notelp2
        '
        Me.obj_Employee_notelp2.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_notelp2.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_notelp2.Name = "obj_Employee_notelp2"
        Me.obj_Employee_notelp2.ReadOnly = True
        Me.obj_Employee_notelp2.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_notelp2.TabIndex = 1
        Me.obj_Employee_notelp2.Visible = False
        '
        'obj_Employee_notelp1
        '
        Me.obj_Employee_notelp1.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_notelp1.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_notelp1.Name = "obj_Employee_notelp1"
        Me.obj_Employee_notelp1.ReadOnly = True
        Me.obj_Employee_notelp1.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_notelp1.TabIndex = 1
        Me.obj_Employee_notelp1.Visible = False
        '
        'obj_Employee_address2
        '
        Me.obj_Employee_address2.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_address2.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_address2.Name = "obj_Employee_address2"
        Me.obj_Employee_address2.ReadOnly = True
        Me.obj_Employee_address2.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_address2.TabIndex = 1
        Me.obj_Employee_address2.Visible = False
        '
        'obj_Employee_address1
        '
        Me.obj_Employee_address1.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_address1.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_address1.Name = "obj_Employee_address1"
        Me.obj_Employee_address1.ReadOnly = True
        Me.obj_Employee_address1.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_address1.TabIndex = 1
        Me.obj_Employee_address1.Visible = False
        '
        'obj_Employee_jamsostek
        '
        Me.obj_Employee_jamsostek.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_jamsostek.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_jamsostek.Name = "obj_Employee_jamsostek"
        Me.obj_Employee_jamsostek.ReadOnly = True
        Me.obj_Employee_jamsostek.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_jamsostek.TabIndex = 1
        Me.obj_Employee_jamsostek.Visible = False
        '
        'obj_Employee_weight
        '
        Me.obj_Employee_weight.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_weight.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_weight.Name = "obj_Employee_weight"
        Me.obj_Employee_weight.ReadOnly = True
        Me.obj_Employee_weight.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_weight.TabIndex = 1
        Me.obj_Employee_weight.Visible = False
        '
        'obj_Employee_citizenship
        '
        Me.obj_Employee_citizenship.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_citizenship.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_citizenship.Name = "obj_Employee_citizenship"
        Me.obj_Employee_citizenship.ReadOnly = True
        Me.obj_Employee_citizenship.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_citizenship.TabIndex = 1
        Me.obj_Employee_citizenship.Visible = False
        '
        'obj_Employee_height
        '
        Me.obj_Employee_height.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_height.Location = New System.Drawing.Point(524, 21)
        Me.obj_Employee_height.Name = "obj_Employee_height"
        Me.obj_Employee_height.ReadOnly = True
        Me.obj_Employee_height.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_height.TabIndex = 1
        Me.obj_Employee_height.Visible = False
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Position_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Grade_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Unit_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Division_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_office_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_company_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Unit_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Unit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Company_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Company_id)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Position_name
        '
        Me.obj_Position_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Position_name.Location = New System.Drawing.Point(510, 130)
        Me.obj_Position_name.Name = "obj_Position_name"
        Me.obj_Position_name.ReadOnly = True
        Me.obj_Position_name.Size = New System.Drawing.Size(139, 20)
        Me.obj_Position_name.TabIndex = 8
        '
        'obj_Grade_name
        '
        Me.obj_Grade_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Grade_name.Location = New System.Drawing.Point(510, 104)
        Me.obj_Grade_name.Name = "obj_Grade_name"
        Me.obj_Grade_name.ReadOnly = True
        Me.obj_Grade_name.Size = New System.Drawing.Size(139, 20)
        Me.obj_Grade_name.TabIndex = 7
        '
        'obj_Unit_name
        '
        Me.obj_Unit_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Unit_name.Location = New System.Drawing.Point(510, 77)
        Me.obj_Unit_name.Name = "obj_Unit_name"
        Me.obj_Unit_name.ReadOnly = True
        Me.obj_Unit_name.Size = New System.Drawing.Size(139, 20)
        Me.obj_Unit_name.TabIndex = 6
        '
        'obj_Department_name
        '
        Me.obj_Department_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Department_name.Location = New System.Drawing.Point(510, 49)
        Me.obj_Department_name.Name = "obj_Department_name"
        Me.obj_Department_name.ReadOnly = True
        Me.obj_Department_name.Size = New System.Drawing.Size(139, 20)
        Me.obj_Department_name.TabIndex = 5
        '
        'obj_Division_name
        '
        Me.obj_Division_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Division_name.Location = New System.Drawing.Point(510, 23)
        Me.obj_Division_name.Name = "obj_Division_name"
        Me.obj_Division_name.ReadOnly = True
        Me.obj_Division_name.Size = New System.Drawing.Size(139, 20)
        Me.obj_Division_name.TabIndex = 4
        '
        'obj_office_name
        '
        Me.obj_office_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_office_name.Location = New System.Drawing.Point(141, 155)
        Me.obj_office_name.Name = "obj_office_name"
        Me.obj_office_name.Size = New System.Drawing.Size(143, 20)
        Me.obj_office_name.TabIndex = 3
        '
        'obj_company_name
        '
        Me.obj_company_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_company_name.Location = New System.Drawing.Point(141, 129)
        Me.obj_company_name.Name = "obj_company_name"
        Me.obj_company_name.ReadOnly = True
        Me.obj_company_name.Size = New System.Drawing.Size(143, 20)
        Me.obj_company_name.TabIndex = 2
        '
        'obj_Employee_id
        '
        Me.obj_Employee_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_id.Location = New System.Drawing.Point(141, 23)
        Me.obj_Employee_id.Name = "obj_Employee_id"
        Me.obj_Employee_id.ReadOnly = True
        Me.obj_Employee_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_id.TabIndex = 1
        '
        'lbl_Employee_id
        '
        Me.lbl_Employee_id.Location = New System.Drawing.Point(45, 23)
        Me.lbl_Employee_id.Name = "lbl_Employee_id"
        Me.lbl_Employee_id.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Employee_id.TabIndex = 0
        Me.lbl_Employee_id.Text = "Employee ID"
        Me.lbl_Employee_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_name
        '
        Me.obj_Employee_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_name.Location = New System.Drawing.Point(141, 49)
        Me.obj_Employee_name.Name = "obj_Employee_name"
        Me.obj_Employee_name.ReadOnly = True
        Me.obj_Employee_name.Size = New System.Drawing.Size(190, 20)
        Me.obj_Employee_name.TabIndex = 1
        '
        'lbl_Employee_name
        '
        Me.lbl_Employee_name.Location = New System.Drawing.Point(45, 49)
        Me.lbl_Employee_name.Name = "lbl_Employee_name"
        Me.lbl_Employee_name.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Employee_name.TabIndex = 0
        Me.lbl_Employee_name.Text = "Name"
        Me.lbl_Employee_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_personalid
        '
        Me.obj_Employee_personalid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_personalid.Location = New System.Drawing.Point(141, 75)
        Me.obj_Employee_personalid.Name = "obj_Employee_personalid"
        Me.obj_Employee_personalid.ReadOnly = True
        Me.obj_Employee_personalid.Size = New System.Drawing.Size(143, 20)
        Me.obj_Employee_personalid.TabIndex = 1
        '
        'lbl_Employee_personalid
        '
        Me.lbl_Employee_personalid.Location = New System.Drawing.Point(45, 75)
        Me.lbl_Employee_personalid.Name = "lbl_Employee_personalid"
        Me.lbl_Employee_personalid.Size = New System.Drawing.Size(84, 20)
        Me.lbl_Employee_personalid.TabIndex = 0
        Me.lbl_Employee_personalid.Text = "NIK"
        Me.lbl_Employee_personalid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_entrydate
        '
        Me.obj_Employee_entrydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_entrydate.Location = New System.Drawing.Point(141, 101)
        Me.obj_Employee_entrydate.Name = "obj_Employee_entrydate"
        Me.obj_Employee_entrydate.ReadOnly = True
        Me.obj_Employee_entrydate.Size = New System.Drawing.Size(79, 20)
        Me.obj_Employee_entrydate.TabIndex = 1
        '
        'lbl_Employee_entrydate
        '
        Me.lbl_Employee_entrydate.Location = New System.Drawing.Point(48, 101)
        Me.lbl_Employee_entrydate.Name = "lbl_Employee_entrydate"
        Me.lbl_Employee_entrydate.Size = New System.Drawing.Size(81, 20)
        Me.lbl_Employee_entrydate.TabIndex = 0
        Me.lbl_Employee_entrydate.Text = "Entry date"
        Me.lbl_Employee_entrydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Division_id
        '
        Me.obj_Division_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Division_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Division_id.Location = New System.Drawing.Point(637, 23)
        Me.obj_Division_id.Name = "obj_Division_id"
        Me.obj_Division_id.Size = New System.Drawing.Size(30, 20)
        Me.obj_Division_id.TabIndex = 1
        '
        'lbl_Division_id
        '
        Me.lbl_Division_id.Location = New System.Drawing.Point(430, 26)
        Me.lbl_Division_id.Name = "lbl_Division_id"
        Me.lbl_Division_id.Size = New System.Drawing.Size(70, 17)
        Me.lbl_Division_id.TabIndex = 0
        Me.lbl_Division_id.Text = "Division"
        Me.lbl_Division_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Department_id
        '
        Me.obj_Department_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Department_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Department_id.Location = New System.Drawing.Point(637, 49)
        Me.obj_Department_id.Name = "obj_Department_id"
        Me.obj_Department_id.Size = New System.Drawing.Size(30, 20)
        Me.obj_Department_id.TabIndex = 1
        '
        'lbl_Department_id
        '
        Me.lbl_Department_id.Location = New System.Drawing.Point(430, 52)
        Me.lbl_Department_id.Name = "lbl_Department_id"
        Me.lbl_Department_id.Size = New System.Drawing.Size(70, 17)
        Me.lbl_Department_id.TabIndex = 0
        Me.lbl_Department_id.Text = "Department"
        Me.lbl_Department_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Unit_id
        '
        Me.obj_Unit_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Unit_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Unit_id.Location = New System.Drawing.Point(637, 75)
        Me.obj_Unit_id.Name = "obj_Unit_id"
        Me.obj_Unit_id.Size = New System.Drawing.Size(30, 20)
        Me.obj_Unit_id.TabIndex = 1
        '
        'lbl_Unit_id
        '
        Me.lbl_Unit_id.Location = New System.Drawing.Point(430, 78)
        Me.lbl_Unit_id.Name = "lbl_Unit_id"
        Me.lbl_Unit_id.Size = New System.Drawing.Size(70, 17)
        Me.lbl_Unit_id.TabIndex = 0
        Me.lbl_Unit_id.Text = "Unit"
        Me.lbl_Unit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Grade_id
        '
        Me.obj_Grade_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Grade_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Grade_id.Location = New System.Drawing.Point(637, 101)
        Me.obj_Grade_id.Name = "obj_Grade_id"
        Me.obj_Grade_id.Size = New System.Drawing.Size(30, 20)
        Me.obj_Grade_id.TabIndex = 1
        '
        'lbl_Grade_id
        '
        Me.lbl_Grade_id.Location = New System.Drawing.Point(430, 104)
        Me.lbl_Grade_id.Name = "lbl_Grade_id"
        Me.lbl_Grade_id.Size = New System.Drawing.Size(70, 17)
        Me.lbl_Grade_id.TabIndex = 0
        Me.lbl_Grade_id.Text = "Grade"
        Me.lbl_Grade_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Position_id
        '
        Me.obj_Position_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Position_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Position_id.Location = New System.Drawing.Point(637, 127)
        Me.obj_Position_id.Name = "obj_Position_id"
        Me.obj_Position_id.Size = New System.Drawing.Size(30, 20)
        Me.obj_Position_id.TabIndex = 1
        '
        'lbl_Position_id
        '
        Me.lbl_Position_id.Location = New System.Drawing.Point(430, 130)
        Me.lbl_Position_id.Name = "lbl_Position_id"
        Me.lbl_Position_id.Size = New System.Drawing.Size(70, 17)
        Me.lbl_Position_id.TabIndex = 0
        Me.lbl_Position_id.Text = "Position"
        Me.lbl_Position_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Office_id
        '
        Me.obj_Office_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Office_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Office_id.Location = New System.Drawing.Point(258, 156)
        Me.obj_Office_id.Name = "obj_Office_id"
        Me.obj_Office_id.Size = New System.Drawing.Size(31, 20)
        Me.obj_Office_id.TabIndex = 1
        '
        'lbl_Office_id
        '
        Me.lbl_Office_id.Location = New System.Drawing.Point(4, 159)
        Me.lbl_Office_id.Name = "lbl_Office_id"
        Me.lbl_Office_id.Size = New System.Drawing.Size(125, 17)
        Me.lbl_Office_id.TabIndex = 0
        Me.lbl_Office_id.Text = "Office"
        Me.lbl_Office_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Company_id
        '
        Me.obj_Company_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Company_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Company_id.Location = New System.Drawing.Point(258, 130)
        Me.obj_Company_id.Name = "obj_Company_id"
        Me.obj_Company_id.Size = New System.Drawing.Size(31, 20)
        Me.obj_Company_id.TabIndex = 1
        '
        'lbl_Company_id
        '
        Me.lbl_Company_id.Location = New System.Drawing.Point(4, 131)
        Me.lbl_Company_id.Name = "lbl_Company_id"
        Me.lbl_Company_id.Size = New System.Drawing.Size(125, 17)
        Me.lbl_Company_id.TabIndex = 0
        Me.lbl_Company_id.Text = "Company"
        Me.lbl_Company_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 453)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 32)
        Me.PnlDataFooter.TabIndex = 2
        '
        'bnList
        '
        Me.bnList.AddNewItem = Nothing
        Me.bnList.CountItem = Me.bntotalPages
        Me.bnList.CountItemFormat = "1"
        Me.bnList.DeleteItem = Nothing
        Me.bnList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bnList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bnMoveFirstItem, Me.bnMovePreviousItem, Me.bnSeparator, Me.bnpage, Me.lbof, Me.bntotalPages, Me.bnSeparator1, Me.bnMoveNextItem, Me.bnMoveLastItem, Me.bnSeparator2, Me.bnRefresh, Me.lbrow, Me.bnSeparator3, Me.bnrow})
        Me.bnList.Location = New System.Drawing.Point(0, 523)
        Me.bnList.MoveFirstItem = Me.bnMoveFirstItem
        Me.bnList.MoveLastItem = Me.bnMoveLastItem
        Me.bnList.MoveNextItem = Me.bnMoveNextItem
        Me.bnList.MovePreviousItem = Me.bnMovePreviousItem
        Me.bnList.Name = "bnList"
        Me.bnList.PositionItem = Me.bnpage
        Me.bnList.Size = New System.Drawing.Size(753, 25)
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
        'uiMstEmployeepremi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.bnList)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstEmployeepremi"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        Me.Controls.SetChildIndex(Me.bnList, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvMstItemPajak, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
