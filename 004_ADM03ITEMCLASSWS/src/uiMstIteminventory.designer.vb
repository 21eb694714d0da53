Partial Class uiMstIteminventory
    Inherits uiBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstIteminventory))
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstIteminventory = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.bnList = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bntotalPages = New System.Windows.Forms.ToolStripLabel
        Me.bnMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.bnMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.bnpage = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.bnMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.bnMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.bnRefresh = New System.Windows.Forms.ToolStripButton
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.txtSearchSeason = New System.Windows.Forms.TextBox
        Me.chkSearchSeason = New System.Windows.Forms.CheckBox
        Me.lnkQueryBuilder = New System.Windows.Forms.LinkLabel
        Me.txtSearchAdv = New System.Windows.Forms.TextBox
        Me.lnkClear = New System.Windows.Forms.LinkLabel
        Me.chkSearchAdv = New System.Windows.Forms.CheckBox
        Me.txtSearchColour = New System.Windows.Forms.TextBox
        Me.chkSearchColour = New System.Windows.Forms.CheckBox
        Me.txtSearchSize = New System.Windows.Forms.TextBox
        Me.chkSearchSize = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSearchArticle = New System.Windows.Forms.TextBox
        Me.chkSearchArticle = New System.Windows.Forms.CheckBox
        Me.txtSearchID = New System.Windows.Forms.TextBox
        Me.chkSearchID = New System.Windows.Forms.CheckBox
        Me.cboSearchRegion = New System.Windows.Forms.ComboBox
        Me.chkSearchRegion = New System.Windows.Forms.CheckBox
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_PricingRule = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventoryruleprice = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.obj_Iteminventory_buypricedefault = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_sellpricedefault = New System.Windows.Forms.Label
        Me.obj_Iteminventory_sellpricedefault = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_buypricedefault = New System.Windows.Forms.Label
        Me.ftabDataDetil_DiscountRule = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventoryruledisc = New System.Windows.Forms.DataGridView
        Me.lbl_Iteminventory_discountdefault = New System.Windows.Forms.Label
        Me.obj_Iteminventory_discountdefault = New System.Windows.Forms.TextBox
        Me.ftabDataDetil_MemberOf = New System.Windows.Forms.TabPage
        Me.obj_Iteminventorygroup_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorytype_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorytype_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubtype_id = New System.Windows.Forms.Label
        Me.lbl_Iteminventorygroup_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubtype_id = New System.Windows.Forms.TextBox
        Me.ftabDataDetil_Cost = New System.Windows.Forms.TabPage
        Me.lblRecalculateCosting = New System.Windows.Forms.Label
        Me.btnRecalculateCosting = New System.Windows.Forms.Button
        Me.DgvMstIteminventorycost = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Buffering = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventorybuffer = New System.Windows.Forms.DataGridView
        Me.obj_Iteminventory_minsupplies = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_maxsupplies = New System.Windows.Forms.Label
        Me.obj_Iteminventory_maxsupplies = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_minsupplies = New System.Windows.Forms.Label
        Me.obj_Iteminventory_isbufferenable = New System.Windows.Forms.CheckBox
        Me.ftabDataDetil_Component = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventorycomp = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Saldo = New System.Windows.Forms.TabPage
        Me.obj_AppBeginBalance_IsLocked = New System.Windows.Forms.CheckBox
        Me.obj_AccBeginBalaceJurnal_id = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.obj_AccBeginBalaceYear = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.DgvBeginBalaceInventory = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Property = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventoryprop = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Log = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventorylog = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_Iteminventory_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_modifydate = New System.Windows.Forms.Label
        Me.obj_Iteminventory_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_modifyby = New System.Windows.Forms.Label
        Me.lbl_Iteminventory_createdate = New System.Windows.Forms.Label
        Me.obj_Iteminventory_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_createby = New System.Windows.Forms.Label
        Me.obj_Iteminventory_createby = New System.Windows.Forms.TextBox
        Me.obj_Rowid = New System.Windows.Forms.TextBox
        Me.lbl_Rowid = New System.Windows.Forms.Label
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Iteminventory_isdefaultcost = New System.Windows.Forms.CheckBox
        Me.txtImageAddress = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.obj_Region_id = New System.Windows.Forms.ComboBox
        Me.obj_Iteminventoryunit_id = New System.Windows.Forms.ComboBox
        Me.obj_Iteminventoryunittype_id = New System.Windows.Forms.ComboBox
        Me.obj_Picture = New System.Windows.Forms.PictureBox
        Me.obj_Iteminventory_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_format = New System.Windows.Forms.Label
        Me.lbl_Iteminventory_id = New System.Windows.Forms.Label
        Me.obj_Iteminventory_format = New System.Windows.Forms.TextBox
        Me.lbl_Channel_id = New System.Windows.Forms.Label
        Me.obj_Iteminventory_name = New System.Windows.Forms.TextBox
        Me.obj_Channel_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_name = New System.Windows.Forms.Label
        Me.obj_Iteminventory_factorycode = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_factorycode = New System.Windows.Forms.Label
        Me.lbl_Iteminventoryunittype_id = New System.Windows.Forms.Label
        Me.lbl_Iteminventoryunit_id = New System.Windows.Forms.Label
        Me.obj_Iteminventory_article = New System.Windows.Forms.TextBox
        Me.lbl_Region_id = New System.Windows.Forms.Label
        Me.lbl_Season_id = New System.Windows.Forms.Label
        Me.obj_Season_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_article = New System.Windows.Forms.Label
        Me.obj_Iteminventory_material = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_material = New System.Windows.Forms.Label
        Me.obj_Iteminventory_isassembly = New System.Windows.Forms.CheckBox
        Me.lbl_Iteminventory_descr = New System.Windows.Forms.Label
        Me.obj_Iteminventory_color = New System.Windows.Forms.TextBox
        Me.obj_Iteminventory_descr = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_color = New System.Windows.Forms.Label
        Me.obj_Iteminventory_isdisabled = New System.Windows.Forms.CheckBox
        Me.obj_Iteminventory_size = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventory_size = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog
        Me.lbrow = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.bnrow = New System.Windows.Forms.ToolStripTextBox
        Me.lbof = New System.Windows.Forms.ToolStripLabel
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstIteminventory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_PricingRule.SuspendLayout()
        CType(Me.DgvMstIteminventoryruleprice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_DiscountRule.SuspendLayout()
        CType(Me.DgvMstIteminventoryruledisc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_MemberOf.SuspendLayout()
        Me.ftabDataDetil_Cost.SuspendLayout()
        CType(Me.DgvMstIteminventorycost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Buffering.SuspendLayout()
        CType(Me.DgvMstIteminventorybuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Component.SuspendLayout()
        CType(Me.DgvMstIteminventorycomp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Saldo.SuspendLayout()
        CType(Me.DgvBeginBalaceInventory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Property.SuspendLayout()
        CType(Me.DgvMstIteminventoryprop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Log.SuspendLayout()
        CType(Me.DgvMstIteminventorylog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        CType(Me.obj_Picture, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ftabMain.Size = New System.Drawing.Size(747, 517)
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
        Me.ftabMain_List.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_List.TabIndex = 0
        Me.ftabMain_List.Text = "List"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvMstIteminventory)
        Me.PnlDfMain.Location = New System.Drawing.Point(3, 139)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Padding = New System.Windows.Forms.Padding(3)
        Me.PnlDfMain.Size = New System.Drawing.Size(733, 310)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstIteminventory
        '
        Me.DgvMstIteminventory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstIteminventory.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstIteminventory.Name = "DgvMstIteminventory"
        Me.DgvMstIteminventory.Size = New System.Drawing.Size(727, 304)
        Me.DgvMstIteminventory.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Controls.Add(Me.bnList)
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 455)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(733, 30)
        Me.PnlDfFooter.TabIndex = 2
        '
        'bnList
        '
        Me.bnList.AddNewItem = Nothing
        Me.bnList.CountItem = Me.bntotalPages
        Me.bnList.CountItemFormat = "1"
        Me.bnList.DeleteItem = Nothing
        Me.bnList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bnMoveFirstItem, Me.bnMovePreviousItem, Me.BindingNavigatorSeparator, Me.bnpage, Me.lbof, Me.bntotalPages, Me.BindingNavigatorSeparator1, Me.bnMoveNextItem, Me.bnMoveLastItem, Me.BindingNavigatorSeparator2, Me.bnRefresh, Me.lbrow, Me.ToolStripSeparator1, Me.bnrow})
        Me.bnList.Location = New System.Drawing.Point(0, 0)
        Me.bnList.MoveFirstItem = Me.bnMoveFirstItem
        Me.bnList.MoveLastItem = Me.bnMoveLastItem
        Me.bnList.MoveNextItem = Me.bnMoveNextItem
        Me.bnList.MovePreviousItem = Me.bnMovePreviousItem
        Me.bnList.Name = "bnList"
        Me.bnList.PositionItem = Me.bnpage
        Me.bnList.Size = New System.Drawing.Size(733, 25)
        Me.bnList.TabIndex = 0
        Me.bnList.Text = "bnlist"
        '
        'bntotalPages
        '
        Me.bntotalPages.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.bntotalPages.Name = "bntotalPages"
        Me.bntotalPages.Size = New System.Drawing.Size(13, 22)
        Me.bntotalPages.Text = "1"
        Me.bntotalPages.ToolTipText = "Total number of items"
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
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'bnpage
        '
        Me.bnpage.AccessibleName = "Position"
        Me.bnpage.AutoSize = False
        Me.bnpage.Name = "bnpage"
        Me.bnpage.Size = New System.Drawing.Size(50, 21)
        Me.bnpage.Text = "0"
        Me.bnpage.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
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
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'bnRefresh
        '
        Me.bnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.bnRefresh.Image = CType(resources.GetObject("bnRefresh.Image"), System.Drawing.Image)
        Me.bnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bnRefresh.Name = "bnRefresh"
        Me.bnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.bnRefresh.Text = "ToolStripButton1"
        '
        'PnlDfSearch
        '
        Me.PnlDfSearch.Controls.Add(Me.txtSearchSeason)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchSeason)
        Me.PnlDfSearch.Controls.Add(Me.lnkQueryBuilder)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchAdv)
        Me.PnlDfSearch.Controls.Add(Me.lnkClear)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchAdv)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchColour)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchColour)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchSize)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchSize)
        Me.PnlDfSearch.Controls.Add(Me.Label5)
        Me.PnlDfSearch.Controls.Add(Me.Label4)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchArticle)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchArticle)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchID)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchID)
        Me.PnlDfSearch.Controls.Add(Me.cboSearchRegion)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchRegion)
        Me.PnlDfSearch.Controls.Add(Me.cboSearchChannel)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchChannel)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 130)
        Me.PnlDfSearch.TabIndex = 0
        '
        'txtSearchSeason
        '
        Me.txtSearchSeason.Location = New System.Drawing.Point(284, 8)
        Me.txtSearchSeason.Name = "txtSearchSeason"
        Me.txtSearchSeason.Size = New System.Drawing.Size(52, 20)
        Me.txtSearchSeason.TabIndex = 92
        '
        'chkSearchSeason
        '
        Me.chkSearchSeason.AutoSize = True
        Me.chkSearchSeason.Location = New System.Drawing.Point(216, 9)
        Me.chkSearchSeason.Name = "chkSearchSeason"
        Me.chkSearchSeason.Size = New System.Drawing.Size(62, 17)
        Me.chkSearchSeason.TabIndex = 91
        Me.chkSearchSeason.Text = "Season"
        Me.chkSearchSeason.UseVisualStyleBackColor = True
        '
        'lnkQueryBuilder
        '
        Me.lnkQueryBuilder.AutoSize = True
        Me.lnkQueryBuilder.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkQueryBuilder.Location = New System.Drawing.Point(484, 99)
        Me.lnkQueryBuilder.Name = "lnkQueryBuilder"
        Me.lnkQueryBuilder.Size = New System.Drawing.Size(70, 13)
        Me.lnkQueryBuilder.TabIndex = 90
        Me.lnkQueryBuilder.TabStop = True
        Me.lnkQueryBuilder.Text = "Query Builder"
        '
        'txtSearchAdv
        '
        Me.txtSearchAdv.Location = New System.Drawing.Point(447, 76)
        Me.txtSearchAdv.Name = "txtSearchAdv"
        Me.txtSearchAdv.Size = New System.Drawing.Size(270, 20)
        Me.txtSearchAdv.TabIndex = 88
        '
        'lnkClear
        '
        Me.lnkClear.AutoSize = True
        Me.lnkClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkClear.Location = New System.Drawing.Point(444, 99)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(31, 13)
        Me.lnkClear.TabIndex = 89
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "Clear"
        '
        'chkSearchAdv
        '
        Me.chkSearchAdv.AutoSize = True
        Me.chkSearchAdv.Location = New System.Drawing.Point(362, 78)
        Me.chkSearchAdv.Name = "chkSearchAdv"
        Me.chkSearchAdv.Size = New System.Drawing.Size(79, 17)
        Me.chkSearchAdv.TabIndex = 87
        Me.chkSearchAdv.Text = "Adv.Seach"
        Me.chkSearchAdv.UseVisualStyleBackColor = True
        '
        'txtSearchColour
        '
        Me.txtSearchColour.Location = New System.Drawing.Point(653, 36)
        Me.txtSearchColour.Name = "txtSearchColour"
        Me.txtSearchColour.Size = New System.Drawing.Size(64, 20)
        Me.txtSearchColour.TabIndex = 86
        '
        'chkSearchColour
        '
        Me.chkSearchColour.AutoSize = True
        Me.chkSearchColour.Location = New System.Drawing.Point(591, 35)
        Me.chkSearchColour.Name = "chkSearchColour"
        Me.chkSearchColour.Size = New System.Drawing.Size(56, 17)
        Me.chkSearchColour.TabIndex = 85
        Me.chkSearchColour.Text = "Colour"
        Me.chkSearchColour.UseVisualStyleBackColor = True
        '
        'txtSearchSize
        '
        Me.txtSearchSize.Location = New System.Drawing.Point(653, 8)
        Me.txtSearchSize.Name = "txtSearchSize"
        Me.txtSearchSize.Size = New System.Drawing.Size(64, 20)
        Me.txtSearchSize.TabIndex = 84
        '
        'chkSearchSize
        '
        Me.chkSearchSize.AutoSize = True
        Me.chkSearchSize.Location = New System.Drawing.Point(591, 7)
        Me.chkSearchSize.Name = "chkSearchSize"
        Me.chkSearchSize.Size = New System.Drawing.Size(46, 17)
        Me.chkSearchSize.TabIndex = 83
        Me.chkSearchSize.Text = "Size"
        Me.chkSearchSize.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(445, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(263, 12)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "Use semicolone (;) to enter more than one references in textbox"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(73, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(263, 12)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Use semicolone (;) to enter more than one references in textbox"
        '
        'txtSearchArticle
        '
        Me.txtSearchArticle.Location = New System.Drawing.Point(447, 5)
        Me.txtSearchArticle.Multiline = True
        Me.txtSearchArticle.Name = "txtSearchArticle"
        Me.txtSearchArticle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSearchArticle.Size = New System.Drawing.Size(138, 50)
        Me.txtSearchArticle.TabIndex = 7
        '
        'chkSearchArticle
        '
        Me.chkSearchArticle.AutoSize = True
        Me.chkSearchArticle.Location = New System.Drawing.Point(362, 7)
        Me.chkSearchArticle.Name = "chkSearchArticle"
        Me.chkSearchArticle.Size = New System.Drawing.Size(55, 17)
        Me.chkSearchArticle.TabIndex = 6
        Me.chkSearchArticle.Text = "Article"
        Me.chkSearchArticle.UseVisualStyleBackColor = True
        '
        'txtSearchID
        '
        Me.txtSearchID.Location = New System.Drawing.Point(75, 60)
        Me.txtSearchID.Multiline = True
        Me.txtSearchID.Name = "txtSearchID"
        Me.txtSearchID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSearchID.Size = New System.Drawing.Size(261, 50)
        Me.txtSearchID.TabIndex = 5
        '
        'chkSearchID
        '
        Me.chkSearchID.AutoSize = True
        Me.chkSearchID.Location = New System.Drawing.Point(5, 62)
        Me.chkSearchID.Name = "chkSearchID"
        Me.chkSearchID.Size = New System.Drawing.Size(48, 17)
        Me.chkSearchID.TabIndex = 4
        Me.chkSearchID.Text = "ID(s)"
        Me.chkSearchID.UseVisualStyleBackColor = True
        '
        'cboSearchRegion
        '
        Me.cboSearchRegion.FormattingEnabled = True
        Me.cboSearchRegion.Location = New System.Drawing.Point(75, 33)
        Me.cboSearchRegion.Name = "cboSearchRegion"
        Me.cboSearchRegion.Size = New System.Drawing.Size(121, 21)
        Me.cboSearchRegion.TabIndex = 3
        '
        'chkSearchRegion
        '
        Me.chkSearchRegion.AutoSize = True
        Me.chkSearchRegion.Checked = True
        Me.chkSearchRegion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSearchRegion.Enabled = False
        Me.chkSearchRegion.Location = New System.Drawing.Point(5, 35)
        Me.chkSearchRegion.Name = "chkSearchRegion"
        Me.chkSearchRegion.Size = New System.Drawing.Size(60, 17)
        Me.chkSearchRegion.TabIndex = 2
        Me.chkSearchRegion.Text = "Region"
        Me.chkSearchRegion.UseVisualStyleBackColor = True
        '
        'cboSearchChannel
        '
        Me.cboSearchChannel.FormattingEnabled = True
        Me.cboSearchChannel.Location = New System.Drawing.Point(75, 6)
        Me.cboSearchChannel.Name = "cboSearchChannel"
        Me.cboSearchChannel.Size = New System.Drawing.Size(121, 21)
        Me.cboSearchChannel.TabIndex = 1
        '
        'chkSearchChannel
        '
        Me.chkSearchChannel.AutoSize = True
        Me.chkSearchChannel.Location = New System.Drawing.Point(5, 8)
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_PricingRule)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_DiscountRule)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_MemberOf)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Cost)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Buffering)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Component)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Saldo)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Property)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Log)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 244)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 223)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_PricingRule
        '
        Me.ftabDataDetil_PricingRule.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.DgvMstIteminventoryruleprice)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.Label3)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.TextBox3)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.Label2)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.TextBox2)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.Label1)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.TextBox1)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.obj_Iteminventory_buypricedefault)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.lbl_Iteminventory_sellpricedefault)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.obj_Iteminventory_sellpricedefault)
        Me.ftabDataDetil_PricingRule.Controls.Add(Me.lbl_Iteminventory_buypricedefault)
        Me.ftabDataDetil_PricingRule.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_PricingRule.Name = "ftabDataDetil_PricingRule"
        Me.ftabDataDetil_PricingRule.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_PricingRule.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_PricingRule.TabIndex = 2
        Me.ftabDataDetil_PricingRule.Text = "Pricing Rule"
        '
        'DgvMstIteminventoryruleprice
        '
        Me.DgvMstIteminventoryruleprice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventoryruleprice.Location = New System.Drawing.Point(6, 62)
        Me.DgvMstIteminventoryruleprice.Name = "DgvMstIteminventoryruleprice"
        Me.DgvMstIteminventoryruleprice.Size = New System.Drawing.Size(707, 126)
        Me.DgvMstIteminventoryruleprice.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(378, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Disc."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(433, 36)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.TabIndex = 11
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(545, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Sell Net"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(610, 36)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 9
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(190, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Sell Now"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(259, 36)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'obj_Iteminventory_buypricedefault
        '
        Me.obj_Iteminventory_buypricedefault.Location = New System.Drawing.Point(72, 10)
        Me.obj_Iteminventory_buypricedefault.Name = "obj_Iteminventory_buypricedefault"
        Me.obj_Iteminventory_buypricedefault.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventory_buypricedefault.TabIndex = 4
        Me.obj_Iteminventory_buypricedefault.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Iteminventory_sellpricedefault
        '
        Me.lbl_Iteminventory_sellpricedefault.Location = New System.Drawing.Point(18, 40)
        Me.lbl_Iteminventory_sellpricedefault.Name = "lbl_Iteminventory_sellpricedefault"
        Me.lbl_Iteminventory_sellpricedefault.Size = New System.Drawing.Size(42, 13)
        Me.lbl_Iteminventory_sellpricedefault.TabIndex = 3
        Me.lbl_Iteminventory_sellpricedefault.Text = "Sell"
        Me.lbl_Iteminventory_sellpricedefault.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_sellpricedefault
        '
        Me.obj_Iteminventory_sellpricedefault.Location = New System.Drawing.Point(72, 36)
        Me.obj_Iteminventory_sellpricedefault.Name = "obj_Iteminventory_sellpricedefault"
        Me.obj_Iteminventory_sellpricedefault.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventory_sellpricedefault.TabIndex = 5
        Me.obj_Iteminventory_sellpricedefault.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Iteminventory_buypricedefault
        '
        Me.lbl_Iteminventory_buypricedefault.Location = New System.Drawing.Point(15, 14)
        Me.lbl_Iteminventory_buypricedefault.Name = "lbl_Iteminventory_buypricedefault"
        Me.lbl_Iteminventory_buypricedefault.Size = New System.Drawing.Size(45, 13)
        Me.lbl_Iteminventory_buypricedefault.TabIndex = 2
        Me.lbl_Iteminventory_buypricedefault.Text = "Buy"
        Me.lbl_Iteminventory_buypricedefault.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ftabDataDetil_DiscountRule
        '
        Me.ftabDataDetil_DiscountRule.BackColor = System.Drawing.Color.Plum
        Me.ftabDataDetil_DiscountRule.Controls.Add(Me.DgvMstIteminventoryruledisc)
        Me.ftabDataDetil_DiscountRule.Controls.Add(Me.lbl_Iteminventory_discountdefault)
        Me.ftabDataDetil_DiscountRule.Controls.Add(Me.obj_Iteminventory_discountdefault)
        Me.ftabDataDetil_DiscountRule.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_DiscountRule.Name = "ftabDataDetil_DiscountRule"
        Me.ftabDataDetil_DiscountRule.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_DiscountRule.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_DiscountRule.TabIndex = 3
        Me.ftabDataDetil_DiscountRule.Text = "Discount Rule"
        '
        'DgvMstIteminventoryruledisc
        '
        Me.DgvMstIteminventoryruledisc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventoryruledisc.Location = New System.Drawing.Point(6, 39)
        Me.DgvMstIteminventoryruledisc.Name = "DgvMstIteminventoryruledisc"
        Me.DgvMstIteminventoryruledisc.Size = New System.Drawing.Size(707, 156)
        Me.DgvMstIteminventoryruledisc.TabIndex = 13
        '
        'lbl_Iteminventory_discountdefault
        '
        Me.lbl_Iteminventory_discountdefault.Location = New System.Drawing.Point(2, 17)
        Me.lbl_Iteminventory_discountdefault.Name = "lbl_Iteminventory_discountdefault"
        Me.lbl_Iteminventory_discountdefault.Size = New System.Drawing.Size(56, 13)
        Me.lbl_Iteminventory_discountdefault.TabIndex = 2
        Me.lbl_Iteminventory_discountdefault.Text = "Discount"
        Me.lbl_Iteminventory_discountdefault.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_discountdefault
        '
        Me.obj_Iteminventory_discountdefault.Location = New System.Drawing.Point(70, 13)
        Me.obj_Iteminventory_discountdefault.Name = "obj_Iteminventory_discountdefault"
        Me.obj_Iteminventory_discountdefault.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventory_discountdefault.TabIndex = 3
        Me.obj_Iteminventory_discountdefault.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ftabDataDetil_MemberOf
        '
        Me.ftabDataDetil_MemberOf.BackColor = System.Drawing.Color.Khaki
        Me.ftabDataDetil_MemberOf.Controls.Add(Me.obj_Iteminventorygroup_id)
        Me.ftabDataDetil_MemberOf.Controls.Add(Me.lbl_Iteminventorytype_id)
        Me.ftabDataDetil_MemberOf.Controls.Add(Me.obj_Iteminventorytype_id)
        Me.ftabDataDetil_MemberOf.Controls.Add(Me.lbl_Iteminventorysubgroup_id)
        Me.ftabDataDetil_MemberOf.Controls.Add(Me.obj_Iteminventorysubgroup_id)
        Me.ftabDataDetil_MemberOf.Controls.Add(Me.lbl_Iteminventorysubtype_id)
        Me.ftabDataDetil_MemberOf.Controls.Add(Me.lbl_Iteminventorygroup_id)
        Me.ftabDataDetil_MemberOf.Controls.Add(Me.obj_Iteminventorysubtype_id)
        Me.ftabDataDetil_MemberOf.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_MemberOf.Name = "ftabDataDetil_MemberOf"
        Me.ftabDataDetil_MemberOf.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_MemberOf.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_MemberOf.TabIndex = 1
        Me.ftabDataDetil_MemberOf.Text = "Member Of"
        '
        'obj_Iteminventorygroup_id
        '
        Me.obj_Iteminventorygroup_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorygroup_id.Location = New System.Drawing.Point(88, 63)
        Me.obj_Iteminventorygroup_id.Name = "obj_Iteminventorygroup_id"
        Me.obj_Iteminventorygroup_id.ReadOnly = True
        Me.obj_Iteminventorygroup_id.Size = New System.Drawing.Size(130, 20)
        Me.obj_Iteminventorygroup_id.TabIndex = 7
        '
        'lbl_Iteminventorytype_id
        '
        Me.lbl_Iteminventorytype_id.Location = New System.Drawing.Point(28, 15)
        Me.lbl_Iteminventorytype_id.Name = "lbl_Iteminventorytype_id"
        Me.lbl_Iteminventorytype_id.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Iteminventorytype_id.TabIndex = 5
        Me.lbl_Iteminventorytype_id.Text = "Type"
        Me.lbl_Iteminventorytype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorytype_id
        '
        Me.obj_Iteminventorytype_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorytype_id.Location = New System.Drawing.Point(88, 11)
        Me.obj_Iteminventorytype_id.Name = "obj_Iteminventorytype_id"
        Me.obj_Iteminventorytype_id.ReadOnly = True
        Me.obj_Iteminventorytype_id.Size = New System.Drawing.Size(130, 20)
        Me.obj_Iteminventorytype_id.TabIndex = 8
        '
        'lbl_Iteminventorysubgroup_id
        '
        Me.lbl_Iteminventorysubgroup_id.Location = New System.Drawing.Point(6, 93)
        Me.lbl_Iteminventorysubgroup_id.Name = "lbl_Iteminventorysubgroup_id"
        Me.lbl_Iteminventorysubgroup_id.Size = New System.Drawing.Size(70, 13)
        Me.lbl_Iteminventorysubgroup_id.TabIndex = 2
        Me.lbl_Iteminventorysubgroup_id.Text = "SubGroup"
        Me.lbl_Iteminventorysubgroup_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_id
        '
        Me.obj_Iteminventorysubgroup_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubgroup_id.Location = New System.Drawing.Point(88, 89)
        Me.obj_Iteminventorysubgroup_id.Name = "obj_Iteminventorysubgroup_id"
        Me.obj_Iteminventorysubgroup_id.ReadOnly = True
        Me.obj_Iteminventorysubgroup_id.Size = New System.Drawing.Size(130, 20)
        Me.obj_Iteminventorysubgroup_id.TabIndex = 9
        '
        'lbl_Iteminventorysubtype_id
        '
        Me.lbl_Iteminventorysubtype_id.Location = New System.Drawing.Point(22, 41)
        Me.lbl_Iteminventorysubtype_id.Name = "lbl_Iteminventorysubtype_id"
        Me.lbl_Iteminventorysubtype_id.Size = New System.Drawing.Size(54, 13)
        Me.lbl_Iteminventorysubtype_id.TabIndex = 3
        Me.lbl_Iteminventorysubtype_id.Text = "SubType"
        Me.lbl_Iteminventorysubtype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Iteminventorygroup_id
        '
        Me.lbl_Iteminventorygroup_id.Location = New System.Drawing.Point(25, 67)
        Me.lbl_Iteminventorygroup_id.Name = "lbl_Iteminventorygroup_id"
        Me.lbl_Iteminventorygroup_id.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Iteminventorygroup_id.TabIndex = 4
        Me.lbl_Iteminventorygroup_id.Text = "Group"
        Me.lbl_Iteminventorygroup_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubtype_id
        '
        Me.obj_Iteminventorysubtype_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubtype_id.Location = New System.Drawing.Point(88, 37)
        Me.obj_Iteminventorysubtype_id.Name = "obj_Iteminventorysubtype_id"
        Me.obj_Iteminventorysubtype_id.ReadOnly = True
        Me.obj_Iteminventorysubtype_id.Size = New System.Drawing.Size(130, 20)
        Me.obj_Iteminventorysubtype_id.TabIndex = 6
        '
        'ftabDataDetil_Cost
        '
        Me.ftabDataDetil_Cost.BackColor = System.Drawing.Color.Snow
        Me.ftabDataDetil_Cost.Controls.Add(Me.lblRecalculateCosting)
        Me.ftabDataDetil_Cost.Controls.Add(Me.btnRecalculateCosting)
        Me.ftabDataDetil_Cost.Controls.Add(Me.DgvMstIteminventorycost)
        Me.ftabDataDetil_Cost.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Cost.Name = "ftabDataDetil_Cost"
        Me.ftabDataDetil_Cost.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_Cost.TabIndex = 8
        Me.ftabDataDetil_Cost.Text = "Costing"
        '
        'lblRecalculateCosting
        '
        Me.lblRecalculateCosting.AutoSize = True
        Me.lblRecalculateCosting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecalculateCosting.Location = New System.Drawing.Point(93, 13)
        Me.lblRecalculateCosting.Name = "lblRecalculateCosting"
        Me.lblRecalculateCosting.Size = New System.Drawing.Size(304, 13)
        Me.lblRecalculateCosting.TabIndex = 12
        Me.lblRecalculateCosting.Text = "Recalculate cost (Receiveing Voucher and Production Cost In)"
        '
        'btnRecalculateCosting
        '
        Me.btnRecalculateCosting.Location = New System.Drawing.Point(6, 8)
        Me.btnRecalculateCosting.Name = "btnRecalculateCosting"
        Me.btnRecalculateCosting.Size = New System.Drawing.Size(81, 23)
        Me.btnRecalculateCosting.TabIndex = 11
        Me.btnRecalculateCosting.Text = "Re-Calculate"
        Me.btnRecalculateCosting.UseVisualStyleBackColor = True
        '
        'DgvMstIteminventorycost
        '
        Me.DgvMstIteminventorycost.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorycost.Location = New System.Drawing.Point(6, 37)
        Me.DgvMstIteminventorycost.Name = "DgvMstIteminventorycost"
        Me.DgvMstIteminventorycost.Size = New System.Drawing.Size(707, 154)
        Me.DgvMstIteminventorycost.TabIndex = 5
        '
        'ftabDataDetil_Buffering
        '
        Me.ftabDataDetil_Buffering.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ftabDataDetil_Buffering.Controls.Add(Me.DgvMstIteminventorybuffer)
        Me.ftabDataDetil_Buffering.Controls.Add(Me.obj_Iteminventory_minsupplies)
        Me.ftabDataDetil_Buffering.Controls.Add(Me.lbl_Iteminventory_maxsupplies)
        Me.ftabDataDetil_Buffering.Controls.Add(Me.obj_Iteminventory_maxsupplies)
        Me.ftabDataDetil_Buffering.Controls.Add(Me.lbl_Iteminventory_minsupplies)
        Me.ftabDataDetil_Buffering.Controls.Add(Me.obj_Iteminventory_isbufferenable)
        Me.ftabDataDetil_Buffering.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Buffering.Name = "ftabDataDetil_Buffering"
        Me.ftabDataDetil_Buffering.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Buffering.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_Buffering.TabIndex = 4
        Me.ftabDataDetil_Buffering.Text = "Buffering"
        '
        'DgvMstIteminventorybuffer
        '
        Me.DgvMstIteminventorybuffer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorybuffer.Location = New System.Drawing.Point(6, 37)
        Me.DgvMstIteminventorybuffer.Name = "DgvMstIteminventorybuffer"
        Me.DgvMstIteminventorybuffer.Size = New System.Drawing.Size(707, 151)
        Me.DgvMstIteminventorybuffer.TabIndex = 3
        '
        'obj_Iteminventory_minsupplies
        '
        Me.obj_Iteminventory_minsupplies.Location = New System.Drawing.Point(175, 12)
        Me.obj_Iteminventory_minsupplies.Name = "obj_Iteminventory_minsupplies"
        Me.obj_Iteminventory_minsupplies.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventory_minsupplies.TabIndex = 1
        Me.obj_Iteminventory_minsupplies.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Iteminventory_maxsupplies
        '
        Me.lbl_Iteminventory_maxsupplies.Location = New System.Drawing.Point(281, 16)
        Me.lbl_Iteminventory_maxsupplies.Name = "lbl_Iteminventory_maxsupplies"
        Me.lbl_Iteminventory_maxsupplies.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Iteminventory_maxsupplies.TabIndex = 0
        Me.lbl_Iteminventory_maxsupplies.Text = "Max"
        Me.lbl_Iteminventory_maxsupplies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_maxsupplies
        '
        Me.obj_Iteminventory_maxsupplies.Location = New System.Drawing.Point(340, 12)
        Me.obj_Iteminventory_maxsupplies.Name = "obj_Iteminventory_maxsupplies"
        Me.obj_Iteminventory_maxsupplies.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventory_maxsupplies.TabIndex = 1
        Me.obj_Iteminventory_maxsupplies.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_Iteminventory_minsupplies
        '
        Me.lbl_Iteminventory_minsupplies.Location = New System.Drawing.Point(120, 16)
        Me.lbl_Iteminventory_minsupplies.Name = "lbl_Iteminventory_minsupplies"
        Me.lbl_Iteminventory_minsupplies.Size = New System.Drawing.Size(47, 13)
        Me.lbl_Iteminventory_minsupplies.TabIndex = 0
        Me.lbl_Iteminventory_minsupplies.Text = "Min"
        Me.lbl_Iteminventory_minsupplies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_isbufferenable
        '
        Me.obj_Iteminventory_isbufferenable.AutoSize = True
        Me.obj_Iteminventory_isbufferenable.Location = New System.Drawing.Point(16, 14)
        Me.obj_Iteminventory_isbufferenable.Name = "obj_Iteminventory_isbufferenable"
        Me.obj_Iteminventory_isbufferenable.Size = New System.Drawing.Size(90, 17)
        Me.obj_Iteminventory_isbufferenable.TabIndex = 2
        Me.obj_Iteminventory_isbufferenable.Text = "Buffer Enable"
        Me.obj_Iteminventory_isbufferenable.UseVisualStyleBackColor = True
        '
        'ftabDataDetil_Component
        '
        Me.ftabDataDetil_Component.BackColor = System.Drawing.Color.LightSalmon
        Me.ftabDataDetil_Component.Controls.Add(Me.DgvMstIteminventorycomp)
        Me.ftabDataDetil_Component.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Component.Name = "ftabDataDetil_Component"
        Me.ftabDataDetil_Component.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Component.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_Component.TabIndex = 5
        Me.ftabDataDetil_Component.Text = "Component"
        '
        'DgvMstIteminventorycomp
        '
        Me.DgvMstIteminventorycomp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorycomp.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstIteminventorycomp.Name = "DgvMstIteminventorycomp"
        Me.DgvMstIteminventorycomp.Size = New System.Drawing.Size(707, 182)
        Me.DgvMstIteminventorycomp.TabIndex = 1
        '
        'ftabDataDetil_Saldo
        '
        Me.ftabDataDetil_Saldo.BackColor = System.Drawing.Color.CornflowerBlue
        Me.ftabDataDetil_Saldo.Controls.Add(Me.obj_AppBeginBalance_IsLocked)
        Me.ftabDataDetil_Saldo.Controls.Add(Me.obj_AccBeginBalaceJurnal_id)
        Me.ftabDataDetil_Saldo.Controls.Add(Me.Label10)
        Me.ftabDataDetil_Saldo.Controls.Add(Me.obj_AccBeginBalaceYear)
        Me.ftabDataDetil_Saldo.Controls.Add(Me.Label9)
        Me.ftabDataDetil_Saldo.Controls.Add(Me.DgvBeginBalaceInventory)
        Me.ftabDataDetil_Saldo.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Saldo.Name = "ftabDataDetil_Saldo"
        Me.ftabDataDetil_Saldo.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_Saldo.TabIndex = 7
        Me.ftabDataDetil_Saldo.Text = "Saldo"
        '
        'obj_AppBeginBalance_IsLocked
        '
        Me.obj_AppBeginBalance_IsLocked.AutoSize = True
        Me.obj_AppBeginBalance_IsLocked.Enabled = False
        Me.obj_AppBeginBalance_IsLocked.Location = New System.Drawing.Point(434, 12)
        Me.obj_AppBeginBalance_IsLocked.Name = "obj_AppBeginBalance_IsLocked"
        Me.obj_AppBeginBalance_IsLocked.Size = New System.Drawing.Size(62, 17)
        Me.obj_AppBeginBalance_IsLocked.TabIndex = 17
        Me.obj_AppBeginBalance_IsLocked.Text = "Locked"
        Me.obj_AppBeginBalance_IsLocked.UseVisualStyleBackColor = True
        '
        'obj_AccBeginBalaceJurnal_id
        '
        Me.obj_AccBeginBalaceJurnal_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_AccBeginBalaceJurnal_id.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.obj_AccBeginBalaceJurnal_id.Location = New System.Drawing.Point(271, 10)
        Me.obj_AccBeginBalaceJurnal_id.Name = "obj_AccBeginBalaceJurnal_id"
        Me.obj_AccBeginBalaceJurnal_id.ReadOnly = True
        Me.obj_AccBeginBalaceJurnal_id.Size = New System.Drawing.Size(114, 20)
        Me.obj_AccBeginBalaceJurnal_id.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(150, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Inventory Moving ID"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_AccBeginBalaceYear
        '
        Me.obj_AccBeginBalaceYear.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_AccBeginBalaceYear.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.obj_AccBeginBalaceYear.Location = New System.Drawing.Point(53, 10)
        Me.obj_AccBeginBalaceYear.Name = "obj_AccBeginBalaceYear"
        Me.obj_AccBeginBalaceYear.ReadOnly = True
        Me.obj_AccBeginBalaceYear.Size = New System.Drawing.Size(73, 20)
        Me.obj_AccBeginBalaceYear.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(11, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Year"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DgvBeginBalaceInventory
        '
        Me.DgvBeginBalaceInventory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvBeginBalaceInventory.Location = New System.Drawing.Point(6, 36)
        Me.DgvBeginBalaceInventory.Name = "DgvBeginBalaceInventory"
        Me.DgvBeginBalaceInventory.Size = New System.Drawing.Size(707, 152)
        Me.DgvBeginBalaceInventory.TabIndex = 2
        '
        'ftabDataDetil_Property
        '
        Me.ftabDataDetil_Property.BackColor = System.Drawing.Color.YellowGreen
        Me.ftabDataDetil_Property.Controls.Add(Me.DgvMstIteminventoryprop)
        Me.ftabDataDetil_Property.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Property.Name = "ftabDataDetil_Property"
        Me.ftabDataDetil_Property.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Property.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_Property.TabIndex = 0
        Me.ftabDataDetil_Property.Text = "Property"
        '
        'DgvMstIteminventoryprop
        '
        Me.DgvMstIteminventoryprop.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventoryprop.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstIteminventoryprop.Name = "DgvMstIteminventoryprop"
        Me.DgvMstIteminventoryprop.Size = New System.Drawing.Size(707, 182)
        Me.DgvMstIteminventoryprop.TabIndex = 0
        '
        'ftabDataDetil_Log
        '
        Me.ftabDataDetil_Log.BackColor = System.Drawing.Color.LemonChiffon
        Me.ftabDataDetil_Log.Controls.Add(Me.DgvMstIteminventorylog)
        Me.ftabDataDetil_Log.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Log.Name = "ftabDataDetil_Log"
        Me.ftabDataDetil_Log.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Log.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_Log.TabIndex = 6
        Me.ftabDataDetil_Log.Text = "Log"
        '
        'DgvMstIteminventorylog
        '
        Me.DgvMstIteminventorylog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorylog.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstIteminventorylog.Name = "DgvMstIteminventorylog"
        Me.DgvMstIteminventorylog.Size = New System.Drawing.Size(707, 182)
        Me.DgvMstIteminventorylog.TabIndex = 1
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Iteminventory_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Iteminventory_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Iteminventory_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Iteminventory_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Iteminventory_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Iteminventory_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Iteminventory_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Iteminventory_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Rowid)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Rowid)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 194)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Iteminventory_modifyby
        '
        Me.obj_Iteminventory_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventory_modifyby.Location = New System.Drawing.Point(127, 76)
        Me.obj_Iteminventory_modifyby.Name = "obj_Iteminventory_modifyby"
        Me.obj_Iteminventory_modifyby.ReadOnly = True
        Me.obj_Iteminventory_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventory_modifyby.TabIndex = 1
        '
        'lbl_Iteminventory_modifydate
        '
        Me.lbl_Iteminventory_modifydate.Location = New System.Drawing.Point(31, 106)
        Me.lbl_Iteminventory_modifydate.Name = "lbl_Iteminventory_modifydate"
        Me.lbl_Iteminventory_modifydate.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Iteminventory_modifydate.TabIndex = 0
        Me.lbl_Iteminventory_modifydate.Text = "Modify Date"
        Me.lbl_Iteminventory_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_modifydate
        '
        Me.obj_Iteminventory_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventory_modifydate.Location = New System.Drawing.Point(127, 102)
        Me.obj_Iteminventory_modifydate.Name = "obj_Iteminventory_modifydate"
        Me.obj_Iteminventory_modifydate.ReadOnly = True
        Me.obj_Iteminventory_modifydate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Iteminventory_modifydate.TabIndex = 1
        '
        'lbl_Iteminventory_modifyby
        '
        Me.lbl_Iteminventory_modifyby.Location = New System.Drawing.Point(31, 80)
        Me.lbl_Iteminventory_modifyby.Name = "lbl_Iteminventory_modifyby"
        Me.lbl_Iteminventory_modifyby.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Iteminventory_modifyby.TabIndex = 0
        Me.lbl_Iteminventory_modifyby.Text = "Modify By"
        Me.lbl_Iteminventory_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Iteminventory_createdate
        '
        Me.lbl_Iteminventory_createdate.Location = New System.Drawing.Point(31, 54)
        Me.lbl_Iteminventory_createdate.Name = "lbl_Iteminventory_createdate"
        Me.lbl_Iteminventory_createdate.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Iteminventory_createdate.TabIndex = 0
        Me.lbl_Iteminventory_createdate.Text = "Create Date"
        Me.lbl_Iteminventory_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_createdate
        '
        Me.obj_Iteminventory_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventory_createdate.Location = New System.Drawing.Point(127, 50)
        Me.obj_Iteminventory_createdate.Name = "obj_Iteminventory_createdate"
        Me.obj_Iteminventory_createdate.ReadOnly = True
        Me.obj_Iteminventory_createdate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Iteminventory_createdate.TabIndex = 1
        '
        'lbl_Iteminventory_createby
        '
        Me.lbl_Iteminventory_createby.Location = New System.Drawing.Point(31, 28)
        Me.lbl_Iteminventory_createby.Name = "lbl_Iteminventory_createby"
        Me.lbl_Iteminventory_createby.Size = New System.Drawing.Size(84, 13)
        Me.lbl_Iteminventory_createby.TabIndex = 0
        Me.lbl_Iteminventory_createby.Text = "Create By"
        Me.lbl_Iteminventory_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_createby
        '
        Me.obj_Iteminventory_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventory_createby.Location = New System.Drawing.Point(127, 24)
        Me.obj_Iteminventory_createby.Name = "obj_Iteminventory_createby"
        Me.obj_Iteminventory_createby.ReadOnly = True
        Me.obj_Iteminventory_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventory_createby.TabIndex = 1
        '
        'obj_Rowid
        '
        Me.obj_Rowid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rowid.Location = New System.Drawing.Point(400, 24)
        Me.obj_Rowid.Name = "obj_Rowid"
        Me.obj_Rowid.ReadOnly = True
        Me.obj_Rowid.Size = New System.Drawing.Size(300, 20)
        Me.obj_Rowid.TabIndex = 1
        '
        'lbl_Rowid
        '
        Me.lbl_Rowid.Location = New System.Drawing.Point(295, 28)
        Me.lbl_Rowid.Name = "lbl_Rowid"
        Me.lbl_Rowid.Size = New System.Drawing.Size(93, 13)
        Me.lbl_Rowid.TabIndex = 0
        Me.lbl_Rowid.Text = "Rowid"
        Me.lbl_Rowid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_isdefaultcost)
        Me.PnlDataMaster.Controls.Add(Me.txtImageAddress)
        Me.PnlDataMaster.Controls.Add(Me.btnBrowse)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventoryunit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventoryunittype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Picture)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventory_format)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventory_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_format)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Channel_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Channel_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventory_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_factorycode)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventory_factorycode)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventoryunittype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventoryunit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_article)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Season_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Season_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventory_article)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_material)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventory_material)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_isassembly)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventory_descr)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_color)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_descr)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventory_color)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_isdisabled)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventory_size)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventory_size)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 235)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Iteminventory_isdefaultcost
        '
        Me.obj_Iteminventory_isdefaultcost.AutoSize = True
        Me.obj_Iteminventory_isdefaultcost.Location = New System.Drawing.Point(434, 70)
        Me.obj_Iteminventory_isdefaultcost.Name = "obj_Iteminventory_isdefaultcost"
        Me.obj_Iteminventory_isdefaultcost.Size = New System.Drawing.Size(84, 17)
        Me.obj_Iteminventory_isdefaultcost.TabIndex = 11
        Me.obj_Iteminventory_isdefaultcost.Text = "Default Cost"
        Me.obj_Iteminventory_isdefaultcost.UseVisualStyleBackColor = True
        '
        'txtImageAddress
        '
        Me.txtImageAddress.BackColor = System.Drawing.Color.Gainsboro
        Me.txtImageAddress.Location = New System.Drawing.Point(535, 204)
        Me.txtImageAddress.Name = "txtImageAddress"
        Me.txtImageAddress.ReadOnly = True
        Me.txtImageAddress.Size = New System.Drawing.Size(104, 20)
        Me.txtImageAddress.TabIndex = 9
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(645, 204)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 20)
        Me.btnBrowse.TabIndex = 8
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'obj_Region_id
        '
        Me.obj_Region_id.FormattingEnabled = True
        Me.obj_Region_id.Location = New System.Drawing.Point(73, 204)
        Me.obj_Region_id.Name = "obj_Region_id"
        Me.obj_Region_id.Size = New System.Drawing.Size(125, 21)
        Me.obj_Region_id.TabIndex = 7
        '
        'obj_Iteminventoryunit_id
        '
        Me.obj_Iteminventoryunit_id.FormattingEnabled = True
        Me.obj_Iteminventoryunit_id.Location = New System.Drawing.Point(266, 175)
        Me.obj_Iteminventoryunit_id.Name = "obj_Iteminventoryunit_id"
        Me.obj_Iteminventoryunit_id.Size = New System.Drawing.Size(100, 21)
        Me.obj_Iteminventoryunit_id.TabIndex = 6
        '
        'obj_Iteminventoryunittype_id
        '
        Me.obj_Iteminventoryunittype_id.FormattingEnabled = True
        Me.obj_Iteminventoryunittype_id.Location = New System.Drawing.Point(73, 175)
        Me.obj_Iteminventoryunittype_id.Name = "obj_Iteminventoryunittype_id"
        Me.obj_Iteminventoryunittype_id.Size = New System.Drawing.Size(125, 21)
        Me.obj_Iteminventoryunittype_id.TabIndex = 4
        '
        'obj_Picture
        '
        Me.obj_Picture.Location = New System.Drawing.Point(535, 12)
        Me.obj_Picture.Name = "obj_Picture"
        Me.obj_Picture.Size = New System.Drawing.Size(185, 178)
        Me.obj_Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.obj_Picture.TabIndex = 3
        Me.obj_Picture.TabStop = False
        '
        'obj_Iteminventory_id
        '
        Me.obj_Iteminventory_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventory_id.Location = New System.Drawing.Point(73, 12)
        Me.obj_Iteminventory_id.Name = "obj_Iteminventory_id"
        Me.obj_Iteminventory_id.ReadOnly = True
        Me.obj_Iteminventory_id.Size = New System.Drawing.Size(107, 20)
        Me.obj_Iteminventory_id.TabIndex = 1
        '
        'lbl_Iteminventory_format
        '
        Me.lbl_Iteminventory_format.Location = New System.Drawing.Point(210, 208)
        Me.lbl_Iteminventory_format.Name = "lbl_Iteminventory_format"
        Me.lbl_Iteminventory_format.Size = New System.Drawing.Size(44, 13)
        Me.lbl_Iteminventory_format.TabIndex = 0
        Me.lbl_Iteminventory_format.Text = "Format"
        Me.lbl_Iteminventory_format.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Iteminventory_id
        '
        Me.lbl_Iteminventory_id.Location = New System.Drawing.Point(10, 16)
        Me.lbl_Iteminventory_id.Name = "lbl_Iteminventory_id"
        Me.lbl_Iteminventory_id.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Iteminventory_id.TabIndex = 0
        Me.lbl_Iteminventory_id.Text = "ID"
        Me.lbl_Iteminventory_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_format
        '
        Me.obj_Iteminventory_format.Location = New System.Drawing.Point(266, 204)
        Me.obj_Iteminventory_format.Name = "obj_Iteminventory_format"
        Me.obj_Iteminventory_format.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventory_format.TabIndex = 1
        '
        'lbl_Channel_id
        '
        Me.lbl_Channel_id.Location = New System.Drawing.Point(354, 128)
        Me.lbl_Channel_id.Name = "lbl_Channel_id"
        Me.lbl_Channel_id.Size = New System.Drawing.Size(68, 13)
        Me.lbl_Channel_id.TabIndex = 0
        Me.lbl_Channel_id.Text = "Channel"
        Me.lbl_Channel_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_name
        '
        Me.obj_Iteminventory_name.Location = New System.Drawing.Point(73, 40)
        Me.obj_Iteminventory_name.Name = "obj_Iteminventory_name"
        Me.obj_Iteminventory_name.Size = New System.Drawing.Size(325, 20)
        Me.obj_Iteminventory_name.TabIndex = 1
        '
        'obj_Channel_id
        '
        Me.obj_Channel_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Channel_id.Location = New System.Drawing.Point(434, 124)
        Me.obj_Channel_id.Name = "obj_Channel_id"
        Me.obj_Channel_id.ReadOnly = True
        Me.obj_Channel_id.Size = New System.Drawing.Size(57, 20)
        Me.obj_Channel_id.TabIndex = 1
        '
        'lbl_Iteminventory_name
        '
        Me.lbl_Iteminventory_name.Location = New System.Drawing.Point(10, 44)
        Me.lbl_Iteminventory_name.Name = "lbl_Iteminventory_name"
        Me.lbl_Iteminventory_name.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Iteminventory_name.TabIndex = 0
        Me.lbl_Iteminventory_name.Text = "Name"
        Me.lbl_Iteminventory_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_factorycode
        '
        Me.obj_Iteminventory_factorycode.Location = New System.Drawing.Point(247, 12)
        Me.obj_Iteminventory_factorycode.Name = "obj_Iteminventory_factorycode"
        Me.obj_Iteminventory_factorycode.Size = New System.Drawing.Size(151, 20)
        Me.obj_Iteminventory_factorycode.TabIndex = 1
        '
        'lbl_Iteminventory_factorycode
        '
        Me.lbl_Iteminventory_factorycode.Location = New System.Drawing.Point(186, 16)
        Me.lbl_Iteminventory_factorycode.Name = "lbl_Iteminventory_factorycode"
        Me.lbl_Iteminventory_factorycode.Size = New System.Drawing.Size(55, 13)
        Me.lbl_Iteminventory_factorycode.TabIndex = 0
        Me.lbl_Iteminventory_factorycode.Text = "F. Code"
        Me.lbl_Iteminventory_factorycode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Iteminventoryunittype_id
        '
        Me.lbl_Iteminventoryunittype_id.Location = New System.Drawing.Point(7, 179)
        Me.lbl_Iteminventoryunittype_id.Name = "lbl_Iteminventoryunittype_id"
        Me.lbl_Iteminventoryunittype_id.Size = New System.Drawing.Size(54, 13)
        Me.lbl_Iteminventoryunittype_id.TabIndex = 0
        Me.lbl_Iteminventoryunittype_id.Text = "UnitType"
        Me.lbl_Iteminventoryunittype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Iteminventoryunit_id
        '
        Me.lbl_Iteminventoryunit_id.Location = New System.Drawing.Point(213, 179)
        Me.lbl_Iteminventoryunit_id.Name = "lbl_Iteminventoryunit_id"
        Me.lbl_Iteminventoryunit_id.Size = New System.Drawing.Size(41, 13)
        Me.lbl_Iteminventoryunit_id.TabIndex = 0
        Me.lbl_Iteminventoryunit_id.Text = "Unit"
        Me.lbl_Iteminventoryunit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_article
        '
        Me.obj_Iteminventory_article.Location = New System.Drawing.Point(73, 68)
        Me.obj_Iteminventory_article.Name = "obj_Iteminventory_article"
        Me.obj_Iteminventory_article.Size = New System.Drawing.Size(176, 20)
        Me.obj_Iteminventory_article.TabIndex = 1
        '
        'lbl_Region_id
        '
        Me.lbl_Region_id.Location = New System.Drawing.Point(17, 208)
        Me.lbl_Region_id.Name = "lbl_Region_id"
        Me.lbl_Region_id.Size = New System.Drawing.Size(44, 13)
        Me.lbl_Region_id.TabIndex = 0
        Me.lbl_Region_id.Text = "Region"
        Me.lbl_Region_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Season_id
        '
        Me.lbl_Season_id.Location = New System.Drawing.Point(261, 72)
        Me.lbl_Season_id.Name = "lbl_Season_id"
        Me.lbl_Season_id.Size = New System.Drawing.Size(33, 13)
        Me.lbl_Season_id.TabIndex = 0
        Me.lbl_Season_id.Text = "SEA"
        Me.lbl_Season_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Season_id
        '
        Me.obj_Season_id.Location = New System.Drawing.Point(306, 68)
        Me.obj_Season_id.MaxLength = 3
        Me.obj_Season_id.Name = "obj_Season_id"
        Me.obj_Season_id.Size = New System.Drawing.Size(60, 20)
        Me.obj_Season_id.TabIndex = 1
        '
        'lbl_Iteminventory_article
        '
        Me.lbl_Iteminventory_article.Location = New System.Drawing.Point(10, 72)
        Me.lbl_Iteminventory_article.Name = "lbl_Iteminventory_article"
        Me.lbl_Iteminventory_article.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Iteminventory_article.TabIndex = 0
        Me.lbl_Iteminventory_article.Text = "Art."
        Me.lbl_Iteminventory_article.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_material
        '
        Me.obj_Iteminventory_material.Location = New System.Drawing.Point(73, 96)
        Me.obj_Iteminventory_material.Name = "obj_Iteminventory_material"
        Me.obj_Iteminventory_material.Size = New System.Drawing.Size(60, 20)
        Me.obj_Iteminventory_material.TabIndex = 1
        '
        'lbl_Iteminventory_material
        '
        Me.lbl_Iteminventory_material.Location = New System.Drawing.Point(25, 100)
        Me.lbl_Iteminventory_material.Name = "lbl_Iteminventory_material"
        Me.lbl_Iteminventory_material.Size = New System.Drawing.Size(36, 13)
        Me.lbl_Iteminventory_material.TabIndex = 0
        Me.lbl_Iteminventory_material.Text = "Mat"
        Me.lbl_Iteminventory_material.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_isassembly
        '
        Me.obj_Iteminventory_isassembly.AutoSize = True
        Me.obj_Iteminventory_isassembly.Location = New System.Drawing.Point(434, 42)
        Me.obj_Iteminventory_isassembly.Name = "obj_Iteminventory_isassembly"
        Me.obj_Iteminventory_isassembly.Size = New System.Drawing.Size(70, 17)
        Me.obj_Iteminventory_isassembly.TabIndex = 2
        Me.obj_Iteminventory_isassembly.Text = "Assembly"
        Me.obj_Iteminventory_isassembly.UseVisualStyleBackColor = True
        '
        'lbl_Iteminventory_descr
        '
        Me.lbl_Iteminventory_descr.Location = New System.Drawing.Point(13, 124)
        Me.lbl_Iteminventory_descr.Name = "lbl_Iteminventory_descr"
        Me.lbl_Iteminventory_descr.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Iteminventory_descr.TabIndex = 0
        Me.lbl_Iteminventory_descr.Text = "Descr"
        Me.lbl_Iteminventory_descr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_color
        '
        Me.obj_Iteminventory_color.Location = New System.Drawing.Point(189, 96)
        Me.obj_Iteminventory_color.Name = "obj_Iteminventory_color"
        Me.obj_Iteminventory_color.Size = New System.Drawing.Size(60, 20)
        Me.obj_Iteminventory_color.TabIndex = 1
        '
        'obj_Iteminventory_descr
        '
        Me.obj_Iteminventory_descr.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Iteminventory_descr.Location = New System.Drawing.Point(73, 124)
        Me.obj_Iteminventory_descr.Multiline = True
        Me.obj_Iteminventory_descr.Name = "obj_Iteminventory_descr"
        Me.obj_Iteminventory_descr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Iteminventory_descr.Size = New System.Drawing.Size(249, 43)
        Me.obj_Iteminventory_descr.TabIndex = 1
        '
        'lbl_Iteminventory_color
        '
        Me.lbl_Iteminventory_color.Location = New System.Drawing.Point(145, 100)
        Me.lbl_Iteminventory_color.Name = "lbl_Iteminventory_color"
        Me.lbl_Iteminventory_color.Size = New System.Drawing.Size(32, 13)
        Me.lbl_Iteminventory_color.TabIndex = 0
        Me.lbl_Iteminventory_color.Text = "Col"
        Me.lbl_Iteminventory_color.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventory_isdisabled
        '
        Me.obj_Iteminventory_isdisabled.AutoSize = True
        Me.obj_Iteminventory_isdisabled.Location = New System.Drawing.Point(434, 14)
        Me.obj_Iteminventory_isdisabled.Name = "obj_Iteminventory_isdisabled"
        Me.obj_Iteminventory_isdisabled.Size = New System.Drawing.Size(67, 17)
        Me.obj_Iteminventory_isdisabled.TabIndex = 2
        Me.obj_Iteminventory_isdisabled.Text = "Disabled"
        Me.obj_Iteminventory_isdisabled.UseVisualStyleBackColor = True
        '
        'obj_Iteminventory_size
        '
        Me.obj_Iteminventory_size.Location = New System.Drawing.Point(306, 96)
        Me.obj_Iteminventory_size.Name = "obj_Iteminventory_size"
        Me.obj_Iteminventory_size.Size = New System.Drawing.Size(60, 20)
        Me.obj_Iteminventory_size.TabIndex = 1
        '
        'lbl_Iteminventory_size
        '
        Me.lbl_Iteminventory_size.Location = New System.Drawing.Point(258, 100)
        Me.lbl_Iteminventory_size.Name = "lbl_Iteminventory_size"
        Me.lbl_Iteminventory_size.Size = New System.Drawing.Size(36, 13)
        Me.lbl_Iteminventory_size.TabIndex = 0
        Me.lbl_Iteminventory_size.Text = "Size"
        Me.lbl_Iteminventory_size.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 473)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 12)
        Me.PnlDataFooter.TabIndex = 2
        '
        'OpenFile
        '
        Me.OpenFile.FileName = "OpenFile"
        '
        'lbrow
        '
        Me.lbrow.Name = "lbrow"
        Me.lbrow.Size = New System.Drawing.Size(33, 22)
        Me.lbrow.Text = "Rows"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'bnrow
        '
        Me.bnrow.Name = "bnrow"
        Me.bnrow.Size = New System.Drawing.Size(50, 21)
        Me.bnrow.Text = "0"
        '
        'lbof
        '
        Me.lbof.Name = "lbof"
        Me.lbof.Size = New System.Drawing.Size(17, 22)
        Me.lbof.Text = "of"
        '
        'uiMstIteminventory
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
        CType(Me.DgvMstIteminventory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfFooter.ResumeLayout(False)
        Me.PnlDfFooter.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_PricingRule.ResumeLayout(False)
        Me.ftabDataDetil_PricingRule.PerformLayout()
        CType(Me.DgvMstIteminventoryruleprice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_DiscountRule.ResumeLayout(False)
        Me.ftabDataDetil_DiscountRule.PerformLayout()
        CType(Me.DgvMstIteminventoryruledisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_MemberOf.ResumeLayout(False)
        Me.ftabDataDetil_MemberOf.PerformLayout()
        Me.ftabDataDetil_Cost.ResumeLayout(False)
        Me.ftabDataDetil_Cost.PerformLayout()
        CType(Me.DgvMstIteminventorycost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Buffering.ResumeLayout(False)
        Me.ftabDataDetil_Buffering.PerformLayout()
        CType(Me.DgvMstIteminventorybuffer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Component.ResumeLayout(False)
        CType(Me.DgvMstIteminventorycomp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Saldo.ResumeLayout(False)
        Me.ftabDataDetil_Saldo.PerformLayout()
        CType(Me.DgvBeginBalaceInventory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Property.ResumeLayout(False)
        CType(Me.DgvMstIteminventoryprop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Log.ResumeLayout(False)
        CType(Me.DgvMstIteminventorylog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        CType(Me.obj_Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
