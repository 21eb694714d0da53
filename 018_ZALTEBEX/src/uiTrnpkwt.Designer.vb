<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiTrnpkwt
    Inherits ZALTEBEX.uiBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiTrnpkwt))
        Me.ftabMain = New FlatTabControl.FlatTabControl()
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage()
        Me.ftabMain_List = New System.Windows.Forms.TabPage()
        Me.PnlDfMain = New System.Windows.Forms.Panel()
        Me.DgvTrnpkwt = New System.Windows.Forms.DataGridView()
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
        Me.DgvTrnPkwtdetail = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage()
        Me.obj_pkwt_createdate = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_createby = New System.Windows.Forms.Label()
        Me.obj_pkwt_createby = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_modifydate = New System.Windows.Forms.Label()
        Me.obj_pkwt_modifydate = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_modifyby = New System.Windows.Forms.Label()
        Me.obj_pkwt_modifyby = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_createdate = New System.Windows.Forms.Label()
        Me.PnlDataMaster = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.obj_pkwt_dept = New System.Windows.Forms.ComboBox()
        Me.obj_pkwt_date = New System.Windows.Forms.DateTimePicker()
        Me.obj_pkwt_id = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_id = New System.Windows.Forms.Label()
        Me.lbl_Employee_name = New System.Windows.Forms.Label()
        Me.obj_pkwt_descr = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_personalid = New System.Windows.Forms.Label()
        Me.obj_Division_id = New System.Windows.Forms.Label()
        Me.obj_Grade_id = New System.Windows.Forms.Label()
        Me.obj_Position_id = New System.Windows.Forms.Label()
        Me.obj_Unit_id = New System.Windows.Forms.Label()
        Me.obj_Office_id = New System.Windows.Forms.Label()
        Me.obj_Department_id = New System.Windows.Forms.Label()
        Me.obj_Company_id = New System.Windows.Forms.Label()
        Me.PnlDataFooter = New System.Windows.Forms.Panel()
        Me.chkapproval = New System.Windows.Forms.CheckBox()
        Me.chkclosed = New System.Windows.Forms.CheckBox()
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
        Me.chkDepartment = New System.Windows.Forms.CheckBox()
        Me.cboDepartment = New System.Windows.Forms.ComboBox()
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvTrnpkwt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvTrnPkwtdetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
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
        Me.PnlDfMain.Controls.Add(Me.DgvTrnpkwt)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvTrnpkwt
        '
        Me.DgvTrnpkwt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTrnpkwt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvTrnpkwt.Location = New System.Drawing.Point(0, 0)
        Me.DgvTrnpkwt.Name = "DgvTrnpkwt"
        Me.DgvTrnpkwt.Size = New System.Drawing.Size(704, 296)
        Me.DgvTrnpkwt.TabIndex = 0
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
        Me.PnlDfSearch.Controls.Add(Me.chkDepartment)
        Me.PnlDfSearch.Controls.Add(Me.cboDepartment)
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
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'ftabDataDetil
        '
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 184)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 249)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvTrnPkwtdetail)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 220)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Detail"
        '
        'DgvTrnPkwtdetail
        '
        Me.DgvTrnPkwtdetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTrnPkwtdetail.Location = New System.Drawing.Point(6, 6)
        Me.DgvTrnPkwtdetail.Name = "DgvTrnPkwtdetail"
        Me.DgvTrnPkwtdetail.Size = New System.Drawing.Size(707, 208)
        Me.DgvTrnPkwtdetail.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_pkwt_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_pkwt_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_pkwt_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_pkwt_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Employee_createdate)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 220)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_pkwt_createdate
        '
        Me.obj_pkwt_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_pkwt_createdate.Location = New System.Drawing.Point(221, 18)
        Me.obj_pkwt_createdate.Name = "obj_pkwt_createdate"
        Me.obj_pkwt_createdate.Size = New System.Drawing.Size(100, 20)
        Me.obj_pkwt_createdate.TabIndex = 1
        '
        'lbl_Employee_createby
        '
        Me.lbl_Employee_createby.Location = New System.Drawing.Point(84, 96)
        Me.lbl_Employee_createby.Name = "lbl_Employee_createby"
        Me.lbl_Employee_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_createby.TabIndex = 0
        Me.lbl_Employee_createby.Text = "Create by"
        Me.lbl_Employee_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_pkwt_createby
        '
        Me.obj_pkwt_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_pkwt_createby.Location = New System.Drawing.Point(221, 96)
        Me.obj_pkwt_createby.Name = "obj_pkwt_createby"
        Me.obj_pkwt_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_pkwt_createby.TabIndex = 1
        '
        'lbl_Employee_modifydate
        '
        Me.lbl_Employee_modifydate.Location = New System.Drawing.Point(84, 70)
        Me.lbl_Employee_modifydate.Name = "lbl_Employee_modifydate"
        Me.lbl_Employee_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_modifydate.TabIndex = 0
        Me.lbl_Employee_modifydate.Text = "Modify date"
        Me.lbl_Employee_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_pkwt_modifydate
        '
        Me.obj_pkwt_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_pkwt_modifydate.Location = New System.Drawing.Point(221, 70)
        Me.obj_pkwt_modifydate.Name = "obj_pkwt_modifydate"
        Me.obj_pkwt_modifydate.Size = New System.Drawing.Size(100, 20)
        Me.obj_pkwt_modifydate.TabIndex = 1
        '
        'lbl_Employee_modifyby
        '
        Me.lbl_Employee_modifyby.Location = New System.Drawing.Point(84, 44)
        Me.lbl_Employee_modifyby.Name = "lbl_Employee_modifyby"
        Me.lbl_Employee_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_modifyby.TabIndex = 0
        Me.lbl_Employee_modifyby.Text = "Modify by"
        Me.lbl_Employee_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_pkwt_modifyby
        '
        Me.obj_pkwt_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_pkwt_modifyby.Location = New System.Drawing.Point(221, 44)
        Me.obj_pkwt_modifyby.Name = "obj_pkwt_modifyby"
        Me.obj_pkwt_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_pkwt_modifyby.TabIndex = 1
        '
        'lbl_Employee_createdate
        '
        Me.lbl_Employee_createdate.Location = New System.Drawing.Point(84, 18)
        Me.lbl_Employee_createdate.Name = "lbl_Employee_createdate"
        Me.lbl_Employee_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_createdate.TabIndex = 0
        Me.lbl_Employee_createdate.Text = "Create date"
        Me.lbl_Employee_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_pkwt_dept)
        Me.PnlDataMaster.Controls.Add(Me.obj_pkwt_date)
        Me.PnlDataMaster.Controls.Add(Me.obj_pkwt_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_pkwt_descr)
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
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 175)
        Me.PnlDataMaster.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(118, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "Dept"
        '
        'obj_pkwt_dept
        '
        Me.obj_pkwt_dept.FormattingEnabled = True
        Me.obj_pkwt_dept.Location = New System.Drawing.Point(160, 70)
        Me.obj_pkwt_dept.Name = "obj_pkwt_dept"
        Me.obj_pkwt_dept.Size = New System.Drawing.Size(178, 21)
        Me.obj_pkwt_dept.TabIndex = 80
        '
        'obj_pkwt_date
        '
        Me.obj_pkwt_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_pkwt_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_pkwt_date.Location = New System.Drawing.Point(160, 38)
        Me.obj_pkwt_date.Name = "obj_pkwt_date"
        Me.obj_pkwt_date.Size = New System.Drawing.Size(128, 20)
        Me.obj_pkwt_date.TabIndex = 17
        '
        'obj_pkwt_id
        '
        Me.obj_pkwt_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_pkwt_id.Location = New System.Drawing.Point(160, 12)
        Me.obj_pkwt_id.Name = "obj_pkwt_id"
        Me.obj_pkwt_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_pkwt_id.TabIndex = 1
        '
        'lbl_Employee_id
        '
        Me.lbl_Employee_id.Location = New System.Drawing.Point(23, 12)
        Me.lbl_Employee_id.Name = "lbl_Employee_id"
        Me.lbl_Employee_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_id.TabIndex = 0
        Me.lbl_Employee_id.Text = "ID"
        Me.lbl_Employee_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_name
        '
        Me.lbl_Employee_name.Location = New System.Drawing.Point(23, 38)
        Me.lbl_Employee_name.Name = "lbl_Employee_name"
        Me.lbl_Employee_name.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_name.TabIndex = 0
        Me.lbl_Employee_name.Text = "Date"
        Me.lbl_Employee_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_pkwt_descr
        '
        Me.obj_pkwt_descr.BackColor = System.Drawing.Color.White
        Me.obj_pkwt_descr.Location = New System.Drawing.Point(160, 97)
        Me.obj_pkwt_descr.Multiline = True
        Me.obj_pkwt_descr.Name = "obj_pkwt_descr"
        Me.obj_pkwt_descr.Size = New System.Drawing.Size(259, 75)
        Me.obj_pkwt_descr.TabIndex = 1
        '
        'lbl_Employee_personalid
        '
        Me.lbl_Employee_personalid.Location = New System.Drawing.Point(23, 110)
        Me.lbl_Employee_personalid.Name = "lbl_Employee_personalid"
        Me.lbl_Employee_personalid.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_personalid.TabIndex = 0
        Me.lbl_Employee_personalid.Text = "Descr"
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
        Me.obj_Office_id.Location = New System.Drawing.Point(309, 142)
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
        Me.obj_Company_id.Location = New System.Drawing.Point(309, 116)
        Me.obj_Company_id.Name = "obj_Company_id"
        Me.obj_Company_id.Size = New System.Drawing.Size(29, 20)
        Me.obj_Company_id.TabIndex = 1
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Controls.Add(Me.chkapproval)
        Me.PnlDataFooter.Controls.Add(Me.chkclosed)
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 439)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 46)
        Me.PnlDataFooter.TabIndex = 2
        '
        'chkapproval
        '
        Me.chkapproval.AutoSize = True
        Me.chkapproval.Location = New System.Drawing.Point(26, 15)
        Me.chkapproval.Name = "chkapproval"
        Me.chkapproval.Size = New System.Drawing.Size(68, 17)
        Me.chkapproval.TabIndex = 78
        Me.chkapproval.Text = "Approval"
        Me.chkapproval.UseVisualStyleBackColor = True
        '
        'chkclosed
        '
        Me.chkclosed.AutoSize = True
        Me.chkclosed.Location = New System.Drawing.Point(131, 15)
        Me.chkclosed.Name = "chkclosed"
        Me.chkclosed.Size = New System.Drawing.Size(58, 17)
        Me.chkclosed.TabIndex = 79
        Me.chkclosed.Text = "Closed"
        Me.chkclosed.UseVisualStyleBackColor = True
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
        'chkDepartment
        '
        Me.chkDepartment.AutoSize = True
        Me.chkDepartment.Location = New System.Drawing.Point(367, 9)
        Me.chkDepartment.Name = "chkDepartment"
        Me.chkDepartment.Size = New System.Drawing.Size(81, 17)
        Me.chkDepartment.TabIndex = 94
        Me.chkDepartment.Text = "Department"
        Me.chkDepartment.UseVisualStyleBackColor = True
        '
        'cboDepartment
        '
        Me.cboDepartment.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDepartment.Enabled = False
        Me.cboDepartment.FormattingEnabled = True
        Me.cboDepartment.Location = New System.Drawing.Point(459, 6)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(160, 21)
        Me.cboDepartment.TabIndex = 93
        '
        'uiTrnpkwt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.bnList)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiTrnpkwt"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        Me.Controls.SetChildIndex(Me.bnList, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvTrnpkwt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvTrnPkwtdetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.PnlDataFooter.ResumeLayout(False)
        Me.PnlDataFooter.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents ftabMain_List As System.Windows.Forms.TabPage
    Friend WithEvents ftabMain_Data As System.Windows.Forms.TabPage
    Friend WithEvents PnlDfSearch As System.Windows.Forms.Panel
    Friend WithEvents PnlDfMain As System.Windows.Forms.Panel
    Friend WithEvents PnlDfFooter As System.Windows.Forms.Panel
    Friend WithEvents PnlDataMaster As System.Windows.Forms.Panel
    Friend WithEvents PnlDataFooter As System.Windows.Forms.Panel
    Friend WithEvents ftabDataDetil As FlatTabControl.FlatTabControl
    Friend WithEvents ftabDataDetil_Detil As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents DgvTrnPkwtdetail As System.Windows.Forms.DataGridView
    Friend WithEvents DgvTrnpkwt As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Employee_id As System.Windows.Forms.Label
    Friend WithEvents obj_pkwt_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_name As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_personalid As System.Windows.Forms.Label
    Friend WithEvents obj_pkwt_descr As System.Windows.Forms.TextBox
    Friend WithEvents obj_Division_id As System.Windows.Forms.Label
    Friend WithEvents obj_Department_id As System.Windows.Forms.Label
    Friend WithEvents obj_Unit_id As System.Windows.Forms.Label
    Friend WithEvents obj_Grade_id As System.Windows.Forms.Label
    Friend WithEvents obj_Position_id As System.Windows.Forms.Label
    Friend WithEvents obj_Office_id As System.Windows.Forms.Label
    Friend WithEvents obj_Company_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_createdate As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_pkwt_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_pkwt_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_createby As System.Windows.Forms.Label
    Friend WithEvents obj_pkwt_createby As System.Windows.Forms.TextBox
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents bnList As System.Windows.Forms.BindingNavigator
    Friend WithEvents bntotalPages As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnpage As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lbof As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbrow As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnrow As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lnkClear As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkAdvSearch As System.Windows.Forms.CheckBox
    Friend WithEvents lnkBuilder As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAdvSearch As System.Windows.Forms.TextBox
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents chkCategories As System.Windows.Forms.CheckBox
    Friend WithEvents obj_pkwt_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkclosed As System.Windows.Forms.CheckBox
    Friend WithEvents chkapproval As System.Windows.Forms.CheckBox
    Friend WithEvents ftabMain_Disabled As System.Windows.Forms.TabPage
    Friend WithEvents obj_pkwt_dept As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents obj_pkwt_createdate As System.Windows.Forms.TextBox
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
End Class
