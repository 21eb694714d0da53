Partial Class uiTrnBidder
    Inherits DALROLOR.uiBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiTrnBidder))
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvTrnBidder = New System.Windows.Forms.DataGridView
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
        Me.objSearchRekanan_id = New System.Windows.Forms.TextBox
        Me.btnSearchRekanan = New System.Windows.Forms.Button
        Me.objSearchRekanan_name = New System.Windows.Forms.TextBox
        Me.objSearchTender_id = New System.Windows.Forms.TextBox
        Me.btnSearchTender = New System.Windows.Forms.Button
        Me.objSearchTender_name = New System.Windows.Forms.TextBox
        Me.lnkQueryBuilder = New System.Windows.Forms.LinkLabel
        Me.txtSearchAdv = New System.Windows.Forms.TextBox
        Me.lnkClear = New System.Windows.Forms.LinkLabel
        Me.chkSearchAdv = New System.Windows.Forms.CheckBox
        Me.chkSearchRekanan = New System.Windows.Forms.CheckBox
        Me.chkSearchTender = New System.Windows.Forms.CheckBox
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage
        Me.DgvTrnBidderdetil = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Approval = New System.Windows.Forms.TabPage
        Me.DgvTrnBidderapproval = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_Bidder_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Bidder_modifyby = New System.Windows.Forms.Label
        Me.obj_Bidder_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Bidder_modifydate = New System.Windows.Forms.Label
        Me.obj_Bidder_createby = New System.Windows.Forms.TextBox
        Me.lbl_Bidder_createby = New System.Windows.Forms.Label
        Me.obj_Bidder_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Bidder_createdate = New System.Windows.Forms.Label
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.btn_Project_id = New System.Windows.Forms.Button
        Me.obj_Project_id = New System.Windows.Forms.TextBox
        Me.obj_Project_name = New System.Windows.Forms.TextBox
        Me.btn_Strukturunit_id = New System.Windows.Forms.Button
        Me.btn_Tender_id = New System.Windows.Forms.Button
        Me.lblValue = New System.Windows.Forms.Label
        Me.lblRating = New System.Windows.Forms.Label
        Me.obj_Strukturunit_name = New System.Windows.Forms.TextBox
        Me.obj_Tender_name = New System.Windows.Forms.TextBox
        Me.btn_Rekanan_id = New System.Windows.Forms.Button
        Me.obj_Rekanan_name = New System.Windows.Forms.TextBox
        Me.obj_Bidder_islocked = New System.Windows.Forms.CheckBox
        Me.lbl_Strukturunit_id = New System.Windows.Forms.Label
        Me.obj_Bidder_date = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.obj_Bidder_id = New System.Windows.Forms.TextBox
        Me.lbl_Bidder_id = New System.Windows.Forms.Label
        Me.lbl_Bidder_date = New System.Windows.Forms.Label
        Me.obj_Bidder_descr = New System.Windows.Forms.TextBox
        Me.lbl_Bidder_descr = New System.Windows.Forms.Label
        Me.obj_Bidder_iswinner = New System.Windows.Forms.CheckBox
        Me.obj_Bidder_isapprove = New System.Windows.Forms.CheckBox
        Me.lbl_Project_id = New System.Windows.Forms.Label
        Me.lbl_Rekanan_id = New System.Windows.Forms.Label
        Me.lbl_Tender_id = New System.Windows.Forms.Label
        Me.obj_Rekanan_id = New System.Windows.Forms.TextBox
        Me.obj_Tender_id = New System.Windows.Forms.TextBox
        Me.obj_Strukturunit_id = New System.Windows.Forms.TextBox
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.obj_total = New System.Windows.Forms.TextBox
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvTrnBidder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvTrnBidderdetil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Approval.SuspendLayout()
        CType(Me.DgvTrnBidderapproval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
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
        Me.ftabMain_Disabled.BackColor = System.Drawing.Color.Gainsboro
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
        Me.PnlDfMain.Controls.Add(Me.DgvTrnBidder)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvTrnBidder
        '
        Me.DgvTrnBidder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTrnBidder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvTrnBidder.Location = New System.Drawing.Point(0, 0)
        Me.DgvTrnBidder.Name = "DgvTrnBidder"
        Me.DgvTrnBidder.Size = New System.Drawing.Size(704, 296)
        Me.DgvTrnBidder.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Controls.Add(Me.bnList)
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
        Me.PnlDfSearch.Controls.Add(Me.objSearchRekanan_id)
        Me.PnlDfSearch.Controls.Add(Me.btnSearchRekanan)
        Me.PnlDfSearch.Controls.Add(Me.objSearchRekanan_name)
        Me.PnlDfSearch.Controls.Add(Me.objSearchTender_id)
        Me.PnlDfSearch.Controls.Add(Me.btnSearchTender)
        Me.PnlDfSearch.Controls.Add(Me.objSearchTender_name)
        Me.PnlDfSearch.Controls.Add(Me.lnkQueryBuilder)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchAdv)
        Me.PnlDfSearch.Controls.Add(Me.lnkClear)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchAdv)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchRekanan)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchTender)
        Me.PnlDfSearch.Controls.Add(Me.cboSearchChannel)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchChannel)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 111)
        Me.PnlDfSearch.TabIndex = 0
        '
        'objSearchRekanan_id
        '
        Me.objSearchRekanan_id.BackColor = System.Drawing.Color.Gainsboro
        Me.objSearchRekanan_id.Location = New System.Drawing.Point(396, 39)
        Me.objSearchRekanan_id.Name = "objSearchRekanan_id"
        Me.objSearchRekanan_id.ReadOnly = True
        Me.objSearchRekanan_id.Size = New System.Drawing.Size(100, 20)
        Me.objSearchRekanan_id.TabIndex = 100
        '
        'btnSearchRekanan
        '
        Me.btnSearchRekanan.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnSearchRekanan.FlatAppearance.BorderSize = 0
        Me.btnSearchRekanan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchRekanan.Image = CType(resources.GetObject("btnSearchRekanan.Image"), System.Drawing.Image)
        Me.btnSearchRekanan.Location = New System.Drawing.Point(638, 13)
        Me.btnSearchRekanan.Name = "btnSearchRekanan"
        Me.btnSearchRekanan.Size = New System.Drawing.Size(21, 20)
        Me.btnSearchRekanan.TabIndex = 99
        Me.btnSearchRekanan.UseVisualStyleBackColor = False
        '
        'objSearchRekanan_name
        '
        Me.objSearchRekanan_name.BackColor = System.Drawing.SystemColors.Window
        Me.objSearchRekanan_name.Location = New System.Drawing.Point(396, 13)
        Me.objSearchRekanan_name.Name = "objSearchRekanan_name"
        Me.objSearchRekanan_name.ReadOnly = True
        Me.objSearchRekanan_name.Size = New System.Drawing.Size(242, 20)
        Me.objSearchRekanan_name.TabIndex = 98
        '
        'objSearchTender_id
        '
        Me.objSearchTender_id.BackColor = System.Drawing.Color.Gainsboro
        Me.objSearchTender_id.Location = New System.Drawing.Point(83, 68)
        Me.objSearchTender_id.Name = "objSearchTender_id"
        Me.objSearchTender_id.ReadOnly = True
        Me.objSearchTender_id.Size = New System.Drawing.Size(100, 20)
        Me.objSearchTender_id.TabIndex = 97
        '
        'btnSearchTender
        '
        Me.btnSearchTender.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnSearchTender.FlatAppearance.BorderSize = 0
        Me.btnSearchTender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearchTender.Image = CType(resources.GetObject("btnSearchTender.Image"), System.Drawing.Image)
        Me.btnSearchTender.Location = New System.Drawing.Point(283, 42)
        Me.btnSearchTender.Name = "btnSearchTender"
        Me.btnSearchTender.Size = New System.Drawing.Size(21, 20)
        Me.btnSearchTender.TabIndex = 96
        Me.btnSearchTender.UseVisualStyleBackColor = False
        '
        'objSearchTender_name
        '
        Me.objSearchTender_name.BackColor = System.Drawing.SystemColors.Window
        Me.objSearchTender_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.objSearchTender_name.Location = New System.Drawing.Point(83, 42)
        Me.objSearchTender_name.Name = "objSearchTender_name"
        Me.objSearchTender_name.ReadOnly = True
        Me.objSearchTender_name.Size = New System.Drawing.Size(200, 20)
        Me.objSearchTender_name.TabIndex = 95
        '
        'lnkQueryBuilder
        '
        Me.lnkQueryBuilder.AutoSize = True
        Me.lnkQueryBuilder.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkQueryBuilder.Location = New System.Drawing.Point(433, 90)
        Me.lnkQueryBuilder.Name = "lnkQueryBuilder"
        Me.lnkQueryBuilder.Size = New System.Drawing.Size(70, 13)
        Me.lnkQueryBuilder.TabIndex = 94
        Me.lnkQueryBuilder.TabStop = True
        Me.lnkQueryBuilder.Text = "Query Builder"
        '
        'txtSearchAdv
        '
        Me.txtSearchAdv.Location = New System.Drawing.Point(396, 67)
        Me.txtSearchAdv.Name = "txtSearchAdv"
        Me.txtSearchAdv.Size = New System.Drawing.Size(270, 20)
        Me.txtSearchAdv.TabIndex = 92
        '
        'lnkClear
        '
        Me.lnkClear.AutoSize = True
        Me.lnkClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkClear.Location = New System.Drawing.Point(393, 90)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(31, 13)
        Me.lnkClear.TabIndex = 93
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "Clear"
        '
        'chkSearchAdv
        '
        Me.chkSearchAdv.AutoSize = True
        Me.chkSearchAdv.Location = New System.Drawing.Point(309, 69)
        Me.chkSearchAdv.Name = "chkSearchAdv"
        Me.chkSearchAdv.Size = New System.Drawing.Size(79, 17)
        Me.chkSearchAdv.TabIndex = 91
        Me.chkSearchAdv.Text = "Adv.Seach"
        Me.chkSearchAdv.UseVisualStyleBackColor = True
        '
        'chkSearchRekanan
        '
        Me.chkSearchRekanan.AutoSize = True
        Me.chkSearchRekanan.Location = New System.Drawing.Point(309, 15)
        Me.chkSearchRekanan.Name = "chkSearchRekanan"
        Me.chkSearchRekanan.Size = New System.Drawing.Size(70, 17)
        Me.chkSearchRekanan.TabIndex = 4
        Me.chkSearchRekanan.Text = "Rekanan"
        Me.chkSearchRekanan.UseVisualStyleBackColor = True
        '
        'chkSearchTender
        '
        Me.chkSearchTender.AutoSize = True
        Me.chkSearchTender.Checked = True
        Me.chkSearchTender.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSearchTender.Location = New System.Drawing.Point(17, 42)
        Me.chkSearchTender.Name = "chkSearchTender"
        Me.chkSearchTender.Size = New System.Drawing.Size(60, 17)
        Me.chkSearchTender.TabIndex = 2
        Me.chkSearchTender.Text = "Tender"
        Me.chkSearchTender.UseVisualStyleBackColor = True
        '
        'cboSearchChannel
        '
        Me.cboSearchChannel.FormattingEnabled = True
        Me.cboSearchChannel.Location = New System.Drawing.Point(83, 13)
        Me.cboSearchChannel.Name = "cboSearchChannel"
        Me.cboSearchChannel.Size = New System.Drawing.Size(121, 21)
        Me.cboSearchChannel.TabIndex = 1
        '
        'chkSearchChannel
        '
        Me.chkSearchChannel.AutoSize = True
        Me.chkSearchChannel.Location = New System.Drawing.Point(17, 15)
        Me.chkSearchChannel.Name = "chkSearchChannel"
        Me.chkSearchChannel.Size = New System.Drawing.Size(65, 17)
        Me.chkSearchChannel.TabIndex = 0
        Me.chkSearchChannel.Text = "Channel"
        Me.chkSearchChannel.UseVisualStyleBackColor = True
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Approval)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 189)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 243)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvTrnBidderdetil)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 214)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Detil"
        '
        'DgvTrnBidderdetil
        '
        Me.DgvTrnBidderdetil.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTrnBidderdetil.Location = New System.Drawing.Point(6, 6)
        Me.DgvTrnBidderdetil.Name = "DgvTrnBidderdetil"
        Me.DgvTrnBidderdetil.Size = New System.Drawing.Size(707, 202)
        Me.DgvTrnBidderdetil.TabIndex = 0
        '
        'ftabDataDetil_Approval
        '
        Me.ftabDataDetil_Approval.BackColor = System.Drawing.SystemColors.Info
        Me.ftabDataDetil_Approval.Controls.Add(Me.DgvTrnBidderapproval)
        Me.ftabDataDetil_Approval.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Approval.Name = "ftabDataDetil_Approval"
        Me.ftabDataDetil_Approval.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Approval.Size = New System.Drawing.Size(719, 214)
        Me.ftabDataDetil_Approval.TabIndex = 1
        Me.ftabDataDetil_Approval.Text = "Approval"
        '
        'DgvTrnBidderapproval
        '
        Me.DgvTrnBidderapproval.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTrnBidderapproval.Location = New System.Drawing.Point(6, 6)
        Me.DgvTrnBidderapproval.Name = "DgvTrnBidderapproval"
        Me.DgvTrnBidderapproval.Size = New System.Drawing.Size(707, 202)
        Me.DgvTrnBidderapproval.TabIndex = 1
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Bidder_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Bidder_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Bidder_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Bidder_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Bidder_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Bidder_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Bidder_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Bidder_createdate)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 214)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Bidder_modifyby
        '
        Me.obj_Bidder_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Bidder_modifyby.Location = New System.Drawing.Point(474, 31)
        Me.obj_Bidder_modifyby.Name = "obj_Bidder_modifyby"
        Me.obj_Bidder_modifyby.ReadOnly = True
        Me.obj_Bidder_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Bidder_modifyby.TabIndex = 8
        '
        'lbl_Bidder_modifyby
        '
        Me.lbl_Bidder_modifyby.Location = New System.Drawing.Point(337, 31)
        Me.lbl_Bidder_modifyby.Name = "lbl_Bidder_modifyby"
        Me.lbl_Bidder_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Bidder_modifyby.TabIndex = 7
        Me.lbl_Bidder_modifyby.Text = "Modify By"
        Me.lbl_Bidder_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Bidder_modifydate
        '
        Me.obj_Bidder_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Bidder_modifydate.Location = New System.Drawing.Point(474, 57)
        Me.obj_Bidder_modifydate.Name = "obj_Bidder_modifydate"
        Me.obj_Bidder_modifydate.ReadOnly = True
        Me.obj_Bidder_modifydate.Size = New System.Drawing.Size(149, 20)
        Me.obj_Bidder_modifydate.TabIndex = 9
        '
        'lbl_Bidder_modifydate
        '
        Me.lbl_Bidder_modifydate.Location = New System.Drawing.Point(337, 57)
        Me.lbl_Bidder_modifydate.Name = "lbl_Bidder_modifydate"
        Me.lbl_Bidder_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Bidder_modifydate.TabIndex = 6
        Me.lbl_Bidder_modifydate.Text = "Modify Date"
        Me.lbl_Bidder_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Bidder_createby
        '
        Me.obj_Bidder_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Bidder_createby.Location = New System.Drawing.Point(116, 31)
        Me.obj_Bidder_createby.Name = "obj_Bidder_createby"
        Me.obj_Bidder_createby.ReadOnly = True
        Me.obj_Bidder_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Bidder_createby.TabIndex = 4
        '
        'lbl_Bidder_createby
        '
        Me.lbl_Bidder_createby.Location = New System.Drawing.Point(20, 31)
        Me.lbl_Bidder_createby.Name = "lbl_Bidder_createby"
        Me.lbl_Bidder_createby.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Bidder_createby.TabIndex = 3
        Me.lbl_Bidder_createby.Text = "Create By"
        Me.lbl_Bidder_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Bidder_createdate
        '
        Me.obj_Bidder_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Bidder_createdate.Location = New System.Drawing.Point(116, 57)
        Me.obj_Bidder_createdate.Name = "obj_Bidder_createdate"
        Me.obj_Bidder_createdate.ReadOnly = True
        Me.obj_Bidder_createdate.Size = New System.Drawing.Size(149, 20)
        Me.obj_Bidder_createdate.TabIndex = 5
        '
        'lbl_Bidder_createdate
        '
        Me.lbl_Bidder_createdate.Location = New System.Drawing.Point(20, 57)
        Me.lbl_Bidder_createdate.Name = "lbl_Bidder_createdate"
        Me.lbl_Bidder_createdate.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Bidder_createdate.TabIndex = 2
        Me.lbl_Bidder_createdate.Text = "Create Date"
        Me.lbl_Bidder_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.btn_Project_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Project_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Project_name)
        Me.PnlDataMaster.Controls.Add(Me.btn_Strukturunit_id)
        Me.PnlDataMaster.Controls.Add(Me.btn_Tender_id)
        Me.PnlDataMaster.Controls.Add(Me.lblValue)
        Me.PnlDataMaster.Controls.Add(Me.lblRating)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Tender_name)
        Me.PnlDataMaster.Controls.Add(Me.btn_Rekanan_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Bidder_islocked)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Bidder_date)
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_Bidder_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Bidder_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Bidder_date)
        Me.PnlDataMaster.Controls.Add(Me.obj_Bidder_descr)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Bidder_descr)
        Me.PnlDataMaster.Controls.Add(Me.obj_Bidder_iswinner)
        Me.PnlDataMaster.Controls.Add(Me.obj_Bidder_isapprove)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Project_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Tender_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Tender_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_id)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 180)
        Me.PnlDataMaster.TabIndex = 0
        '
        'btn_Project_id
        '
        Me.btn_Project_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Project_id.FlatAppearance.BorderSize = 0
        Me.btn_Project_id.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Project_id.Image = CType(resources.GetObject("btn_Project_id.Image"), System.Drawing.Image)
        Me.btn_Project_id.Location = New System.Drawing.Point(218, 74)
        Me.btn_Project_id.Name = "btn_Project_id"
        Me.btn_Project_id.Size = New System.Drawing.Size(21, 20)
        Me.btn_Project_id.TabIndex = 108
        Me.btn_Project_id.UseVisualStyleBackColor = False
        '
        'obj_Project_id
        '
        Me.obj_Project_id.Location = New System.Drawing.Point(75, 75)
        Me.obj_Project_id.Name = "obj_Project_id"
        Me.obj_Project_id.Size = New System.Drawing.Size(15, 20)
        Me.obj_Project_id.TabIndex = 107
        Me.obj_Project_id.Visible = False
        '
        'obj_Project_name
        '
        Me.obj_Project_name.BackColor = System.Drawing.SystemColors.Window
        Me.obj_Project_name.Location = New System.Drawing.Point(91, 75)
        Me.obj_Project_name.Name = "obj_Project_name"
        Me.obj_Project_name.ReadOnly = True
        Me.obj_Project_name.Size = New System.Drawing.Size(127, 20)
        Me.obj_Project_name.TabIndex = 106
        '
        'btn_Strukturunit_id
        '
        Me.btn_Strukturunit_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Strukturunit_id.FlatAppearance.BorderSize = 0
        Me.btn_Strukturunit_id.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Strukturunit_id.Image = CType(resources.GetObject("btn_Strukturunit_id.Image"), System.Drawing.Image)
        Me.btn_Strukturunit_id.Location = New System.Drawing.Point(495, 75)
        Me.btn_Strukturunit_id.Name = "btn_Strukturunit_id"
        Me.btn_Strukturunit_id.Size = New System.Drawing.Size(21, 20)
        Me.btn_Strukturunit_id.TabIndex = 105
        Me.btn_Strukturunit_id.UseVisualStyleBackColor = False
        '
        'btn_Tender_id
        '
        Me.btn_Tender_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Tender_id.FlatAppearance.BorderSize = 0
        Me.btn_Tender_id.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Tender_id.Image = CType(resources.GetObject("btn_Tender_id.Image"), System.Drawing.Image)
        Me.btn_Tender_id.Location = New System.Drawing.Point(495, 49)
        Me.btn_Tender_id.Name = "btn_Tender_id"
        Me.btn_Tender_id.Size = New System.Drawing.Size(21, 20)
        Me.btn_Tender_id.TabIndex = 104
        Me.btn_Tender_id.UseVisualStyleBackColor = False
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValue.Location = New System.Drawing.Point(554, 26)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(51, 13)
        Me.lblValue.TabIndex = 101
        Me.lblValue.Text = "Nothing"
        '
        'lblRating
        '
        Me.lblRating.AutoSize = True
        Me.lblRating.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRating.Location = New System.Drawing.Point(519, 26)
        Me.lblRating.Name = "lblRating"
        Me.lblRating.Size = New System.Drawing.Size(14, 13)
        Me.lblRating.TabIndex = 100
        Me.lblRating.Text = "0"
        '
        'obj_Strukturunit_name
        '
        Me.obj_Strukturunit_name.BackColor = System.Drawing.SystemColors.Window
        Me.obj_Strukturunit_name.Location = New System.Drawing.Point(324, 75)
        Me.obj_Strukturunit_name.Name = "obj_Strukturunit_name"
        Me.obj_Strukturunit_name.ReadOnly = True
        Me.obj_Strukturunit_name.Size = New System.Drawing.Size(171, 20)
        Me.obj_Strukturunit_name.TabIndex = 99
        '
        'obj_Tender_name
        '
        Me.obj_Tender_name.BackColor = System.Drawing.SystemColors.Window
        Me.obj_Tender_name.Location = New System.Drawing.Point(324, 49)
        Me.obj_Tender_name.Name = "obj_Tender_name"
        Me.obj_Tender_name.ReadOnly = True
        Me.obj_Tender_name.Size = New System.Drawing.Size(171, 20)
        Me.obj_Tender_name.TabIndex = 98
        '
        'btn_Rekanan_id
        '
        Me.btn_Rekanan_id.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Rekanan_id.FlatAppearance.BorderSize = 0
        Me.btn_Rekanan_id.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Rekanan_id.Image = CType(resources.GetObject("btn_Rekanan_id.Image"), System.Drawing.Image)
        Me.btn_Rekanan_id.Location = New System.Drawing.Point(495, 23)
        Me.btn_Rekanan_id.Name = "btn_Rekanan_id"
        Me.btn_Rekanan_id.Size = New System.Drawing.Size(21, 20)
        Me.btn_Rekanan_id.TabIndex = 97
        Me.btn_Rekanan_id.UseVisualStyleBackColor = False
        '
        'obj_Rekanan_name
        '
        Me.obj_Rekanan_name.BackColor = System.Drawing.SystemColors.Window
        Me.obj_Rekanan_name.Location = New System.Drawing.Point(324, 23)
        Me.obj_Rekanan_name.Name = "obj_Rekanan_name"
        Me.obj_Rekanan_name.ReadOnly = True
        Me.obj_Rekanan_name.Size = New System.Drawing.Size(171, 20)
        Me.obj_Rekanan_name.TabIndex = 13
        '
        'obj_Bidder_islocked
        '
        Me.obj_Bidder_islocked.AutoSize = True
        Me.obj_Bidder_islocked.Enabled = False
        Me.obj_Bidder_islocked.Location = New System.Drawing.Point(625, 101)
        Me.obj_Bidder_islocked.Name = "obj_Bidder_islocked"
        Me.obj_Bidder_islocked.Size = New System.Drawing.Size(62, 17)
        Me.obj_Bidder_islocked.TabIndex = 10
        Me.obj_Bidder_islocked.Text = "Locked"
        Me.obj_Bidder_islocked.UseVisualStyleBackColor = True
        '
        'lbl_Strukturunit_id
        '
        Me.lbl_Strukturunit_id.Location = New System.Drawing.Point(238, 76)
        Me.lbl_Strukturunit_id.Name = "lbl_Strukturunit_id"
        Me.lbl_Strukturunit_id.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Strukturunit_id.TabIndex = 7
        Me.lbl_Strukturunit_id.Text = "Struktur Unit"
        Me.lbl_Strukturunit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Bidder_date
        '
        Me.obj_Bidder_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_Bidder_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_Bidder_date.Location = New System.Drawing.Point(91, 49)
        Me.obj_Bidder_date.Name = "obj_Bidder_date"
        Me.obj_Bidder_date.Size = New System.Drawing.Size(90, 20)
        Me.obj_Bidder_date.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(587, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "State"
        '
        'obj_Bidder_id
        '
        Me.obj_Bidder_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Bidder_id.Location = New System.Drawing.Point(91, 23)
        Me.obj_Bidder_id.Name = "obj_Bidder_id"
        Me.obj_Bidder_id.ReadOnly = True
        Me.obj_Bidder_id.Size = New System.Drawing.Size(90, 20)
        Me.obj_Bidder_id.TabIndex = 1
        '
        'lbl_Bidder_id
        '
        Me.lbl_Bidder_id.Location = New System.Drawing.Point(23, 23)
        Me.lbl_Bidder_id.Name = "lbl_Bidder_id"
        Me.lbl_Bidder_id.Size = New System.Drawing.Size(46, 13)
        Me.lbl_Bidder_id.TabIndex = 0
        Me.lbl_Bidder_id.Text = "ID"
        Me.lbl_Bidder_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Bidder_date
        '
        Me.lbl_Bidder_date.Location = New System.Drawing.Point(23, 49)
        Me.lbl_Bidder_date.Name = "lbl_Bidder_date"
        Me.lbl_Bidder_date.Size = New System.Drawing.Size(46, 13)
        Me.lbl_Bidder_date.TabIndex = 0
        Me.lbl_Bidder_date.Text = "Date"
        Me.lbl_Bidder_date.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Bidder_descr
        '
        Me.obj_Bidder_descr.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Bidder_descr.Location = New System.Drawing.Point(91, 108)
        Me.obj_Bidder_descr.Multiline = True
        Me.obj_Bidder_descr.Name = "obj_Bidder_descr"
        Me.obj_Bidder_descr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Bidder_descr.Size = New System.Drawing.Size(404, 56)
        Me.obj_Bidder_descr.TabIndex = 1
        '
        'lbl_Bidder_descr
        '
        Me.lbl_Bidder_descr.Location = New System.Drawing.Point(23, 108)
        Me.lbl_Bidder_descr.Name = "lbl_Bidder_descr"
        Me.lbl_Bidder_descr.Size = New System.Drawing.Size(46, 13)
        Me.lbl_Bidder_descr.TabIndex = 0
        Me.lbl_Bidder_descr.Text = "Descr"
        Me.lbl_Bidder_descr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Bidder_iswinner
        '
        Me.obj_Bidder_iswinner.AutoSize = True
        Me.obj_Bidder_iswinner.Enabled = False
        Me.obj_Bidder_iswinner.Location = New System.Drawing.Point(625, 124)
        Me.obj_Bidder_iswinner.Name = "obj_Bidder_iswinner"
        Me.obj_Bidder_iswinner.Size = New System.Drawing.Size(60, 17)
        Me.obj_Bidder_iswinner.TabIndex = 2
        Me.obj_Bidder_iswinner.Text = "Winner"
        Me.obj_Bidder_iswinner.UseVisualStyleBackColor = True
        '
        'obj_Bidder_isapprove
        '
        Me.obj_Bidder_isapprove.AutoSize = True
        Me.obj_Bidder_isapprove.Enabled = False
        Me.obj_Bidder_isapprove.Location = New System.Drawing.Point(625, 78)
        Me.obj_Bidder_isapprove.Name = "obj_Bidder_isapprove"
        Me.obj_Bidder_isapprove.Size = New System.Drawing.Size(72, 17)
        Me.obj_Bidder_isapprove.TabIndex = 2
        Me.obj_Bidder_isapprove.Text = "Approved"
        Me.obj_Bidder_isapprove.UseVisualStyleBackColor = True
        '
        'lbl_Project_id
        '
        Me.lbl_Project_id.Location = New System.Drawing.Point(23, 75)
        Me.lbl_Project_id.Name = "lbl_Project_id"
        Me.lbl_Project_id.Size = New System.Drawing.Size(46, 13)
        Me.lbl_Project_id.TabIndex = 0
        Me.lbl_Project_id.Text = "Project"
        Me.lbl_Project_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Rekanan_id
        '
        Me.lbl_Rekanan_id.Location = New System.Drawing.Point(235, 23)
        Me.lbl_Rekanan_id.Name = "lbl_Rekanan_id"
        Me.lbl_Rekanan_id.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Rekanan_id.TabIndex = 0
        Me.lbl_Rekanan_id.Text = "Rekanan"
        Me.lbl_Rekanan_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Tender_id
        '
        Me.lbl_Tender_id.Location = New System.Drawing.Point(235, 49)
        Me.lbl_Tender_id.Name = "lbl_Tender_id"
        Me.lbl_Tender_id.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Tender_id.TabIndex = 0
        Me.lbl_Tender_id.Text = "Tender"
        Me.lbl_Tender_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Rekanan_id
        '
        Me.obj_Rekanan_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rekanan_id.Location = New System.Drawing.Point(324, 23)
        Me.obj_Rekanan_id.Name = "obj_Rekanan_id"
        Me.obj_Rekanan_id.ReadOnly = True
        Me.obj_Rekanan_id.Size = New System.Drawing.Size(15, 20)
        Me.obj_Rekanan_id.TabIndex = 14
        '
        'obj_Tender_id
        '
        Me.obj_Tender_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Tender_id.Location = New System.Drawing.Point(324, 49)
        Me.obj_Tender_id.Name = "obj_Tender_id"
        Me.obj_Tender_id.ReadOnly = True
        Me.obj_Tender_id.Size = New System.Drawing.Size(15, 20)
        Me.obj_Tender_id.TabIndex = 102
        '
        'obj_Strukturunit_id
        '
        Me.obj_Strukturunit_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Strukturunit_id.Location = New System.Drawing.Point(324, 75)
        Me.obj_Strukturunit_id.Name = "obj_Strukturunit_id"
        Me.obj_Strukturunit_id.ReadOnly = True
        Me.obj_Strukturunit_id.Size = New System.Drawing.Size(15, 20)
        Me.obj_Strukturunit_id.TabIndex = 103
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Controls.Add(Me.Label3)
        Me.PnlDataFooter.Controls.Add(Me.obj_total)
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 438)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 47)
        Me.PnlDataFooter.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(535, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Total IDR"
        '
        'obj_total
        '
        Me.obj_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.obj_total.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.obj_total.ForeColor = System.Drawing.Color.Blue
        Me.obj_total.Location = New System.Drawing.Point(594, 12)
        Me.obj_total.Name = "obj_total"
        Me.obj_total.ReadOnly = True
        Me.obj_total.Size = New System.Drawing.Size(126, 20)
        Me.obj_total.TabIndex = 39
        Me.obj_total.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'uiTrnBidder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiTrnBidder"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvTrnBidder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfFooter.ResumeLayout(False)
        Me.PnlDfFooter.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvTrnBidderdetil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Approval.ResumeLayout(False)
        CType(Me.DgvTrnBidderapproval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.PnlDataFooter.ResumeLayout(False)
        Me.PnlDataFooter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
