<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstPkwt
    Inherits uiBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstPkwt))
        Me.ftabMain = New FlatTabControl.FlatTabControl()
        Me.ftabMain_List = New System.Windows.Forms.TabPage()
        Me.PnlDfMain = New System.Windows.Forms.Panel()
        Me.DgvMstPkwt = New System.Windows.Forms.DataGridView()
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
        Me.chkUnit = New System.Windows.Forms.CheckBox()
        Me.chkDepartment = New System.Windows.Forms.CheckBox()
        Me.chkDivision = New System.Windows.Forms.CheckBox()
        Me.chkOffice = New System.Windows.Forms.CheckBox()
        Me.cboUnit = New System.Windows.Forms.ComboBox()
        Me.cboDepartment = New System.Windows.Forms.ComboBox()
        Me.cboDivision = New System.Windows.Forms.ComboBox()
        Me.cboOffice = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cboCategories = New System.Windows.Forms.ComboBox()
        Me.chkCategories = New System.Windows.Forms.CheckBox()
        Me.lnkQueryBuilder = New System.Windows.Forms.LinkLabel()
        Me.txtAdvSearch = New System.Windows.Forms.TextBox()
        Me.lnkClear = New System.Windows.Forms.LinkLabel()
        Me.chkAdvSearch = New System.Windows.Forms.CheckBox()
        Me.txtSearchID = New System.Windows.Forms.TextBox()
        Me.chkSearchID = New System.Windows.Forms.CheckBox()
        Me.cboSearchCompany = New System.Windows.Forms.ComboBox()
        Me.chkSearchCompany = New System.Windows.Forms.CheckBox()
        Me.ftabMain_Data = New System.Windows.Forms.TabPage()
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl()
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage()
        Me.obj_Employee_modifydate = New System.Windows.Forms.TextBox()
        Me.lbl_Pkp_modifydate = New System.Windows.Forms.Label()
        Me.lbl_Pkp_modifyby = New System.Windows.Forms.Label()
        Me.obj_Employee_modifyby = New System.Windows.Forms.TextBox()
        Me.lbl_Pkp_createdate = New System.Windows.Forms.Label()
        Me.obj_Employee_createdate = New System.Windows.Forms.TextBox()
        Me.lbl_Pkp_createby = New System.Windows.Forms.Label()
        Me.obj_Employee_createby = New System.Windows.Forms.TextBox()
        Me.PnlDataMaster = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Obj_unit = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Obj_dept = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.obj_pkwt_name = New System.Windows.Forms.TextBox()
        Me.obj_Tipe_mail = New System.Windows.Forms.TextBox()
        Me.obj_Employee_periode2 = New System.Windows.Forms.DateTimePicker()
        Me.obj_Employee_periode1 = New System.Windows.Forms.DateTimePicker()
        Me.obj_Employee_id = New System.Windows.Forms.TextBox()
        Me.lbl_Pkp_id = New System.Windows.Forms.Label()
        Me.obj_Employee_personalid = New System.Windows.Forms.TextBox()
        Me.lbl_Pkp_name = New System.Windows.Forms.Label()
        Me.lbl_Pkwt_Name = New System.Windows.Forms.Label()
        Me.obj_Pkwt_Division = New System.Windows.Forms.TextBox()
        Me.lbl_Pkp_min = New System.Windows.Forms.Label()
        Me.PnlDataFooter = New System.Windows.Forms.Panel()
        Me.obj_Company_id = New System.Windows.Forms.TextBox()
        Me.lbl_Company_id = New System.Windows.Forms.Label()
        Me.DgvMstPkpdetail = New System.Windows.Forms.DataGridView()
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ftabMain, System.Windows.Forms.Control).SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstPkwt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        CType(Me.ftabDataDetil, System.Windows.Forms.Control).SuspendLayout()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        CType(Me.DgvMstPkpdetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ftabMain
        '
        Me.ftabMain.Controls.Add(Me.ftabMain_List)
        Me.ftabMain.Controls.Add(Me.ftabMain_Data)
        Me.ftabMain.Location = New System.Drawing.Point(3, 28)
        Me.ftabMain.myBackColor = System.Drawing.Color.White
        Me.ftabMain.Name = "ftabMain"
        Me.ftabMain.SelectedIndex = 0
        Me.ftabMain.Size = New System.Drawing.Size(747, 555)
        Me.ftabMain.TabIndex = 1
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
        Me.ftabMain_List.Size = New System.Drawing.Size(739, 526)
        Me.ftabMain_List.TabIndex = 0
        Me.ftabMain_List.Text = "List"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvMstPkwt)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 182)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstPkwt
        '
        Me.DgvMstPkwt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstPkwt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstPkwt.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstPkwt.Name = "DgvMstPkwt"
        Me.DgvMstPkwt.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstPkwt.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Controls.Add(Me.bnList)
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 492)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(733, 31)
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
        Me.PnlDfSearch.Controls.Add(Me.chkUnit)
        Me.PnlDfSearch.Controls.Add(Me.chkDepartment)
        Me.PnlDfSearch.Controls.Add(Me.chkDivision)
        Me.PnlDfSearch.Controls.Add(Me.chkOffice)
        Me.PnlDfSearch.Controls.Add(Me.cboUnit)
        Me.PnlDfSearch.Controls.Add(Me.cboDepartment)
        Me.PnlDfSearch.Controls.Add(Me.cboDivision)
        Me.PnlDfSearch.Controls.Add(Me.cboOffice)
        Me.PnlDfSearch.Controls.Add(Me.Label5)
        Me.PnlDfSearch.Controls.Add(Me.txtSearch)
        Me.PnlDfSearch.Controls.Add(Me.cboCategories)
        Me.PnlDfSearch.Controls.Add(Me.chkCategories)
        Me.PnlDfSearch.Controls.Add(Me.lnkQueryBuilder)
        Me.PnlDfSearch.Controls.Add(Me.txtAdvSearch)
        Me.PnlDfSearch.Controls.Add(Me.lnkClear)
        Me.PnlDfSearch.Controls.Add(Me.chkAdvSearch)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchID)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchID)
        Me.PnlDfSearch.Controls.Add(Me.cboSearchCompany)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchCompany)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 173)
        Me.PnlDfSearch.TabIndex = 0
        '
        'chkUnit
        '
        Me.chkUnit.AutoSize = True
        Me.chkUnit.Location = New System.Drawing.Point(387, 113)
        Me.chkUnit.Name = "chkUnit"
        Me.chkUnit.Size = New System.Drawing.Size(45, 17)
        Me.chkUnit.TabIndex = 153
        Me.chkUnit.Text = "Unit"
        Me.chkUnit.UseVisualStyleBackColor = True
        '
        'chkDepartment
        '
        Me.chkDepartment.AutoSize = True
        Me.chkDepartment.Location = New System.Drawing.Point(387, 89)
        Me.chkDepartment.Name = "chkDepartment"
        Me.chkDepartment.Size = New System.Drawing.Size(81, 17)
        Me.chkDepartment.TabIndex = 152
        Me.chkDepartment.Text = "Department"
        Me.chkDepartment.UseVisualStyleBackColor = True
        '
        'chkDivision
        '
        Me.chkDivision.AutoSize = True
        Me.chkDivision.Location = New System.Drawing.Point(387, 66)
        Me.chkDivision.Name = "chkDivision"
        Me.chkDivision.Size = New System.Drawing.Size(63, 17)
        Me.chkDivision.TabIndex = 151
        Me.chkDivision.Text = "Division"
        Me.chkDivision.UseVisualStyleBackColor = True
        '
        'chkOffice
        '
        Me.chkOffice.AutoSize = True
        Me.chkOffice.Location = New System.Drawing.Point(387, 43)
        Me.chkOffice.Name = "chkOffice"
        Me.chkOffice.Size = New System.Drawing.Size(54, 17)
        Me.chkOffice.TabIndex = 150
        Me.chkOffice.Text = "Office"
        Me.chkOffice.UseVisualStyleBackColor = True
        '
        'cboUnit
        '
        Me.cboUnit.BackColor = System.Drawing.Color.Gainsboro
        Me.cboUnit.Enabled = False
        Me.cboUnit.FormattingEnabled = True
        Me.cboUnit.Location = New System.Drawing.Point(479, 110)
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(160, 21)
        Me.cboUnit.TabIndex = 149
        '
        'cboDepartment
        '
        Me.cboDepartment.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDepartment.Enabled = False
        Me.cboDepartment.FormattingEnabled = True
        Me.cboDepartment.Location = New System.Drawing.Point(479, 86)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(160, 21)
        Me.cboDepartment.TabIndex = 148
        '
        'cboDivision
        '
        Me.cboDivision.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDivision.Enabled = False
        Me.cboDivision.FormattingEnabled = True
        Me.cboDivision.Location = New System.Drawing.Point(479, 63)
        Me.cboDivision.Name = "cboDivision"
        Me.cboDivision.Size = New System.Drawing.Size(160, 21)
        Me.cboDivision.TabIndex = 147
        '
        'cboOffice
        '
        Me.cboOffice.BackColor = System.Drawing.Color.Gainsboro
        Me.cboOffice.Enabled = False
        Me.cboOffice.FormattingEnabled = True
        Me.cboOffice.Location = New System.Drawing.Point(479, 41)
        Me.cboOffice.Name = "cboOffice"
        Me.cboOffice.Size = New System.Drawing.Size(160, 21)
        Me.cboOffice.TabIndex = 146
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(90, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(263, 12)
        Me.Label5.TabIndex = 145
        Me.Label5.Text = "Use semicolone (;) to enter more than one references in textbox"
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.Gainsboro
        Me.txtSearch.Location = New System.Drawing.Point(89, 37)
        Me.txtSearch.Multiline = True
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(259, 33)
        Me.txtSearch.TabIndex = 144
        '
        'cboCategories
        '
        Me.cboCategories.BackColor = System.Drawing.Color.White
        Me.cboCategories.FormattingEnabled = True
        Me.cboCategories.Items.AddRange(New Object() {"ID", "NAME", "DESCRIPTION"})
        Me.cboCategories.Location = New System.Drawing.Point(90, 10)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(177, 21)
        Me.cboCategories.TabIndex = 143
        '
        'chkCategories
        '
        Me.chkCategories.AutoSize = True
        Me.chkCategories.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkCategories.Location = New System.Drawing.Point(14, 12)
        Me.chkCategories.Name = "chkCategories"
        Me.chkCategories.Size = New System.Drawing.Size(76, 17)
        Me.chkCategories.TabIndex = 142
        Me.chkCategories.Text = "Categories"
        Me.chkCategories.UseVisualStyleBackColor = True
        '
        'lnkQueryBuilder
        '
        Me.lnkQueryBuilder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkQueryBuilder.AutoSize = True
        Me.lnkQueryBuilder.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkQueryBuilder.Location = New System.Drawing.Point(227, 152)
        Me.lnkQueryBuilder.Name = "lnkQueryBuilder"
        Me.lnkQueryBuilder.Size = New System.Drawing.Size(70, 13)
        Me.lnkQueryBuilder.TabIndex = 117
        Me.lnkQueryBuilder.TabStop = True
        Me.lnkQueryBuilder.Text = "Query Builder"
        Me.lnkQueryBuilder.Visible = False
        '
        'txtAdvSearch
        '
        Me.txtAdvSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdvSearch.Location = New System.Drawing.Point(97, 130)
        Me.txtAdvSearch.Name = "txtAdvSearch"
        Me.txtAdvSearch.Size = New System.Drawing.Size(261, 20)
        Me.txtAdvSearch.TabIndex = 115
        Me.txtAdvSearch.Visible = False
        '
        'lnkClear
        '
        Me.lnkClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkClear.AutoSize = True
        Me.lnkClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkClear.Location = New System.Drawing.Point(187, 152)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(31, 13)
        Me.lnkClear.TabIndex = 116
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "Clear"
        Me.lnkClear.Visible = False
        '
        'chkAdvSearch
        '
        Me.chkAdvSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAdvSearch.AutoSize = True
        Me.chkAdvSearch.Location = New System.Drawing.Point(12, 130)
        Me.chkAdvSearch.Name = "chkAdvSearch"
        Me.chkAdvSearch.Size = New System.Drawing.Size(79, 17)
        Me.chkAdvSearch.TabIndex = 114
        Me.chkAdvSearch.Text = "Adv.Seach"
        Me.chkAdvSearch.UseVisualStyleBackColor = True
        Me.chkAdvSearch.Visible = False
        '
        'txtSearchID
        '
        Me.txtSearchID.Location = New System.Drawing.Point(90, 93)
        Me.txtSearchID.Multiline = True
        Me.txtSearchID.Name = "txtSearchID"
        Me.txtSearchID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSearchID.Size = New System.Drawing.Size(261, 33)
        Me.txtSearchID.TabIndex = 113
        '
        'chkSearchID
        '
        Me.chkSearchID.AutoSize = True
        Me.chkSearchID.Location = New System.Drawing.Point(14, 92)
        Me.chkSearchID.Name = "chkSearchID"
        Me.chkSearchID.Size = New System.Drawing.Size(48, 17)
        Me.chkSearchID.TabIndex = 112
        Me.chkSearchID.Text = "ID(s)"
        Me.chkSearchID.UseVisualStyleBackColor = True
        Me.chkSearchID.Visible = False
        '
        'cboSearchCompany
        '
        Me.cboSearchCompany.FormattingEnabled = True
        Me.cboSearchCompany.Location = New System.Drawing.Point(364, 12)
        Me.cboSearchCompany.Name = "cboSearchCompany"
        Me.cboSearchCompany.Size = New System.Drawing.Size(89, 21)
        Me.cboSearchCompany.TabIndex = 1
        Me.cboSearchCompany.Visible = False
        '
        'chkSearchCompany
        '
        Me.chkSearchCompany.AutoSize = True
        Me.chkSearchCompany.Location = New System.Drawing.Point(288, 12)
        Me.chkSearchCompany.Name = "chkSearchCompany"
        Me.chkSearchCompany.Size = New System.Drawing.Size(70, 17)
        Me.chkSearchCompany.TabIndex = 0
        Me.chkSearchCompany.Text = "Company"
        Me.chkSearchCompany.UseVisualStyleBackColor = True
        Me.chkSearchCompany.Visible = False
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
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 526)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'ftabDataDetil
        '
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 216)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 182)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Pkp_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Pkp_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Pkp_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Pkp_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Employee_createby)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Employee_modifydate
        '
        Me.obj_Employee_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_modifydate.Location = New System.Drawing.Point(166, 106)
        Me.obj_Employee_modifydate.Name = "obj_Employee_modifydate"
        Me.obj_Employee_modifydate.ReadOnly = True
        Me.obj_Employee_modifydate.Size = New System.Drawing.Size(125, 20)
        Me.obj_Employee_modifydate.TabIndex = 10
        '
        'lbl_Pkp_modifydate
        '
        Me.lbl_Pkp_modifydate.Location = New System.Drawing.Point(29, 109)
        Me.lbl_Pkp_modifydate.Name = "lbl_Pkp_modifydate"
        Me.lbl_Pkp_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Pkp_modifydate.TabIndex = 0
        Me.lbl_Pkp_modifydate.Text = "Modify date"
        Me.lbl_Pkp_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Pkp_modifyby
        '
        Me.lbl_Pkp_modifyby.Location = New System.Drawing.Point(29, 83)
        Me.lbl_Pkp_modifyby.Name = "lbl_Pkp_modifyby"
        Me.lbl_Pkp_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Pkp_modifyby.TabIndex = 0
        Me.lbl_Pkp_modifyby.Text = "Modify by"
        Me.lbl_Pkp_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_modifyby
        '
        Me.obj_Employee_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_modifyby.Location = New System.Drawing.Point(166, 80)
        Me.obj_Employee_modifyby.Name = "obj_Employee_modifyby"
        Me.obj_Employee_modifyby.ReadOnly = True
        Me.obj_Employee_modifyby.Size = New System.Drawing.Size(125, 20)
        Me.obj_Employee_modifyby.TabIndex = 9
        '
        'lbl_Pkp_createdate
        '
        Me.lbl_Pkp_createdate.Location = New System.Drawing.Point(29, 57)
        Me.lbl_Pkp_createdate.Name = "lbl_Pkp_createdate"
        Me.lbl_Pkp_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Pkp_createdate.TabIndex = 0
        Me.lbl_Pkp_createdate.Text = "Create date"
        Me.lbl_Pkp_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_createdate
        '
        Me.obj_Employee_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_createdate.Location = New System.Drawing.Point(166, 54)
        Me.obj_Employee_createdate.Name = "obj_Employee_createdate"
        Me.obj_Employee_createdate.ReadOnly = True
        Me.obj_Employee_createdate.Size = New System.Drawing.Size(125, 20)
        Me.obj_Employee_createdate.TabIndex = 8
        '
        'lbl_Pkp_createby
        '
        Me.lbl_Pkp_createby.Location = New System.Drawing.Point(29, 28)
        Me.lbl_Pkp_createby.Name = "lbl_Pkp_createby"
        Me.lbl_Pkp_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Pkp_createby.TabIndex = 0
        Me.lbl_Pkp_createby.Text = "Create by"
        Me.lbl_Pkp_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_createby
        '
        Me.obj_Employee_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_createby.Location = New System.Drawing.Point(166, 28)
        Me.obj_Employee_createby.Name = "obj_Employee_createby"
        Me.obj_Employee_createby.ReadOnly = True
        Me.obj_Employee_createby.Size = New System.Drawing.Size(125, 20)
        Me.obj_Employee_createby.TabIndex = 7
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.Label4)
        Me.PnlDataMaster.Controls.Add(Me.Label3)
        Me.PnlDataMaster.Controls.Add(Me.Obj_unit)
        Me.PnlDataMaster.Controls.Add(Me.Label2)
        Me.PnlDataMaster.Controls.Add(Me.Obj_dept)
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_pkwt_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Tipe_mail)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_periode2)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_periode1)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkwt_Name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Pkwt_Division)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_min)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(194, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "s/d"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Periode"
        '
        'Obj_unit
        '
        Me.Obj_unit.Location = New System.Drawing.Point(434, 76)
        Me.Obj_unit.Name = "Obj_unit"
        Me.Obj_unit.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Obj_unit.Size = New System.Drawing.Size(138, 20)
        Me.Obj_unit.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(321, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Unit"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Obj_dept
        '
        Me.Obj_dept.Location = New System.Drawing.Point(434, 51)
        Me.Obj_dept.Name = "Obj_dept"
        Me.Obj_dept.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Obj_dept.Size = New System.Drawing.Size(138, 20)
        Me.Obj_dept.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(321, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Department"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_pkwt_name
        '
        Me.obj_pkwt_name.Location = New System.Drawing.Point(84, 76)
        Me.obj_pkwt_name.Name = "obj_pkwt_name"
        Me.obj_pkwt_name.Size = New System.Drawing.Size(166, 20)
        Me.obj_pkwt_name.TabIndex = 7
        '
        'obj_Tipe_mail
        '
        Me.obj_Tipe_mail.Location = New System.Drawing.Point(434, 105)
        Me.obj_Tipe_mail.Name = "obj_Tipe_mail"
        Me.obj_Tipe_mail.Size = New System.Drawing.Size(35, 20)
        Me.obj_Tipe_mail.TabIndex = 6
        '
        'obj_Employee_periode2
        '
        Me.obj_Employee_periode2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.obj_Employee_periode2.Location = New System.Drawing.Point(236, 102)
        Me.obj_Employee_periode2.Name = "obj_Employee_periode2"
        Me.obj_Employee_periode2.Size = New System.Drawing.Size(95, 20)
        Me.obj_Employee_periode2.TabIndex = 5
        '
        'obj_Employee_periode1
        '
        Me.obj_Employee_periode1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.obj_Employee_periode1.Location = New System.Drawing.Point(84, 102)
        Me.obj_Employee_periode1.Name = "obj_Employee_periode1"
        Me.obj_Employee_periode1.Size = New System.Drawing.Size(95, 20)
        Me.obj_Employee_periode1.TabIndex = 4
        '
        'obj_Employee_id
        '
        Me.obj_Employee_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_id.Location = New System.Drawing.Point(82, 27)
        Me.obj_Employee_id.Name = "obj_Employee_id"
        Me.obj_Employee_id.Size = New System.Drawing.Size(101, 20)
        Me.obj_Employee_id.TabIndex = 0
        '
        'lbl_Pkp_id
        '
        Me.lbl_Pkp_id.Location = New System.Drawing.Point(7, 27)
        Me.lbl_Pkp_id.Name = "lbl_Pkp_id"
        Me.lbl_Pkp_id.Size = New System.Drawing.Size(39, 20)
        Me.lbl_Pkp_id.TabIndex = 0
        Me.lbl_Pkp_id.Text = "ID"
        Me.lbl_Pkp_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_personalid
        '
        Me.obj_Employee_personalid.Location = New System.Drawing.Point(83, 52)
        Me.obj_Employee_personalid.Name = "obj_Employee_personalid"
        Me.obj_Employee_personalid.Size = New System.Drawing.Size(150, 20)
        Me.obj_Employee_personalid.TabIndex = 1
        '
        'lbl_Pkp_name
        '
        Me.lbl_Pkp_name.Location = New System.Drawing.Point(13, 52)
        Me.lbl_Pkp_name.Name = "lbl_Pkp_name"
        Me.lbl_Pkp_name.Size = New System.Drawing.Size(38, 20)
        Me.lbl_Pkp_name.TabIndex = 0
        Me.lbl_Pkp_name.Text = "Nik"
        Me.lbl_Pkp_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Pkwt_Name
        '
        Me.lbl_Pkwt_Name.Location = New System.Drawing.Point(11, 75)
        Me.lbl_Pkwt_Name.Name = "lbl_Pkwt_Name"
        Me.lbl_Pkwt_Name.Size = New System.Drawing.Size(52, 22)
        Me.lbl_Pkwt_Name.TabIndex = 0
        Me.lbl_Pkwt_Name.Text = "Name"
        Me.lbl_Pkwt_Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Pkwt_Division
        '
        Me.obj_Pkwt_Division.Location = New System.Drawing.Point(433, 26)
        Me.obj_Pkwt_Division.Name = "obj_Pkwt_Division"
        Me.obj_Pkwt_Division.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Pkwt_Division.Size = New System.Drawing.Size(138, 20)
        Me.obj_Pkwt_Division.TabIndex = 3
        '
        'lbl_Pkp_min
        '
        Me.lbl_Pkp_min.Location = New System.Drawing.Point(320, 26)
        Me.lbl_Pkp_min.Name = "lbl_Pkp_min"
        Me.lbl_Pkp_min.Size = New System.Drawing.Size(70, 20)
        Me.lbl_Pkp_min.TabIndex = 0
        Me.lbl_Pkp_min.Text = "Division"
        Me.lbl_Pkp_min.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 442)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'obj_Company_id
        '
        Me.obj_Company_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Company_id.Location = New System.Drawing.Point(195, 123)
        Me.obj_Company_id.Name = "obj_Company_id"
        Me.obj_Company_id.Size = New System.Drawing.Size(125, 20)
        Me.obj_Company_id.TabIndex = 1
        Me.obj_Company_id.Visible = False
        '
        'lbl_Company_id
        '
        Me.lbl_Company_id.Location = New System.Drawing.Point(58, 123)
        Me.lbl_Company_id.Name = "lbl_Company_id"
        Me.lbl_Company_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Company_id.TabIndex = 0
        Me.lbl_Company_id.Text = "Company ID"
        Me.lbl_Company_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Company_id.Visible = False
        '
        'DgvMstPkpdetail
        '
        Me.DgvMstPkpdetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstPkpdetail.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstPkpdetail.Name = "DgvMstPkpdetail"
        Me.DgvMstPkpdetail.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstPkpdetail.TabIndex = 0
        '
        'uiMstPkwt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstPkwt"
        Me.Size = New System.Drawing.Size(753, 586)
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ftabMain, System.Windows.Forms.Control).ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstPkwt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfFooter.ResumeLayout(False)
        Me.PnlDfFooter.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        CType(Me.ftabDataDetil, System.Windows.Forms.Control).ResumeLayout(False)
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        CType(Me.DgvMstPkpdetail, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstPkpdetail As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstPkwt As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchCompany As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchCompany As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Pkp_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Company_id As System.Windows.Forms.Label
    Friend WithEvents obj_Company_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_name As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_personalid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkwt_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_Pkp_min As System.Windows.Forms.Label
    Friend WithEvents obj_Pkwt_Division As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_modifydate As System.Windows.Forms.TextBox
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
    Friend WithEvents lnkQueryBuilder As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAdvSearch As System.Windows.Forms.TextBox
    Friend WithEvents lnkClear As System.Windows.Forms.LinkLabel
    Friend WithEvents chkAdvSearch As System.Windows.Forms.CheckBox
    Friend WithEvents txtSearchID As System.Windows.Forms.TextBox
    Friend WithEvents chkSearchID As System.Windows.Forms.CheckBox
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents chkCategories As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Employee_periode1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents obj_Employee_periode2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents obj_Tipe_mail As System.Windows.Forms.TextBox
    Friend WithEvents obj_pkwt_name As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Obj_unit As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Obj_dept As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkUnit As System.Windows.Forms.CheckBox
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkDivision As System.Windows.Forms.CheckBox
    Friend WithEvents chkOffice As System.Windows.Forms.CheckBox
    Friend WithEvents cboUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboDivision As System.Windows.Forms.ComboBox
    Friend WithEvents cboOffice As System.Windows.Forms.ComboBox

End Class
