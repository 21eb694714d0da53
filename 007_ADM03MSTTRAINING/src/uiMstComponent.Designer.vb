<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstComponent
    Inherits ADM03MSTTRAINING.uiBase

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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstComponent))
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstComponent = New System.Windows.Forms.DataGridView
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
        Me.cboCategories = New System.Windows.Forms.ComboBox
        Me.chkCategories = New System.Windows.Forms.CheckBox
        Me.lnkQueryBuilder = New System.Windows.Forms.LinkLabel
        Me.txtSearchAdv = New System.Windows.Forms.TextBox
        Me.lnkClear = New System.Windows.Forms.LinkLabel
        Me.chkSearchAdv = New System.Windows.Forms.CheckBox
        Me.txtSearchID = New System.Windows.Forms.TextBox
        Me.chkSearchID = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.lbl_Createby = New System.Windows.Forms.Label
        Me.lbl_Modifydate = New System.Windows.Forms.Label
        Me.obj_Component_Modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Modifyby = New System.Windows.Forms.Label
        Me.obj_Component_Modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Createdate = New System.Windows.Forms.Label
        Me.obj_Component_Createdate = New System.Windows.Forms.TextBox
        Me.obj_Component_Createby = New System.Windows.Forms.TextBox
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Component_isjamsostek = New System.Windows.Forms.CheckBox
        Me.obj_Component_isfix = New System.Windows.Forms.CheckBox
        Me.obj_Component_istemp = New System.Windows.Forms.CheckBox
        Me.obj_Component_id = New System.Windows.Forms.TextBox
        Me.lbl_Component_id = New System.Windows.Forms.Label
        Me.obj_Component_name = New System.Windows.Forms.TextBox
        Me.lbl_Component_name = New System.Windows.Forms.Label
        Me.obj_Component_istax = New System.Windows.Forms.CheckBox
        Me.obj_Component_isplus = New System.Windows.Forms.CheckBox
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.DgvMstComponentdetail = New System.Windows.Forms.DataGridView
        Me.obj_Component_isovertime = New System.Windows.Forms.CheckBox
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ftabMain, System.Windows.Forms.Control).SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstComponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        CType(Me.ftabDataDetil, System.Windows.Forms.Control).SuspendLayout()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        CType(Me.DgvMstComponentdetail, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstComponent)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstComponent
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMstComponent.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvMstComponent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvMstComponent.DefaultCellStyle = DataGridViewCellStyle6
        Me.DgvMstComponent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstComponent.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstComponent.Name = "DgvMstComponent"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMstComponent.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DgvMstComponent.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstComponent.TabIndex = 0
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
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 111)
        Me.PnlDfSearch.TabIndex = 0
        '
        'cboCategories
        '
        Me.cboCategories.BackColor = System.Drawing.Color.White
        Me.cboCategories.FormattingEnabled = True
        Me.cboCategories.Items.AddRange(New Object() {"ID", "NAME", "DESCRIPTION"})
        Me.cboCategories.Location = New System.Drawing.Point(90, 10)
        Me.cboCategories.Name = "cboCategories"
        Me.cboCategories.Size = New System.Drawing.Size(177, 21)
        Me.cboCategories.TabIndex = 127
        '
        'chkCategories
        '
        Me.chkCategories.AutoSize = True
        Me.chkCategories.Location = New System.Drawing.Point(14, 12)
        Me.chkCategories.Name = "chkCategories"
        Me.chkCategories.Size = New System.Drawing.Size(76, 17)
        Me.chkCategories.TabIndex = 126
        Me.chkCategories.Text = "Categories"
        Me.chkCategories.UseVisualStyleBackColor = True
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
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Component_Modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Component_Modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Component_Createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Component_Createby)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'lbl_Createby
        '
        Me.lbl_Createby.Location = New System.Drawing.Point(26, 24)
        Me.lbl_Createby.Name = "lbl_Createby"
        Me.lbl_Createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Createby.TabIndex = 10
        Me.lbl_Createby.Text = "Create By"
        Me.lbl_Createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Modifydate
        '
        Me.lbl_Modifydate.Location = New System.Drawing.Point(26, 102)
        Me.lbl_Modifydate.Name = "lbl_Modifydate"
        Me.lbl_Modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Modifydate.TabIndex = 11
        Me.lbl_Modifydate.Text = "Modify Date"
        Me.lbl_Modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Component_Modifydate
        '
        Me.obj_Component_Modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Component_Modifydate.Location = New System.Drawing.Point(163, 102)
        Me.obj_Component_Modifydate.Name = "obj_Component_Modifydate"
        Me.obj_Component_Modifydate.ReadOnly = True
        Me.obj_Component_Modifydate.Size = New System.Drawing.Size(123, 20)
        Me.obj_Component_Modifydate.TabIndex = 15
        '
        'lbl_Modifyby
        '
        Me.lbl_Modifyby.Location = New System.Drawing.Point(26, 76)
        Me.lbl_Modifyby.Name = "lbl_Modifyby"
        Me.lbl_Modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Modifyby.TabIndex = 8
        Me.lbl_Modifyby.Text = "Modify By"
        Me.lbl_Modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Component_Modifyby
        '
        Me.obj_Component_Modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Component_Modifyby.Location = New System.Drawing.Point(163, 76)
        Me.obj_Component_Modifyby.Name = "obj_Component_Modifyby"
        Me.obj_Component_Modifyby.ReadOnly = True
        Me.obj_Component_Modifyby.Size = New System.Drawing.Size(123, 20)
        Me.obj_Component_Modifyby.TabIndex = 14
        '
        'lbl_Createdate
        '
        Me.lbl_Createdate.Location = New System.Drawing.Point(26, 50)
        Me.lbl_Createdate.Name = "lbl_Createdate"
        Me.lbl_Createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Createdate.TabIndex = 9
        Me.lbl_Createdate.Text = "Create Date"
        Me.lbl_Createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Component_Createdate
        '
        Me.obj_Component_Createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Component_Createdate.Location = New System.Drawing.Point(163, 50)
        Me.obj_Component_Createdate.Name = "obj_Component_Createdate"
        Me.obj_Component_Createdate.ReadOnly = True
        Me.obj_Component_Createdate.Size = New System.Drawing.Size(123, 20)
        Me.obj_Component_Createdate.TabIndex = 13
        '
        'obj_Component_Createby
        '
        Me.obj_Component_Createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Component_Createby.Location = New System.Drawing.Point(163, 24)
        Me.obj_Component_Createby.Name = "obj_Component_Createby"
        Me.obj_Component_Createby.ReadOnly = True
        Me.obj_Component_Createby.Size = New System.Drawing.Size(123, 20)
        Me.obj_Component_Createby.TabIndex = 12
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Component_isovertime)
        Me.PnlDataMaster.Controls.Add(Me.obj_Component_isjamsostek)
        Me.PnlDataMaster.Controls.Add(Me.obj_Component_isfix)
        Me.PnlDataMaster.Controls.Add(Me.obj_Component_istemp)
        Me.PnlDataMaster.Controls.Add(Me.obj_Component_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Component_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Component_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Component_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Component_istax)
        Me.PnlDataMaster.Controls.Add(Me.obj_Component_isplus)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Component_isjamsostek
        '
        Me.obj_Component_isjamsostek.AutoSize = True
        Me.obj_Component_isjamsostek.Location = New System.Drawing.Point(317, 103)
        Me.obj_Component_isjamsostek.Name = "obj_Component_isjamsostek"
        Me.obj_Component_isjamsostek.Size = New System.Drawing.Size(76, 17)
        Me.obj_Component_isjamsostek.TabIndex = 5
        Me.obj_Component_isjamsostek.Text = "Jamsostek"
        Me.obj_Component_isjamsostek.UseVisualStyleBackColor = True
        '
        'obj_Component_isfix
        '
        Me.obj_Component_isfix.AutoSize = True
        Me.obj_Component_isfix.Location = New System.Drawing.Point(242, 126)
        Me.obj_Component_isfix.Name = "obj_Component_isfix"
        Me.obj_Component_isfix.Size = New System.Drawing.Size(39, 17)
        Me.obj_Component_isfix.TabIndex = 4
        Me.obj_Component_isfix.Text = "Fix"
        Me.obj_Component_isfix.UseVisualStyleBackColor = True
        '
        'obj_Component_istemp
        '
        Me.obj_Component_istemp.AutoSize = True
        Me.obj_Component_istemp.Location = New System.Drawing.Point(242, 103)
        Me.obj_Component_istemp.Name = "obj_Component_istemp"
        Me.obj_Component_istemp.Size = New System.Drawing.Size(53, 17)
        Me.obj_Component_istemp.TabIndex = 3
        Me.obj_Component_istemp.Text = "Temp"
        Me.obj_Component_istemp.UseVisualStyleBackColor = True
        '
        'obj_Component_id
        '
        Me.obj_Component_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Component_id.Location = New System.Drawing.Point(170, 51)
        Me.obj_Component_id.Name = "obj_Component_id"
        Me.obj_Component_id.ReadOnly = True
        Me.obj_Component_id.Size = New System.Drawing.Size(80, 20)
        Me.obj_Component_id.TabIndex = 1
        '
        'lbl_Component_id
        '
        Me.lbl_Component_id.Location = New System.Drawing.Point(33, 51)
        Me.lbl_Component_id.Name = "lbl_Component_id"
        Me.lbl_Component_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Component_id.TabIndex = 0
        Me.lbl_Component_id.Text = "ID"
        Me.lbl_Component_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Component_name
        '
        Me.obj_Component_name.Location = New System.Drawing.Point(170, 77)
        Me.obj_Component_name.Name = "obj_Component_name"
        Me.obj_Component_name.Size = New System.Drawing.Size(125, 20)
        Me.obj_Component_name.TabIndex = 1
        '
        'lbl_Component_name
        '
        Me.lbl_Component_name.Location = New System.Drawing.Point(33, 77)
        Me.lbl_Component_name.Name = "lbl_Component_name"
        Me.lbl_Component_name.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Component_name.TabIndex = 0
        Me.lbl_Component_name.Text = "Component Name"
        Me.lbl_Component_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Component_istax
        '
        Me.obj_Component_istax.AutoSize = True
        Me.obj_Component_istax.Location = New System.Drawing.Point(170, 103)
        Me.obj_Component_istax.Name = "obj_Component_istax"
        Me.obj_Component_istax.Size = New System.Drawing.Size(44, 17)
        Me.obj_Component_istax.TabIndex = 2
        Me.obj_Component_istax.Text = "Tax"
        Me.obj_Component_istax.UseVisualStyleBackColor = True
        '
        'obj_Component_isplus
        '
        Me.obj_Component_isplus.AutoSize = True
        Me.obj_Component_isplus.Location = New System.Drawing.Point(170, 126)
        Me.obj_Component_isplus.Name = "obj_Component_isplus"
        Me.obj_Component_isplus.Size = New System.Drawing.Size(46, 17)
        Me.obj_Component_isplus.TabIndex = 2
        Me.obj_Component_isplus.Text = "Plus"
        Me.obj_Component_isplus.UseVisualStyleBackColor = True
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'DgvMstComponentdetail
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMstComponentdetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvMstComponentdetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvMstComponentdetail.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvMstComponentdetail.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstComponentdetail.Name = "DgvMstComponentdetail"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMstComponentdetail.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvMstComponentdetail.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstComponentdetail.TabIndex = 0
        '
        'obj_Component_isovertime
        '
        Me.obj_Component_isovertime.AutoSize = True
        Me.obj_Component_isovertime.Location = New System.Drawing.Point(317, 126)
        Me.obj_Component_isovertime.Name = "obj_Component_isovertime"
        Me.obj_Component_isovertime.Size = New System.Drawing.Size(75, 17)
        Me.obj_Component_isovertime.TabIndex = 6
        Me.obj_Component_isovertime.Text = "Over Time"
        Me.obj_Component_isovertime.UseVisualStyleBackColor = True
        '
        'uiMstComponent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstComponent"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ftabMain, System.Windows.Forms.Control).ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstComponent, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.DgvMstComponentdetail, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents DgvMstComponentdetail As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstComponent As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Component_id As System.Windows.Forms.Label
    Friend WithEvents obj_Component_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Component_name As System.Windows.Forms.Label
    Friend WithEvents obj_Component_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Component_istax As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Component_isplus As System.Windows.Forms.CheckBox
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
    Friend WithEvents lbl_Createby As System.Windows.Forms.Label
    Friend WithEvents lbl_Modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Component_Modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Component_Modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Component_Createdate As System.Windows.Forms.TextBox
    Friend WithEvents obj_Component_Createby As System.Windows.Forms.TextBox
    Friend WithEvents obj_Component_isjamsostek As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Component_isfix As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Component_istemp As System.Windows.Forms.CheckBox
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents chkCategories As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Component_isovertime As System.Windows.Forms.CheckBox
End Class
