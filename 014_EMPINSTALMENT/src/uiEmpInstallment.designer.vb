Partial Class uiEmpInstallment
    Inherits uiBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiEmpInstallment))
        Me.ftabMain = New FlatTabControl.FlatTabControl()
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage()
        Me.ftabMain_List = New System.Windows.Forms.TabPage()
        Me.PnlDfMain = New System.Windows.Forms.Panel()
        Me.DgvMstInstallment = New System.Windows.Forms.DataGridView()
        Me.PnlDfFooter = New System.Windows.Forms.Panel()
        Me.obj_total_Record = New System.Windows.Forms.TextBox()
        Me.lblTotalRecord = New System.Windows.Forms.Label()
        Me.PnlDfSearch = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.cmbFilter = New System.Windows.Forms.ComboBox()
        Me.chkID = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkSearchDepartment = New System.Windows.Forms.CheckBox()
        Me.cboSearchOffice = New System.Windows.Forms.ComboBox()
        Me.chkSearchOffice = New System.Windows.Forms.CheckBox()
        Me.chkSearchDivision = New System.Windows.Forms.CheckBox()
        Me.cboSearchUnit = New System.Windows.Forms.ComboBox()
        Me.cboSearchDivision = New System.Windows.Forms.ComboBox()
        Me.chkSearchUnit = New System.Windows.Forms.CheckBox()
        Me.cboSearchDepartment = New System.Windows.Forms.ComboBox()
        Me.ftabMain_Data = New System.Windows.Forms.TabPage()
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl()
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage()
        Me.DgvMstAssetdetail = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage()
        Me.lbl_Employeeexit_modifyby = New System.Windows.Forms.Label()
        Me.lbl_Employeeexit_createby = New System.Windows.Forms.Label()
        Me.obj_Employeeexit_createby = New System.Windows.Forms.TextBox()
        Me.lbl_Employeeexit_modifydate = New System.Windows.Forms.Label()
        Me.obj_Employeeexit_modifydate = New System.Windows.Forms.TextBox()
        Me.obj_Employeeexit_modifyby = New System.Windows.Forms.TextBox()
        Me.lbl_Employeeexit_createdate = New System.Windows.Forms.Label()
        Me.obj_Employeeexit_createdate = New System.Windows.Forms.TextBox()
        Me.PnlDataMaster = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.obj_employee_personalid = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.obj_position_id = New System.Windows.Forms.ComboBox()
        Me.obj_department_id = New System.Windows.Forms.ComboBox()
        Me.obj_Installment_amountmonth = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.obj_Installment_bank = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.obj_Installment_number = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.obj_Installment_amountyear = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.obj_Installment_id = New System.Windows.Forms.ComboBox()
        Me.lbl_Employeeexit_status = New System.Windows.Forms.Label()
        Me.obj_Bank_interest = New System.Windows.Forms.TextBox()
        Me.obj_Installment_amount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_Employee_name = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.obj_Employee_id = New System.Windows.Forms.TextBox()
        Me.obj_Transaction_installmentid = New System.Windows.Forms.TextBox()
        Me.lbl_Employeeexit_id = New System.Windows.Forms.Label()
        Me.obj_Employee_name = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_id = New System.Windows.Forms.Label()
        Me.obj_Transaction_installmentdate = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Employeeexit_outdate = New System.Windows.Forms.Label()
        Me.PnlDataFooter = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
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
        CType(Me.DgvMstInstallment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvMstAssetdetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.SuspendLayout()
        '
        'ftabMain
        '
        Me.ftabMain.Controls.Add(Me.ftabMain_Disabled)
        Me.ftabMain.Controls.Add(Me.ftabMain_List)
        Me.ftabMain.Controls.Add(Me.ftabMain_Data)
        Me.ftabMain.Location = New System.Drawing.Point(7, 32)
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
        Me.ftabMain_Disabled.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Disabled.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Disabled.TabIndex = 2
        Me.ftabMain_Disabled.Text = "Disabled"
        Me.ftabMain_Disabled.UseVisualStyleBackColor = True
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstInstallment)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstInstallment
        '
        Me.DgvMstInstallment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstInstallment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstInstallment.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstInstallment.Name = "DgvMstInstallment"
        Me.DgvMstInstallment.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstInstallment.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Controls.Add(Me.obj_total_Record)
        Me.PnlDfFooter.Controls.Add(Me.lblTotalRecord)
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 446)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(733, 39)
        Me.PnlDfFooter.TabIndex = 2
        '
        'obj_total_Record
        '
        Me.obj_total_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_total_Record.Location = New System.Drawing.Point(659, 8)
        Me.obj_total_Record.Name = "obj_total_Record"
        Me.obj_total_Record.ReadOnly = True
        Me.obj_total_Record.Size = New System.Drawing.Size(55, 20)
        Me.obj_total_Record.TabIndex = 3
        '
        'lblTotalRecord
        '
        Me.lblTotalRecord.AutoSize = True
        Me.lblTotalRecord.Location = New System.Drawing.Point(584, 11)
        Me.lblTotalRecord.Name = "lblTotalRecord"
        Me.lblTotalRecord.Size = New System.Drawing.Size(69, 13)
        Me.lblTotalRecord.TabIndex = 2
        Me.lblTotalRecord.Text = "Total Record"
        '
        'PnlDfSearch
        '
        Me.PnlDfSearch.Controls.Add(Me.Panel4)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 132)
        Me.PnlDfSearch.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(733, 129)
        Me.Panel4.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtFilter)
        Me.Panel5.Controls.Add(Me.cmbFilter)
        Me.Panel5.Controls.Add(Me.chkID)
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(733, 150)
        Me.Panel5.TabIndex = 1
        '
        'txtFilter
        '
        Me.txtFilter.BackColor = System.Drawing.Color.Gainsboro
        Me.txtFilter.Enabled = False
        Me.txtFilter.Location = New System.Drawing.Point(37, 39)
        Me.txtFilter.Multiline = True
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(259, 21)
        Me.txtFilter.TabIndex = 73
        '
        'cmbFilter
        '
        Me.cmbFilter.BackColor = System.Drawing.Color.Gainsboro
        Me.cmbFilter.FormattingEnabled = True
        Me.cmbFilter.Items.AddRange(New Object() {"Employee Name", "NIK"})
        Me.cmbFilter.Location = New System.Drawing.Point(125, 13)
        Me.cmbFilter.Name = "cmbFilter"
        Me.cmbFilter.Size = New System.Drawing.Size(171, 21)
        Me.cmbFilter.TabIndex = 77
        '
        'chkID
        '
        Me.chkID.AutoSize = True
        Me.chkID.Location = New System.Drawing.Point(37, 12)
        Me.chkID.Name = "chkID"
        Me.chkID.Size = New System.Drawing.Size(76, 17)
        Me.chkID.TabIndex = 76
        Me.chkID.Text = "Categories"
        Me.chkID.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSearchDepartment)
        Me.GroupBox1.Controls.Add(Me.cboSearchOffice)
        Me.GroupBox1.Controls.Add(Me.chkSearchOffice)
        Me.GroupBox1.Controls.Add(Me.chkSearchDivision)
        Me.GroupBox1.Controls.Add(Me.cboSearchUnit)
        Me.GroupBox1.Controls.Add(Me.cboSearchDivision)
        Me.GroupBox1.Controls.Add(Me.chkSearchUnit)
        Me.GroupBox1.Controls.Add(Me.cboSearchDepartment)
        Me.GroupBox1.Location = New System.Drawing.Point(359, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(351, 122)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        '
        'chkSearchDepartment
        '
        Me.chkSearchDepartment.AutoSize = True
        Me.chkSearchDepartment.Location = New System.Drawing.Point(28, 70)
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
        Me.cboSearchOffice.Location = New System.Drawing.Point(117, 13)
        Me.cboSearchOffice.Name = "cboSearchOffice"
        Me.cboSearchOffice.Size = New System.Drawing.Size(201, 21)
        Me.cboSearchOffice.TabIndex = 74
        '
        'chkSearchOffice
        '
        Me.chkSearchOffice.AutoSize = True
        Me.chkSearchOffice.Location = New System.Drawing.Point(28, 16)
        Me.chkSearchOffice.Name = "chkSearchOffice"
        Me.chkSearchOffice.Size = New System.Drawing.Size(54, 17)
        Me.chkSearchOffice.TabIndex = 75
        Me.chkSearchOffice.Text = "Office"
        Me.chkSearchOffice.UseVisualStyleBackColor = True
        '
        'chkSearchDivision
        '
        Me.chkSearchDivision.AutoSize = True
        Me.chkSearchDivision.Location = New System.Drawing.Point(28, 42)
        Me.chkSearchDivision.Name = "chkSearchDivision"
        Me.chkSearchDivision.Size = New System.Drawing.Size(63, 17)
        Me.chkSearchDivision.TabIndex = 78
        Me.chkSearchDivision.Text = "Division"
        Me.chkSearchDivision.UseVisualStyleBackColor = True
        '
        'cboSearchUnit
        '
        Me.cboSearchUnit.BackColor = System.Drawing.Color.Gainsboro
        Me.cboSearchUnit.FormattingEnabled = True
        Me.cboSearchUnit.Location = New System.Drawing.Point(117, 96)
        Me.cboSearchUnit.Name = "cboSearchUnit"
        Me.cboSearchUnit.Size = New System.Drawing.Size(201, 21)
        Me.cboSearchUnit.TabIndex = 83
        '
        'cboSearchDivision
        '
        Me.cboSearchDivision.BackColor = System.Drawing.Color.Gainsboro
        Me.cboSearchDivision.FormattingEnabled = True
        Me.cboSearchDivision.Location = New System.Drawing.Point(116, 42)
        Me.cboSearchDivision.Name = "cboSearchDivision"
        Me.cboSearchDivision.Size = New System.Drawing.Size(201, 21)
        Me.cboSearchDivision.TabIndex = 79
        '
        'chkSearchUnit
        '
        Me.chkSearchUnit.AutoSize = True
        Me.chkSearchUnit.Location = New System.Drawing.Point(28, 97)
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
        Me.cboSearchDepartment.Location = New System.Drawing.Point(117, 69)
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
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 225)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 212)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvMstAssetdetail)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 183)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Detil"
        '
        'DgvMstAssetdetail
        '
        Me.DgvMstAssetdetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstAssetdetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstAssetdetail.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstAssetdetail.Name = "DgvMstAssetdetail"
        Me.DgvMstAssetdetail.Size = New System.Drawing.Size(713, 177)
        Me.DgvMstAssetdetail.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employeeexit_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employeeexit_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employeeexit_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employeeexit_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employeeexit_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employeeexit_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employeeexit_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employeeexit_createdate)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 183)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'lbl_Employeeexit_modifyby
        '
        Me.lbl_Employeeexit_modifyby.Location = New System.Drawing.Point(113, 81)
        Me.lbl_Employeeexit_modifyby.Name = "lbl_Employeeexit_modifyby"
        Me.lbl_Employeeexit_modifyby.Size = New System.Drawing.Size(72, 17)
        Me.lbl_Employeeexit_modifyby.TabIndex = 0
        Me.lbl_Employeeexit_modifyby.Text = "Modify By"
        Me.lbl_Employeeexit_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employeeexit_createby
        '
        Me.lbl_Employeeexit_createby.Location = New System.Drawing.Point(124, 27)
        Me.lbl_Employeeexit_createby.Name = "lbl_Employeeexit_createby"
        Me.lbl_Employeeexit_createby.Size = New System.Drawing.Size(59, 19)
        Me.lbl_Employeeexit_createby.TabIndex = 0
        Me.lbl_Employeeexit_createby.Text = "Create By"
        Me.lbl_Employeeexit_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employeeexit_createby
        '
        Me.obj_Employeeexit_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeeexit_createby.Location = New System.Drawing.Point(197, 26)
        Me.obj_Employeeexit_createby.Name = "obj_Employeeexit_createby"
        Me.obj_Employeeexit_createby.ReadOnly = True
        Me.obj_Employeeexit_createby.Size = New System.Drawing.Size(169, 20)
        Me.obj_Employeeexit_createby.TabIndex = 1
        '
        'lbl_Employeeexit_modifydate
        '
        Me.lbl_Employeeexit_modifydate.Location = New System.Drawing.Point(56, 108)
        Me.lbl_Employeeexit_modifydate.Name = "lbl_Employeeexit_modifydate"
        Me.lbl_Employeeexit_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeeexit_modifydate.TabIndex = 0
        Me.lbl_Employeeexit_modifydate.Text = "Modify Date"
        Me.lbl_Employeeexit_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employeeexit_modifydate
        '
        Me.obj_Employeeexit_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeeexit_modifydate.Location = New System.Drawing.Point(197, 108)
        Me.obj_Employeeexit_modifydate.Name = "obj_Employeeexit_modifydate"
        Me.obj_Employeeexit_modifydate.ReadOnly = True
        Me.obj_Employeeexit_modifydate.Size = New System.Drawing.Size(169, 20)
        Me.obj_Employeeexit_modifydate.TabIndex = 1
        '
        'obj_Employeeexit_modifyby
        '
        Me.obj_Employeeexit_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeeexit_modifyby.Location = New System.Drawing.Point(197, 81)
        Me.obj_Employeeexit_modifyby.Name = "obj_Employeeexit_modifyby"
        Me.obj_Employeeexit_modifyby.ReadOnly = True
        Me.obj_Employeeexit_modifyby.Size = New System.Drawing.Size(169, 20)
        Me.obj_Employeeexit_modifyby.TabIndex = 1
        '
        'lbl_Employeeexit_createdate
        '
        Me.lbl_Employeeexit_createdate.Location = New System.Drawing.Point(113, 55)
        Me.lbl_Employeeexit_createdate.Name = "lbl_Employeeexit_createdate"
        Me.lbl_Employeeexit_createdate.Size = New System.Drawing.Size(70, 17)
        Me.lbl_Employeeexit_createdate.TabIndex = 0
        Me.lbl_Employeeexit_createdate.Text = "Create Date"
        Me.lbl_Employeeexit_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employeeexit_createdate
        '
        Me.obj_Employeeexit_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employeeexit_createdate.Location = New System.Drawing.Point(197, 55)
        Me.obj_Employeeexit_createdate.Name = "obj_Employeeexit_createdate"
        Me.obj_Employeeexit_createdate.ReadOnly = True
        Me.obj_Employeeexit_createdate.Size = New System.Drawing.Size(169, 20)
        Me.obj_Employeeexit_createdate.TabIndex = 1
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.Label10)
        Me.PnlDataMaster.Controls.Add(Me.Button1)
        Me.PnlDataMaster.Controls.Add(Me.obj_employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.Label9)
        Me.PnlDataMaster.Controls.Add(Me.obj_position_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_department_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Installment_amountmonth)
        Me.PnlDataMaster.Controls.Add(Me.Label8)
        Me.PnlDataMaster.Controls.Add(Me.obj_Installment_bank)
        Me.PnlDataMaster.Controls.Add(Me.Label7)
        Me.PnlDataMaster.Controls.Add(Me.Label6)
        Me.PnlDataMaster.Controls.Add(Me.obj_Installment_number)
        Me.PnlDataMaster.Controls.Add(Me.Label5)
        Me.PnlDataMaster.Controls.Add(Me.obj_Installment_amountyear)
        Me.PnlDataMaster.Controls.Add(Me.Label4)
        Me.PnlDataMaster.Controls.Add(Me.Label3)
        Me.PnlDataMaster.Controls.Add(Me.obj_Installment_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeeexit_status)
        Me.PnlDataMaster.Controls.Add(Me.obj_Bank_interest)
        Me.PnlDataMaster.Controls.Add(Me.obj_Installment_amount)
        Me.PnlDataMaster.Controls.Add(Me.Label2)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Transaction_installmentid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeeexit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Transaction_installmentdate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeeexit_outdate)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 194)
        Me.PnlDataMaster.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(335, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 15)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Total Interest"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(640, 157)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 26)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Posting"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'obj_employee_personalid
        '
        Me.obj_employee_personalid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_personalid.Location = New System.Drawing.Point(138, 59)
        Me.obj_employee_personalid.Name = "obj_employee_personalid"
        Me.obj_employee_personalid.ReadOnly = True
        Me.obj_employee_personalid.Size = New System.Drawing.Size(198, 20)
        Me.obj_employee_personalid.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(3, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "NIK"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_position_id
        '
        Me.obj_position_id.Enabled = False
        Me.obj_position_id.FormattingEnabled = True
        Me.obj_position_id.Location = New System.Drawing.Point(138, 133)
        Me.obj_position_id.Name = "obj_position_id"
        Me.obj_position_id.Size = New System.Drawing.Size(198, 21)
        Me.obj_position_id.TabIndex = 25
        '
        'obj_department_id
        '
        Me.obj_department_id.Enabled = False
        Me.obj_department_id.FormattingEnabled = True
        Me.obj_department_id.Location = New System.Drawing.Point(138, 107)
        Me.obj_department_id.Name = "obj_department_id"
        Me.obj_department_id.Size = New System.Drawing.Size(198, 21)
        Me.obj_department_id.TabIndex = 24
        '
        'obj_Installment_amountmonth
        '
        Me.obj_Installment_amountmonth.Location = New System.Drawing.Point(441, 174)
        Me.obj_Installment_amountmonth.Name = "obj_Installment_amountmonth"
        Me.obj_Installment_amountmonth.ReadOnly = True
        Me.obj_Installment_amountmonth.Size = New System.Drawing.Size(184, 20)
        Me.obj_Installment_amountmonth.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(303, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Monthly Installment"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Installment_bank
        '
        Me.obj_Installment_bank.Location = New System.Drawing.Point(441, 148)
        Me.obj_Installment_bank.Name = "obj_Installment_bank"
        Me.obj_Installment_bank.ReadOnly = True
        Me.obj_Installment_bank.Size = New System.Drawing.Size(184, 20)
        Me.obj_Installment_bank.TabIndex = 21
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(353, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 20)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Loan Total"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(1, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Position"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Installment_number
        '
        Me.obj_Installment_number.Location = New System.Drawing.Point(441, 126)
        Me.obj_Installment_number.Name = "obj_Installment_number"
        Me.obj_Installment_number.Size = New System.Drawing.Size(50, 20)
        Me.obj_Installment_number.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(366, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 20)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Installment"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Installment_amountyear
        '
        Me.obj_Installment_amountyear.Location = New System.Drawing.Point(441, 105)
        Me.obj_Installment_amountyear.Name = "obj_Installment_amountyear"
        Me.obj_Installment_amountyear.Size = New System.Drawing.Size(171, 20)
        Me.obj_Installment_amountyear.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(496, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "% / Year"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(1, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Department Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Installment_id
        '
        Me.obj_Installment_id.FormattingEnabled = True
        Me.obj_Installment_id.Location = New System.Drawing.Point(441, 34)
        Me.obj_Installment_id.Name = "obj_Installment_id"
        Me.obj_Installment_id.Size = New System.Drawing.Size(198, 21)
        Me.obj_Installment_id.TabIndex = 11
        '
        'lbl_Employeeexit_status
        '
        Me.lbl_Employeeexit_status.Location = New System.Drawing.Point(305, 36)
        Me.lbl_Employeeexit_status.Name = "lbl_Employeeexit_status"
        Me.lbl_Employeeexit_status.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeeexit_status.TabIndex = 10
        Me.lbl_Employeeexit_status.Text = "Loan Type"
        Me.lbl_Employeeexit_status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Bank_interest
        '
        Me.obj_Bank_interest.Location = New System.Drawing.Point(441, 84)
        Me.obj_Bank_interest.Name = "obj_Bank_interest"
        Me.obj_Bank_interest.Size = New System.Drawing.Size(50, 20)
        Me.obj_Bank_interest.TabIndex = 5
        '
        'obj_Installment_amount
        '
        Me.obj_Installment_amount.Location = New System.Drawing.Point(441, 62)
        Me.obj_Installment_amount.Name = "obj_Installment_amount"
        Me.obj_Installment_amount.Size = New System.Drawing.Size(184, 20)
        Me.obj_Installment_amount.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(332, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Interest (%)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_name
        '
        Me.lbl_Employee_name.Location = New System.Drawing.Point(363, 62)
        Me.lbl_Employee_name.Name = "lbl_Employee_name"
        Me.lbl_Employee_name.Size = New System.Drawing.Size(70, 20)
        Me.lbl_Employee_name.TabIndex = 4
        Me.lbl_Employee_name.Text = "Amount"
        Me.lbl_Employee_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(1, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Employee ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_id
        '
        Me.obj_Employee_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_id.ForeColor = System.Drawing.Color.Black
        Me.obj_Employee_id.Location = New System.Drawing.Point(138, 34)
        Me.obj_Employee_id.Name = "obj_Employee_id"
        Me.obj_Employee_id.Size = New System.Drawing.Size(198, 20)
        Me.obj_Employee_id.TabIndex = 2
        '
        'obj_Transaction_installmentid
        '
        Me.obj_Transaction_installmentid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Transaction_installmentid.Location = New System.Drawing.Point(138, 12)
        Me.obj_Transaction_installmentid.Name = "obj_Transaction_installmentid"
        Me.obj_Transaction_installmentid.ReadOnly = True
        Me.obj_Transaction_installmentid.Size = New System.Drawing.Size(198, 20)
        Me.obj_Transaction_installmentid.TabIndex = 1
        '
        'lbl_Employeeexit_id
        '
        Me.lbl_Employeeexit_id.Location = New System.Drawing.Point(1, 12)
        Me.lbl_Employeeexit_id.Name = "lbl_Employeeexit_id"
        Me.lbl_Employeeexit_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeeexit_id.TabIndex = 0
        Me.lbl_Employeeexit_id.Text = "Installment ID"
        Me.lbl_Employeeexit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_name
        '
        Me.obj_Employee_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_name.Location = New System.Drawing.Point(138, 85)
        Me.obj_Employee_name.Name = "obj_Employee_name"
        Me.obj_Employee_name.ReadOnly = True
        Me.obj_Employee_name.Size = New System.Drawing.Size(198, 20)
        Me.obj_Employee_name.TabIndex = 1
        '
        'lbl_Employee_id
        '
        Me.lbl_Employee_id.Location = New System.Drawing.Point(3, 87)
        Me.lbl_Employee_id.Name = "lbl_Employee_id"
        Me.lbl_Employee_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_id.TabIndex = 0
        Me.lbl_Employee_id.Text = "Employee Name"
        Me.lbl_Employee_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Transaction_installmentdate
        '
        Me.obj_Transaction_installmentdate.CustomFormat = "dd/MM/yyyy"
        Me.obj_Transaction_installmentdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_Transaction_installmentdate.Location = New System.Drawing.Point(441, 11)
        Me.obj_Transaction_installmentdate.Name = "obj_Transaction_installmentdate"
        Me.obj_Transaction_installmentdate.Size = New System.Drawing.Size(198, 20)
        Me.obj_Transaction_installmentdate.TabIndex = 1
        '
        'lbl_Employeeexit_outdate
        '
        Me.lbl_Employeeexit_outdate.Location = New System.Drawing.Point(340, 11)
        Me.lbl_Employeeexit_outdate.Name = "lbl_Employeeexit_outdate"
        Me.lbl_Employeeexit_outdate.Size = New System.Drawing.Size(89, 13)
        Me.lbl_Employeeexit_outdate.TabIndex = 0
        Me.lbl_Employeeexit_outdate.Text = "Loan Date"
        Me.lbl_Employeeexit_outdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 197)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 288)
        Me.PnlDataFooter.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 100)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 446)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(733, 39)
        Me.Panel2.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(733, 129)
        Me.Panel3.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(352, -2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(351, 122)
        Me.GroupBox3.TabIndex = 89
        Me.GroupBox3.TabStop = False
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
        'uiEmpInstallment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.bnList)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiEmpInstallment"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        Me.Controls.SetChildIndex(Me.bnList, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstInstallment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfFooter.ResumeLayout(False)
        Me.PnlDfFooter.PerformLayout()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvMstAssetdetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
