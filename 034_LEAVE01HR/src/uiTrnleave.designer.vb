Partial Class uiTrnleave
    Inherits LEAVE01HR.uiBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiTrnleave))
        Me.ftabMain = New FlatTabControl.FlatTabControl()
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage()
        Me.ftabMain_List = New System.Windows.Forms.TabPage()
        Me.PnlDfMain = New System.Windows.Forms.Panel()
        Me.DgvTrnleave = New System.Windows.Forms.DataGridView()
        Me.PnlDfFooter = New System.Windows.Forms.Panel()
        Me.PnlDfSearch = New System.Windows.Forms.Panel()
        Me.lnkClear = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkAdvSearch = New System.Windows.Forms.CheckBox()
        Me.lnkBuilder = New System.Windows.Forms.LinkLabel()
        Me.txtAdvSearch = New System.Windows.Forms.TextBox()
        Me.cboCategories = New System.Windows.Forms.ComboBox()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.chkCategories = New System.Windows.Forms.CheckBox()
        Me.ftabMain_Data = New System.Windows.Forms.TabPage()
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl()
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage()
        Me.DgvTrnleavedetail = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_Approval = New System.Windows.Forms.TabPage()
        Me.DgvTrnOvertimeapproval = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage()
        Me.obj_Leave_createdate = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_createby = New System.Windows.Forms.Label()
        Me.obj_Leave_createby = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_modifydate = New System.Windows.Forms.Label()
        Me.obj_Leave_modifydate = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_modifyby = New System.Windows.Forms.Label()
        Me.obj_Leave_modifyby = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_createdate = New System.Windows.Forms.Label()
        Me.PnlDataMaster = New System.Windows.Forms.Panel()
        Me.obj_leave_date = New System.Windows.Forms.DateTimePicker()
        Me.lbl_Employee_entrydate = New System.Windows.Forms.Label()
        Me.Obj_cuti_pakai = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.obj_sisa_cuti = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.obj_telp = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.obj_nama_2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.obj_nama_1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.obj_employee_name = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.obj_Leave_total = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.obj_Cuti_id = New System.Windows.Forms.ComboBox()
        Me.obj_employee_id = New System.Windows.Forms.TextBox()
        Me.obj_employee_personalid = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.obj_Leave_id = New System.Windows.Forms.ComboBox()
        Me.obj_Employee_leaveid = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_id = New System.Windows.Forms.Label()
        Me.lbl_Employee_personalid = New System.Windows.Forms.Label()
        Me.obj_Division_id = New System.Windows.Forms.Label()
        Me.obj_Grade_id = New System.Windows.Forms.Label()
        Me.obj_Position_id = New System.Windows.Forms.Label()
        Me.obj_Unit_id = New System.Windows.Forms.Label()
        Me.obj_Office_id = New System.Windows.Forms.Label()
        Me.obj_Department_id = New System.Windows.Forms.Label()
        Me.obj_Company_id = New System.Windows.Forms.Label()
        Me.PnlDataFooter = New System.Windows.Forms.Panel()
        Me.obj_Leave_isapproval = New System.Windows.Forms.CheckBox()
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
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkUnit = New System.Windows.Forms.CheckBox()
        Me.chkDepartment = New System.Windows.Forms.CheckBox()
        Me.chkDivision = New System.Windows.Forms.CheckBox()
        Me.chkOffice = New System.Windows.Forms.CheckBox()
        Me.cboUnit = New System.Windows.Forms.ComboBox()
        Me.cboDepartment = New System.Windows.Forms.ComboBox()
        Me.cboDivision = New System.Windows.Forms.ComboBox()
        Me.cboOffice = New System.Windows.Forms.ComboBox()
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvTrnleave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvTrnleavedetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Approval.SuspendLayout()
        CType(Me.DgvTrnOvertimeapproval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PnlDataFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ftabMain.Size = New System.Drawing.Size(747, 536)
        Me.ftabMain.TabIndex = 1
        '
        'ftabMain_Disabled
        '
        Me.ftabMain_Disabled.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Disabled.Name = "ftabMain_Disabled"
        Me.ftabMain_Disabled.Size = New System.Drawing.Size(739, 507)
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
        Me.ftabMain_List.Size = New System.Drawing.Size(739, 507)
        Me.ftabMain_List.TabIndex = 0
        Me.ftabMain_List.Text = "List"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvTrnleave)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvTrnleave
        '
        Me.DgvTrnleave.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTrnleave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvTrnleave.Location = New System.Drawing.Point(0, 0)
        Me.DgvTrnleave.Name = "DgvTrnleave"
        Me.DgvTrnleave.Size = New System.Drawing.Size(704, 296)
        Me.DgvTrnleave.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 465)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(733, 39)
        Me.PnlDfFooter.TabIndex = 2
        '
        'PnlDfSearch
        '
        Me.PnlDfSearch.Controls.Add(Me.chkUnit)
        Me.PnlDfSearch.Controls.Add(Me.chkDepartment)
        Me.PnlDfSearch.Controls.Add(Me.chkDivision)
        Me.PnlDfSearch.Controls.Add(Me.chkOffice)
        Me.PnlDfSearch.Controls.Add(Me.cboUnit)
        Me.PnlDfSearch.Controls.Add(Me.cboDepartment)
        Me.PnlDfSearch.Controls.Add(Me.cboDivision)
        Me.PnlDfSearch.Controls.Add(Me.cboOffice)
        Me.PnlDfSearch.Controls.Add(Me.lnkClear)
        Me.PnlDfSearch.Controls.Add(Me.Label4)
        Me.PnlDfSearch.Controls.Add(Me.chkAdvSearch)
        Me.PnlDfSearch.Controls.Add(Me.lnkBuilder)
        Me.PnlDfSearch.Controls.Add(Me.txtAdvSearch)
        Me.PnlDfSearch.Controls.Add(Me.cboCategories)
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
        Me.lnkClear.Location = New System.Drawing.Point(137, 101)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(31, 13)
        Me.lnkClear.TabIndex = 92
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "Clear"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(263, 12)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "Use semicolone (;) to enter more than one references in textbox"
        '
        'chkAdvSearch
        '
        Me.chkAdvSearch.AutoSize = True
        Me.chkAdvSearch.Location = New System.Drawing.Point(39, 82)
        Me.chkAdvSearch.Name = "chkAdvSearch"
        Me.chkAdvSearch.Size = New System.Drawing.Size(82, 17)
        Me.chkAdvSearch.TabIndex = 90
        Me.chkAdvSearch.Text = "Adv Search"
        Me.chkAdvSearch.UseVisualStyleBackColor = True
        '
        'lnkBuilder
        '
        Me.lnkBuilder.AutoSize = True
        Me.lnkBuilder.Location = New System.Drawing.Point(182, 101)
        Me.lnkBuilder.Name = "lnkBuilder"
        Me.lnkBuilder.Size = New System.Drawing.Size(70, 13)
        Me.lnkBuilder.TabIndex = 89
        Me.lnkBuilder.TabStop = True
        Me.lnkBuilder.Text = "Query Builder"
        '
        'txtAdvSearch
        '
        Me.txtAdvSearch.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAdvSearch.Location = New System.Drawing.Point(140, 80)
        Me.txtAdvSearch.Name = "txtAdvSearch"
        Me.txtAdvSearch.Size = New System.Drawing.Size(159, 20)
        Me.txtAdvSearch.TabIndex = 88
        '
        'cboCategories
        '
        Me.cboCategories.BackColor = System.Drawing.Color.Gainsboro
        Me.cboCategories.FormattingEnabled = True
        Me.cboCategories.Items.AddRange(New Object() {"ID", "NIK", "NAME"})
        Me.cboCategories.Location = New System.Drawing.Point(140, 4)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(159, 21)
        Me.cboCategories.TabIndex = 87
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSearch.Location = New System.Drawing.Point(38, 28)
        Me.txtSearch.Multiline = True
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(261, 33)
        Me.txtSearch.TabIndex = 78
        '
        'chkCategories
        '
        Me.chkCategories.AutoSize = True
        Me.chkCategories.Location = New System.Drawing.Point(41, 8)
        Me.chkCategories.Name = "chkCategories"
        Me.chkCategories.Size = New System.Drawing.Size(76, 17)
        Me.chkCategories.TabIndex = 77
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
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 507)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'ftabDataDetil
        '
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Approval)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 223)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 241)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvTrnleavedetail)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 212)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Detail"
        '
        'DgvTrnleavedetail
        '
        Me.DgvTrnleavedetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTrnleavedetail.Location = New System.Drawing.Point(6, 14)
        Me.DgvTrnleavedetail.Name = "DgvTrnleavedetail"
        Me.DgvTrnleavedetail.Size = New System.Drawing.Size(707, 189)
        Me.DgvTrnleavedetail.TabIndex = 0
        '
        'ftabDataDetil_Approval
        '
        Me.ftabDataDetil_Approval.Controls.Add(Me.DgvTrnOvertimeapproval)
        Me.ftabDataDetil_Approval.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Approval.Name = "ftabDataDetil_Approval"
        Me.ftabDataDetil_Approval.Size = New System.Drawing.Size(719, 212)
        Me.ftabDataDetil_Approval.TabIndex = 1
        Me.ftabDataDetil_Approval.Text = "Approval"
        '
        'DgvTrnOvertimeapproval
        '
        Me.DgvTrnOvertimeapproval.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTrnOvertimeapproval.Location = New System.Drawing.Point(3, 3)
        Me.DgvTrnOvertimeapproval.Name = "DgvTrnOvertimeapproval"
        Me.DgvTrnOvertimeapproval.Size = New System.Drawing.Size(707, 208)
        Me.DgvTrnOvertimeapproval.TabIndex = 1
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Leave_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Leave_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Leave_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Leave_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_createdate)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 212)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Leave_createdate
        '
        Me.obj_Leave_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Leave_createdate.Location = New System.Drawing.Point(221, 43)
        Me.obj_Leave_createdate.Name = "obj_Leave_createdate"
        Me.obj_Leave_createdate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Leave_createdate.TabIndex = 1
        '
        'lbl_Employee_createby
        '
        Me.lbl_Employee_createby.Location = New System.Drawing.Point(84, 17)
        Me.lbl_Employee_createby.Name = "lbl_Employee_createby"
        Me.lbl_Employee_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_createby.TabIndex = 0
        Me.lbl_Employee_createby.Text = "Create by"
        Me.lbl_Employee_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Leave_createby
        '
        Me.obj_Leave_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Leave_createby.Location = New System.Drawing.Point(221, 17)
        Me.obj_Leave_createby.Name = "obj_Leave_createby"
        Me.obj_Leave_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Leave_createby.TabIndex = 1
        '
        'lbl_Employee_modifydate
        '
        Me.lbl_Employee_modifydate.Location = New System.Drawing.Point(84, 95)
        Me.lbl_Employee_modifydate.Name = "lbl_Employee_modifydate"
        Me.lbl_Employee_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_modifydate.TabIndex = 0
        Me.lbl_Employee_modifydate.Text = "Modify date"
        Me.lbl_Employee_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Leave_modifydate
        '
        Me.obj_Leave_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Leave_modifydate.Location = New System.Drawing.Point(221, 95)
        Me.obj_Leave_modifydate.Name = "obj_Leave_modifydate"
        Me.obj_Leave_modifydate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Leave_modifydate.TabIndex = 1
        '
        'lbl_Employee_modifyby
        '
        Me.lbl_Employee_modifyby.Location = New System.Drawing.Point(84, 69)
        Me.lbl_Employee_modifyby.Name = "lbl_Employee_modifyby"
        Me.lbl_Employee_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_modifyby.TabIndex = 0
        Me.lbl_Employee_modifyby.Text = "Modify by"
        Me.lbl_Employee_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Leave_modifyby
        '
        Me.obj_Leave_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Leave_modifyby.Location = New System.Drawing.Point(221, 69)
        Me.obj_Leave_modifyby.Name = "obj_Leave_modifyby"
        Me.obj_Leave_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Leave_modifyby.TabIndex = 1
        '
        'lbl_Employee_createdate
        '
        Me.lbl_Employee_createdate.Location = New System.Drawing.Point(84, 43)
        Me.lbl_Employee_createdate.Name = "lbl_Employee_createdate"
        Me.lbl_Employee_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_createdate.TabIndex = 0
        Me.lbl_Employee_createdate.Text = "Create date"
        Me.lbl_Employee_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_leave_date)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.Obj_cuti_pakai)
        Me.PnlDataMaster.Controls.Add(Me.Label10)
        Me.PnlDataMaster.Controls.Add(Me.obj_sisa_cuti)
        Me.PnlDataMaster.Controls.Add(Me.Label11)
        Me.PnlDataMaster.Controls.Add(Me.GroupBox1)
        Me.PnlDataMaster.Controls.Add(Me.Label6)
        Me.PnlDataMaster.Controls.Add(Me.obj_employee_name)
        Me.PnlDataMaster.Controls.Add(Me.Label5)
        Me.PnlDataMaster.Controls.Add(Me.obj_Leave_total)
        Me.PnlDataMaster.Controls.Add(Me.Label3)
        Me.PnlDataMaster.Controls.Add(Me.obj_Cuti_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_employee_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.Label2)
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_Leave_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_leaveid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.obj_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Unit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Company_id)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 214)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_leave_date
        '
        Me.obj_leave_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_leave_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_leave_date.Location = New System.Drawing.Point(104, 106)
        Me.obj_leave_date.Name = "obj_leave_date"
        Me.obj_leave_date.Size = New System.Drawing.Size(80, 20)
        Me.obj_leave_date.TabIndex = 104
        Me.obj_leave_date.Value = New Date(2011, 7, 11, 0, 0, 0, 0)
        '
        'lbl_Employee_entrydate
        '
        Me.lbl_Employee_entrydate.Location = New System.Drawing.Point(7, 106)
        Me.lbl_Employee_entrydate.Name = "lbl_Employee_entrydate"
        Me.lbl_Employee_entrydate.Size = New System.Drawing.Size(91, 20)
        Me.lbl_Employee_entrydate.TabIndex = 103
        Me.lbl_Employee_entrydate.Text = "Tgl Pengajuan"
        Me.lbl_Employee_entrydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Obj_cuti_pakai
        '
        Me.Obj_cuti_pakai.Enabled = False
        Me.Obj_cuti_pakai.Location = New System.Drawing.Point(394, 175)
        Me.Obj_cuti_pakai.Name = "Obj_cuti_pakai"
        Me.Obj_cuti_pakai.Size = New System.Drawing.Size(140, 20)
        Me.Obj_cuti_pakai.TabIndex = 102
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(306, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 101
        Me.Label10.Text = "Cuti Pakai"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_sisa_cuti
        '
        Me.obj_sisa_cuti.Enabled = False
        Me.obj_sisa_cuti.Location = New System.Drawing.Point(394, 151)
        Me.obj_sisa_cuti.Name = "obj_sisa_cuti"
        Me.obj_sisa_cuti.Size = New System.Drawing.Size(140, 20)
        Me.obj_sisa_cuti.TabIndex = 100
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(329, 154)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 99
        Me.Label11.Text = "Sisa Cuti"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.obj_telp)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.obj_nama_2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.obj_nama_1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(291, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(381, 110)
        Me.GroupBox1.TabIndex = 95
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Serah Terima Pekerjaan"
        '
        'obj_telp
        '
        Me.obj_telp.Location = New System.Drawing.Point(137, 84)
        Me.obj_telp.Name = "obj_telp"
        Me.obj_telp.Size = New System.Drawing.Size(191, 20)
        Me.obj_telp.TabIndex = 100
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "No Telp Karyawan"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_nama_2
        '
        Me.obj_nama_2.Location = New System.Drawing.Point(137, 60)
        Me.obj_nama_2.Name = "obj_nama_2"
        Me.obj_nama_2.Size = New System.Drawing.Size(140, 20)
        Me.obj_nama_2.TabIndex = 98
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "Nama"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_nama_1
        '
        Me.obj_nama_1.Location = New System.Drawing.Point(137, 32)
        Me.obj_nama_1.Name = "obj_nama_1"
        Me.obj_nama_1.Size = New System.Drawing.Size(140, 20)
        Me.obj_nama_1.TabIndex = 96
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 95
        Me.Label7.Text = "Nama"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(7, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "ID Employee"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_employee_name
        '
        Me.obj_employee_name.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_name.Enabled = False
        Me.obj_employee_name.Location = New System.Drawing.Point(104, 83)
        Me.obj_employee_name.Name = "obj_employee_name"
        Me.obj_employee_name.Size = New System.Drawing.Size(158, 20)
        Me.obj_employee_name.TabIndex = 89
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(46, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 20)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Nama"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Leave_total
        '
        Me.obj_Leave_total.Enabled = False
        Me.obj_Leave_total.Location = New System.Drawing.Point(104, 176)
        Me.obj_Leave_total.Name = "obj_Leave_total"
        Me.obj_Leave_total.Size = New System.Drawing.Size(61, 20)
        Me.obj_Leave_total.TabIndex = 87
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "Jenis Cuti"
        '
        'obj_Cuti_id
        '
        Me.obj_Cuti_id.FormattingEnabled = True
        Me.obj_Cuti_id.Location = New System.Drawing.Point(104, 152)
        Me.obj_Cuti_id.Name = "obj_Cuti_id"
        Me.obj_Cuti_id.Size = New System.Drawing.Size(191, 21)
        Me.obj_Cuti_id.TabIndex = 85
        '
        'obj_employee_id
        '
        Me.obj_employee_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_id.Enabled = False
        Me.obj_employee_id.Location = New System.Drawing.Point(104, 40)
        Me.obj_employee_id.Name = "obj_employee_id"
        Me.obj_employee_id.Size = New System.Drawing.Size(118, 20)
        Me.obj_employee_id.TabIndex = 84
        '
        'obj_employee_personalid
        '
        Me.obj_employee_personalid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_personalid.Enabled = False
        Me.obj_employee_personalid.Location = New System.Drawing.Point(104, 61)
        Me.obj_employee_personalid.Name = "obj_employee_personalid"
        Me.obj_employee_personalid.Size = New System.Drawing.Size(126, 20)
        Me.obj_employee_personalid.TabIndex = 83
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(46, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 10)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "NIK"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "Tahun"
        '
        'obj_Leave_id
        '
        Me.obj_Leave_id.FormattingEnabled = True
        Me.obj_Leave_id.Location = New System.Drawing.Point(104, 128)
        Me.obj_Leave_id.Name = "obj_Leave_id"
        Me.obj_Leave_id.Size = New System.Drawing.Size(100, 21)
        Me.obj_Leave_id.TabIndex = 80
        '
        'obj_Employee_leaveid
        '
        Me.obj_Employee_leaveid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_leaveid.Location = New System.Drawing.Point(104, 18)
        Me.obj_Employee_leaveid.Name = "obj_Employee_leaveid"
        Me.obj_Employee_leaveid.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_leaveid.TabIndex = 1
        '
        'lbl_Employee_id
        '
        Me.lbl_Employee_id.Location = New System.Drawing.Point(49, 18)
        Me.lbl_Employee_id.Name = "lbl_Employee_id"
        Me.lbl_Employee_id.Size = New System.Drawing.Size(41, 20)
        Me.lbl_Employee_id.TabIndex = 0
        Me.lbl_Employee_id.Text = "ID"
        Me.lbl_Employee_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_personalid
        '
        Me.lbl_Employee_personalid.Location = New System.Drawing.Point(39, 179)
        Me.lbl_Employee_personalid.Name = "lbl_Employee_personalid"
        Me.lbl_Employee_personalid.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Employee_personalid.TabIndex = 0
        Me.lbl_Employee_personalid.Text = "Total"
        Me.lbl_Employee_personalid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Division_id
        '
        Me.obj_Division_id.BackColor = System.Drawing.Color.Transparent
        Me.obj_Division_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Division_id.Location = New System.Drawing.Point(653, 24)
        Me.obj_Division_id.Name = "obj_Division_id"
        Me.obj_Division_id.Size = New System.Drawing.Size(28, 20)
        Me.obj_Division_id.TabIndex = 1
        '
        'obj_Grade_id
        '
        Me.obj_Grade_id.BackColor = System.Drawing.Color.Transparent
        Me.obj_Grade_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Grade_id.Location = New System.Drawing.Point(653, 103)
        Me.obj_Grade_id.Name = "obj_Grade_id"
        Me.obj_Grade_id.Size = New System.Drawing.Size(28, 20)
        Me.obj_Grade_id.TabIndex = 1
        '
        'obj_Position_id
        '
        Me.obj_Position_id.BackColor = System.Drawing.Color.Transparent
        Me.obj_Position_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Position_id.Location = New System.Drawing.Point(653, 131)
        Me.obj_Position_id.Name = "obj_Position_id"
        Me.obj_Position_id.Size = New System.Drawing.Size(28, 20)
        Me.obj_Position_id.TabIndex = 1
        '
        'obj_Unit_id
        '
        Me.obj_Unit_id.BackColor = System.Drawing.Color.Transparent
        Me.obj_Unit_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Unit_id.Location = New System.Drawing.Point(653, 78)
        Me.obj_Unit_id.Name = "obj_Unit_id"
        Me.obj_Unit_id.Size = New System.Drawing.Size(28, 20)
        Me.obj_Unit_id.TabIndex = 1
        '
        'obj_Office_id
        '
        Me.obj_Office_id.BackColor = System.Drawing.Color.Transparent
        Me.obj_Office_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Office_id.Location = New System.Drawing.Point(253, 142)
        Me.obj_Office_id.Name = "obj_Office_id"
        Me.obj_Office_id.Size = New System.Drawing.Size(29, 20)
        Me.obj_Office_id.TabIndex = 1
        '
        'obj_Department_id
        '
        Me.obj_Department_id.BackColor = System.Drawing.Color.Transparent
        Me.obj_Department_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Department_id.Location = New System.Drawing.Point(653, 50)
        Me.obj_Department_id.Name = "obj_Department_id"
        Me.obj_Department_id.Size = New System.Drawing.Size(28, 20)
        Me.obj_Department_id.TabIndex = 1
        '
        'obj_Company_id
        '
        Me.obj_Company_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Company_id.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.obj_Company_id.Location = New System.Drawing.Point(253, 152)
        Me.obj_Company_id.Name = "obj_Company_id"
        Me.obj_Company_id.Size = New System.Drawing.Size(29, 20)
        Me.obj_Company_id.TabIndex = 1
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Controls.Add(Me.obj_Leave_isapproval)
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 470)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 34)
        Me.PnlDataFooter.TabIndex = 2
        '
        'obj_Leave_isapproval
        '
        Me.obj_Leave_isapproval.AutoSize = True
        Me.obj_Leave_isapproval.Location = New System.Drawing.Point(26, 10)
        Me.obj_Leave_isapproval.Name = "obj_Leave_isapproval"
        Me.obj_Leave_isapproval.Size = New System.Drawing.Size(68, 17)
        Me.obj_Leave_isapproval.TabIndex = 78
        Me.obj_Leave_isapproval.Text = "Approval"
        Me.obj_Leave_isapproval.UseVisualStyleBackColor = True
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
        'chkUnit
        '
        Me.chkUnit.AutoSize = True
        Me.chkUnit.Location = New System.Drawing.Point(427, 86)
        Me.chkUnit.Name = "chkUnit"
        Me.chkUnit.Size = New System.Drawing.Size(45, 17)
        Me.chkUnit.TabIndex = 100
        Me.chkUnit.Text = "Unit"
        Me.chkUnit.UseVisualStyleBackColor = True
        '
        'chkDepartment
        '
        Me.chkDepartment.AutoSize = True
        Me.chkDepartment.Location = New System.Drawing.Point(427, 61)
        Me.chkDepartment.Name = "chkDepartment"
        Me.chkDepartment.Size = New System.Drawing.Size(81, 17)
        Me.chkDepartment.TabIndex = 99
        Me.chkDepartment.Text = "Department"
        Me.chkDepartment.UseVisualStyleBackColor = True
        '
        'chkDivision
        '
        Me.chkDivision.AutoSize = True
        Me.chkDivision.Location = New System.Drawing.Point(427, 36)
        Me.chkDivision.Name = "chkDivision"
        Me.chkDivision.Size = New System.Drawing.Size(63, 17)
        Me.chkDivision.TabIndex = 98
        Me.chkDivision.Text = "Division"
        Me.chkDivision.UseVisualStyleBackColor = True
        '
        'chkOffice
        '
        Me.chkOffice.AutoSize = True
        Me.chkOffice.Location = New System.Drawing.Point(427, 10)
        Me.chkOffice.Name = "chkOffice"
        Me.chkOffice.Size = New System.Drawing.Size(54, 17)
        Me.chkOffice.TabIndex = 97
        Me.chkOffice.Text = "Office"
        Me.chkOffice.UseVisualStyleBackColor = True
        '
        'cboUnit
        '
        Me.cboUnit.BackColor = System.Drawing.Color.Gainsboro
        Me.cboUnit.Enabled = False
        Me.cboUnit.FormattingEnabled = True
        Me.cboUnit.Location = New System.Drawing.Point(519, 83)
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(160, 21)
        Me.cboUnit.TabIndex = 96
        '
        'cboDepartment
        '
        Me.cboDepartment.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDepartment.Enabled = False
        Me.cboDepartment.FormattingEnabled = True
        Me.cboDepartment.Location = New System.Drawing.Point(519, 58)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(160, 21)
        Me.cboDepartment.TabIndex = 95
        '
        'cboDivision
        '
        Me.cboDivision.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDivision.Enabled = False
        Me.cboDivision.FormattingEnabled = True
        Me.cboDivision.Location = New System.Drawing.Point(519, 33)
        Me.cboDivision.Name = "cboDivision"
        Me.cboDivision.Size = New System.Drawing.Size(160, 21)
        Me.cboDivision.TabIndex = 94
        '
        'cboOffice
        '
        Me.cboOffice.BackColor = System.Drawing.Color.Gainsboro
        Me.cboOffice.Enabled = False
        Me.cboOffice.FormattingEnabled = True
        Me.cboOffice.Location = New System.Drawing.Point(519, 8)
        Me.cboOffice.Name = "cboOffice"
        Me.cboOffice.Size = New System.Drawing.Size(160, 21)
        Me.cboOffice.TabIndex = 93
        '
        'uiTrnleave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.bnList)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiTrnleave"
        Me.Size = New System.Drawing.Size(759, 567)
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        Me.Controls.SetChildIndex(Me.bnList, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvTrnleave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvTrnleavedetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Approval.ResumeLayout(False)
        CType(Me.DgvTrnOvertimeapproval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PnlDataFooter.ResumeLayout(False)
        Me.PnlDataFooter.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
