<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstPtkp
    Inherits ADM03MSTPKWT.uiBase

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstPtkp))
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstPtkp = New System.Windows.Forms.DataGridView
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
        Me.lnkQueryBuilder = New System.Windows.Forms.LinkLabel
        Me.txtSearchAdv = New System.Windows.Forms.TextBox
        Me.lnkClear = New System.Windows.Forms.LinkLabel
        Me.chkSearchAdv = New System.Windows.Forms.CheckBox
        Me.txtSearchID = New System.Windows.Forms.TextBox
        Me.chkSearchID = New System.Windows.Forms.CheckBox
        Me.cboSearchCompany = New System.Windows.Forms.ComboBox
        Me.chkSearchCompany = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_Ptkp_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Ptkp_modifydate = New System.Windows.Forms.Label
        Me.lbl_Ptkp_modifyby = New System.Windows.Forms.Label
        Me.obj_Ptkp_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Ptkp_createdate = New System.Windows.Forms.Label
        Me.obj_Ptkp_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Ptkp_createby = New System.Windows.Forms.Label
        Me.obj_Ptkp_createby = New System.Windows.Forms.TextBox
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Ptkp_id = New System.Windows.Forms.TextBox
        Me.lbl_Ptkp_id = New System.Windows.Forms.Label
        Me.obj_Ptkp_name = New System.Windows.Forms.TextBox
        Me.lbl_Ptkp_name = New System.Windows.Forms.Label
        Me.obj_Ptkp_description = New System.Windows.Forms.TextBox
        Me.lbl_Ptkp_description = New System.Windows.Forms.Label
        Me.obj_Ptkp_amount = New System.Windows.Forms.TextBox
        Me.lbl_Ptkp_amount = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.obj_Company_id = New System.Windows.Forms.TextBox
        Me.lbl_Company_id = New System.Windows.Forms.Label
        Me.DgvMstPtkpdetail = New System.Windows.Forms.DataGridView
        Me.cboCategories = New System.Windows.Forms.ComboBox
        Me.chkCategories = New System.Windows.Forms.CheckBox
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstPtkp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        CType(Me.DgvMstPtkpdetail, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstPtkp)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstPtkp
        '
        Me.DgvMstPtkp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstPtkp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstPtkp.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstPtkp.Name = "DgvMstPtkp"
        Me.DgvMstPtkp.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstPtkp.TabIndex = 0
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
        Me.PnlDfSearch.Controls.Add(Me.cboCategories)
        Me.PnlDfSearch.Controls.Add(Me.chkCategories)
        Me.PnlDfSearch.Controls.Add(Me.lnkQueryBuilder)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchAdv)
        Me.PnlDfSearch.Controls.Add(Me.lnkClear)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchAdv)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchID)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchID)
        Me.PnlDfSearch.Controls.Add(Me.cboSearchCompany)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchCompany)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 111)
        Me.PnlDfSearch.TabIndex = 0
        '
        'lnkQueryBuilder
        '
        Me.lnkQueryBuilder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkQueryBuilder.AutoSize = True
        Me.lnkQueryBuilder.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkQueryBuilder.Location = New System.Drawing.Point(501, 42)
        Me.lnkQueryBuilder.Name = "lnkQueryBuilder"
        Me.lnkQueryBuilder.Size = New System.Drawing.Size(70, 13)
        Me.lnkQueryBuilder.TabIndex = 117
        Me.lnkQueryBuilder.TabStop = True
        Me.lnkQueryBuilder.Text = "Query Builder"
        Me.lnkQueryBuilder.Visible = False
        '
        'txtSearchAdv
        '
        Me.txtSearchAdv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearchAdv.Location = New System.Drawing.Point(457, 14)
        Me.txtSearchAdv.Name = "txtSearchAdv"
        Me.txtSearchAdv.Size = New System.Drawing.Size(261, 20)
        Me.txtSearchAdv.TabIndex = 115
        Me.txtSearchAdv.Visible = False
        '
        'lnkClear
        '
        Me.lnkClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkClear.AutoSize = True
        Me.lnkClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkClear.Location = New System.Drawing.Point(461, 42)
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.Size = New System.Drawing.Size(31, 13)
        Me.lnkClear.TabIndex = 116
        Me.lnkClear.TabStop = True
        Me.lnkClear.Text = "Clear"
        Me.lnkClear.Visible = False
        '
        'chkSearchAdv
        '
        Me.chkSearchAdv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSearchAdv.AutoSize = True
        Me.chkSearchAdv.Location = New System.Drawing.Point(372, 14)
        Me.chkSearchAdv.Name = "chkSearchAdv"
        Me.chkSearchAdv.Size = New System.Drawing.Size(79, 17)
        Me.chkSearchAdv.TabIndex = 114
        Me.chkSearchAdv.Text = "Adv.Seach"
        Me.chkSearchAdv.UseVisualStyleBackColor = True
        Me.chkSearchAdv.Visible = False
        '
        'txtSearchID
        '
        Me.txtSearchID.Location = New System.Drawing.Point(90, 39)
        Me.txtSearchID.Multiline = True
        Me.txtSearchID.Name = "txtSearchID"
        Me.txtSearchID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSearchID.Size = New System.Drawing.Size(261, 57)
        Me.txtSearchID.TabIndex = 113
        '
        'chkSearchID
        '
        Me.chkSearchID.AutoSize = True
        Me.chkSearchID.Location = New System.Drawing.Point(14, 38)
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
        Me.cboSearchCompany.Location = New System.Drawing.Point(457, 75)
        Me.cboSearchCompany.Name = "cboSearchCompany"
        Me.cboSearchCompany.Size = New System.Drawing.Size(121, 21)
        Me.cboSearchCompany.TabIndex = 1
        Me.cboSearchCompany.Visible = False
        '
        'chkSearchCompany
        '
        Me.chkSearchCompany.AutoSize = True
        Me.chkSearchCompany.Location = New System.Drawing.Point(370, 77)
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
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 488)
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
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Ptkp_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Ptkp_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Ptkp_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Ptkp_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Ptkp_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Ptkp_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Ptkp_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Ptkp_createby)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Ptkp_modifydate
        '
        Me.obj_Ptkp_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Ptkp_modifydate.Location = New System.Drawing.Point(188, 111)
        Me.obj_Ptkp_modifydate.Name = "obj_Ptkp_modifydate"
        Me.obj_Ptkp_modifydate.ReadOnly = True
        Me.obj_Ptkp_modifydate.Size = New System.Drawing.Size(150, 20)
        Me.obj_Ptkp_modifydate.TabIndex = 7
        '
        'lbl_Ptkp_modifydate
        '
        Me.lbl_Ptkp_modifydate.Location = New System.Drawing.Point(51, 111)
        Me.lbl_Ptkp_modifydate.Name = "lbl_Ptkp_modifydate"
        Me.lbl_Ptkp_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Ptkp_modifydate.TabIndex = 0
        Me.lbl_Ptkp_modifydate.Text = "Modify Date"
        Me.lbl_Ptkp_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Ptkp_modifyby
        '
        Me.lbl_Ptkp_modifyby.Location = New System.Drawing.Point(51, 84)
        Me.lbl_Ptkp_modifyby.Name = "lbl_Ptkp_modifyby"
        Me.lbl_Ptkp_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Ptkp_modifyby.TabIndex = 0
        Me.lbl_Ptkp_modifyby.Text = "Modify By"
        Me.lbl_Ptkp_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Ptkp_modifyby
        '
        Me.obj_Ptkp_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Ptkp_modifyby.Location = New System.Drawing.Point(188, 84)
        Me.obj_Ptkp_modifyby.Name = "obj_Ptkp_modifyby"
        Me.obj_Ptkp_modifyby.ReadOnly = True
        Me.obj_Ptkp_modifyby.Size = New System.Drawing.Size(150, 20)
        Me.obj_Ptkp_modifyby.TabIndex = 6
        '
        'lbl_Ptkp_createdate
        '
        Me.lbl_Ptkp_createdate.Location = New System.Drawing.Point(51, 58)
        Me.lbl_Ptkp_createdate.Name = "lbl_Ptkp_createdate"
        Me.lbl_Ptkp_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Ptkp_createdate.TabIndex = 0
        Me.lbl_Ptkp_createdate.Text = "Create Date"
        Me.lbl_Ptkp_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Ptkp_createdate
        '
        Me.obj_Ptkp_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Ptkp_createdate.Location = New System.Drawing.Point(188, 55)
        Me.obj_Ptkp_createdate.Name = "obj_Ptkp_createdate"
        Me.obj_Ptkp_createdate.ReadOnly = True
        Me.obj_Ptkp_createdate.Size = New System.Drawing.Size(150, 20)
        Me.obj_Ptkp_createdate.TabIndex = 5
        '
        'lbl_Ptkp_createby
        '
        Me.lbl_Ptkp_createby.Location = New System.Drawing.Point(51, 29)
        Me.lbl_Ptkp_createby.Name = "lbl_Ptkp_createby"
        Me.lbl_Ptkp_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Ptkp_createby.TabIndex = 0
        Me.lbl_Ptkp_createby.Text = "Create By"
        Me.lbl_Ptkp_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Ptkp_createby
        '
        Me.obj_Ptkp_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Ptkp_createby.Location = New System.Drawing.Point(188, 29)
        Me.obj_Ptkp_createby.Name = "obj_Ptkp_createby"
        Me.obj_Ptkp_createby.ReadOnly = True
        Me.obj_Ptkp_createby.Size = New System.Drawing.Size(150, 20)
        Me.obj_Ptkp_createby.TabIndex = 4
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Ptkp_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Ptkp_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Ptkp_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Ptkp_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Ptkp_description)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Ptkp_description)
        Me.PnlDataMaster.Controls.Add(Me.obj_Ptkp_amount)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Ptkp_amount)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Ptkp_id
        '
        Me.obj_Ptkp_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Ptkp_id.Location = New System.Drawing.Point(161, 40)
        Me.obj_Ptkp_id.Name = "obj_Ptkp_id"
        Me.obj_Ptkp_id.Size = New System.Drawing.Size(127, 20)
        Me.obj_Ptkp_id.TabIndex = 0
        '
        'lbl_Ptkp_id
        '
        Me.lbl_Ptkp_id.Location = New System.Drawing.Point(24, 40)
        Me.lbl_Ptkp_id.Name = "lbl_Ptkp_id"
        Me.lbl_Ptkp_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Ptkp_id.TabIndex = 0
        Me.lbl_Ptkp_id.Text = "ID"
        Me.lbl_Ptkp_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Ptkp_name
        '
        Me.obj_Ptkp_name.Location = New System.Drawing.Point(161, 66)
        Me.obj_Ptkp_name.Name = "obj_Ptkp_name"
        Me.obj_Ptkp_name.Size = New System.Drawing.Size(219, 20)
        Me.obj_Ptkp_name.TabIndex = 1
        '
        'lbl_Ptkp_name
        '
        Me.lbl_Ptkp_name.Location = New System.Drawing.Point(24, 66)
        Me.lbl_Ptkp_name.Name = "lbl_Ptkp_name"
        Me.lbl_Ptkp_name.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Ptkp_name.TabIndex = 0
        Me.lbl_Ptkp_name.Text = "Name"
        Me.lbl_Ptkp_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Ptkp_description
        '
        Me.obj_Ptkp_description.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Ptkp_description.Location = New System.Drawing.Point(161, 92)
        Me.obj_Ptkp_description.Multiline = True
        Me.obj_Ptkp_description.Name = "obj_Ptkp_description"
        Me.obj_Ptkp_description.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Ptkp_description.Size = New System.Drawing.Size(219, 51)
        Me.obj_Ptkp_description.TabIndex = 2
        '
        'lbl_Ptkp_description
        '
        Me.lbl_Ptkp_description.Location = New System.Drawing.Point(24, 92)
        Me.lbl_Ptkp_description.Name = "lbl_Ptkp_description"
        Me.lbl_Ptkp_description.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Ptkp_description.TabIndex = 0
        Me.lbl_Ptkp_description.Text = "Description"
        Me.lbl_Ptkp_description.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Ptkp_amount
        '
        Me.obj_Ptkp_amount.Location = New System.Drawing.Point(161, 149)
        Me.obj_Ptkp_amount.Name = "obj_Ptkp_amount"
        Me.obj_Ptkp_amount.Size = New System.Drawing.Size(100, 20)
        Me.obj_Ptkp_amount.TabIndex = 3
        '
        'lbl_Ptkp_amount
        '
        Me.lbl_Ptkp_amount.Location = New System.Drawing.Point(24, 156)
        Me.lbl_Ptkp_amount.Name = "lbl_Ptkp_amount"
        Me.lbl_Ptkp_amount.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Ptkp_amount.TabIndex = 0
        Me.lbl_Ptkp_amount.Text = "Amount"
        Me.lbl_Ptkp_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'obj_Company_id
        '
        Me.obj_Company_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Company_id.Location = New System.Drawing.Point(347, 127)
        Me.obj_Company_id.Name = "obj_Company_id"
        Me.obj_Company_id.Size = New System.Drawing.Size(126, 20)
        Me.obj_Company_id.TabIndex = 1
        Me.obj_Company_id.Visible = False
        '
        'lbl_Company_id
        '
        Me.lbl_Company_id.Location = New System.Drawing.Point(210, 127)
        Me.lbl_Company_id.Name = "lbl_Company_id"
        Me.lbl_Company_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Company_id.TabIndex = 0
        Me.lbl_Company_id.Text = "Company ID"
        Me.lbl_Company_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Company_id.Visible = False
        '
        'DgvMstPtkpdetail
        '
        Me.DgvMstPtkpdetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstPtkpdetail.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstPtkpdetail.Name = "DgvMstPtkpdetail"
        Me.DgvMstPtkpdetail.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstPtkpdetail.TabIndex = 0
        '
        'cboCategories
        '
        Me.cboCategories.BackColor = System.Drawing.Color.White
        Me.cboCategories.FormattingEnabled = True
        Me.cboCategories.Items.AddRange(New Object() {"ID", "NAME", "DESCRIPTION"})
        Me.cboCategories.Location = New System.Drawing.Point(90, 10)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(177, 21)
        Me.cboCategories.TabIndex = 145
        '
        'chkCategories
        '
        Me.chkCategories.AutoSize = True
        Me.chkCategories.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkCategories.Location = New System.Drawing.Point(14, 12)
        Me.chkCategories.Name = "chkCategories"
        Me.chkCategories.Size = New System.Drawing.Size(76, 17)
        Me.chkCategories.TabIndex = 144
        Me.chkCategories.Text = "Categories"
        Me.chkCategories.UseVisualStyleBackColor = True
        '
        'uiMstPtkp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstPtkp"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstPtkp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfFooter.ResumeLayout(False)
        Me.PnlDfFooter.PerformLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnList.ResumeLayout(False)
        Me.bnList.PerformLayout()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        CType(Me.DgvMstPtkpdetail, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents DgvMstPtkpdetail As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstPtkp As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchCompany As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchCompany As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Ptkp_id As System.Windows.Forms.Label
    Friend WithEvents obj_Ptkp_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Company_id As System.Windows.Forms.Label
    Friend WithEvents obj_Company_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Ptkp_name As System.Windows.Forms.Label
    Friend WithEvents obj_Ptkp_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Ptkp_description As System.Windows.Forms.Label
    Friend WithEvents obj_Ptkp_description As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Ptkp_amount As System.Windows.Forms.Label
    Friend WithEvents obj_Ptkp_amount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Ptkp_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Ptkp_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Ptkp_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Ptkp_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Ptkp_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Ptkp_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Ptkp_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Ptkp_modifydate As System.Windows.Forms.TextBox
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
    Friend WithEvents txtSearchAdv As System.Windows.Forms.TextBox
    Friend WithEvents lnkClear As System.Windows.Forms.LinkLabel
    Friend WithEvents chkSearchAdv As System.Windows.Forms.CheckBox
    Friend WithEvents txtSearchID As System.Windows.Forms.TextBox
    Friend WithEvents chkSearchID As System.Windows.Forms.CheckBox
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents chkCategories As System.Windows.Forms.CheckBox

End Class
