Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstPkp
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstPkp))
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstPkp = New System.Windows.Forms.DataGridView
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
        Me.cboSearchCompany = New System.Windows.Forms.ComboBox
        Me.chkSearchCompany = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_Pkp_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_modifydate = New System.Windows.Forms.Label
        Me.lbl_Pkp_modifyby = New System.Windows.Forms.Label
        Me.obj_Pkp_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_createdate = New System.Windows.Forms.Label
        Me.obj_Pkp_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_createby = New System.Windows.Forms.Label
        Me.obj_Pkp_createby = New System.Windows.Forms.TextBox
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Pkp_id = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_id = New System.Windows.Forms.Label
        Me.obj_Pkp_name = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_name = New System.Windows.Forms.Label
        Me.obj_Pkp_description = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_description = New System.Windows.Forms.Label
        Me.obj_Pkp_min = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_min = New System.Windows.Forms.Label
        Me.obj_Pkp_max = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_max = New System.Windows.Forms.Label
        Me.obj_Pkp_percentage = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_percentage = New System.Windows.Forms.Label
        Me.obj_Pkp_amount = New System.Windows.Forms.TextBox
        Me.lbl_Pkp_amount = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.obj_Company_id = New System.Windows.Forms.TextBox
        Me.lbl_Company_id = New System.Windows.Forms.Label
        Me.DgvMstPkpdetail = New System.Windows.Forms.DataGridView
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstPkp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstPkp)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstPkp
        '
        Me.DgvMstPkp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstPkp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstPkp.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstPkp.Name = "DgvMstPkp"
        Me.DgvMstPkp.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstPkp.TabIndex = 0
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
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Pkp_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Pkp_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Pkp_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Pkp_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Pkp_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Pkp_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Pkp_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Pkp_createby)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Pkp_modifydate
        '
        Me.obj_Pkp_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Pkp_modifydate.Location = New System.Drawing.Point(166, 106)
        Me.obj_Pkp_modifydate.Name = "obj_Pkp_modifydate"
        Me.obj_Pkp_modifydate.ReadOnly = True
        Me.obj_Pkp_modifydate.Size = New System.Drawing.Size(125, 20)
        Me.obj_Pkp_modifydate.TabIndex = 10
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
        'obj_Pkp_modifyby
        '
        Me.obj_Pkp_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Pkp_modifyby.Location = New System.Drawing.Point(166, 80)
        Me.obj_Pkp_modifyby.Name = "obj_Pkp_modifyby"
        Me.obj_Pkp_modifyby.ReadOnly = True
        Me.obj_Pkp_modifyby.Size = New System.Drawing.Size(125, 20)
        Me.obj_Pkp_modifyby.TabIndex = 9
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
        'obj_Pkp_createdate
        '
        Me.obj_Pkp_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Pkp_createdate.Location = New System.Drawing.Point(166, 54)
        Me.obj_Pkp_createdate.Name = "obj_Pkp_createdate"
        Me.obj_Pkp_createdate.ReadOnly = True
        Me.obj_Pkp_createdate.Size = New System.Drawing.Size(125, 20)
        Me.obj_Pkp_createdate.TabIndex = 8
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
        'obj_Pkp_createby
        '
        Me.obj_Pkp_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Pkp_createby.Location = New System.Drawing.Point(166, 28)
        Me.obj_Pkp_createby.Name = "obj_Pkp_createby"
        Me.obj_Pkp_createby.ReadOnly = True
        Me.obj_Pkp_createby.Size = New System.Drawing.Size(125, 20)
        Me.obj_Pkp_createby.TabIndex = 7
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Pkp_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Pkp_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Pkp_description)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_description)
        Me.PnlDataMaster.Controls.Add(Me.obj_Pkp_min)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_min)
        Me.PnlDataMaster.Controls.Add(Me.obj_Pkp_max)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_max)
        Me.PnlDataMaster.Controls.Add(Me.obj_Pkp_percentage)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_percentage)
        Me.PnlDataMaster.Controls.Add(Me.obj_Pkp_amount)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Pkp_amount)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Pkp_id
        '
        Me.obj_Pkp_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Pkp_id.Location = New System.Drawing.Point(173, 27)
        Me.obj_Pkp_id.Name = "obj_Pkp_id"
        Me.obj_Pkp_id.Size = New System.Drawing.Size(125, 20)
        Me.obj_Pkp_id.TabIndex = 0
        '
        'lbl_Pkp_id
        '
        Me.lbl_Pkp_id.Location = New System.Drawing.Point(36, 27)
        Me.lbl_Pkp_id.Name = "lbl_Pkp_id"
        Me.lbl_Pkp_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Pkp_id.TabIndex = 0
        Me.lbl_Pkp_id.Text = "ID"
        Me.lbl_Pkp_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Pkp_name
        '
        Me.obj_Pkp_name.Location = New System.Drawing.Point(173, 53)
        Me.obj_Pkp_name.Name = "obj_Pkp_name"
        Me.obj_Pkp_name.Size = New System.Drawing.Size(257, 20)
        Me.obj_Pkp_name.TabIndex = 1
        '
        'lbl_Pkp_name
        '
        Me.lbl_Pkp_name.Location = New System.Drawing.Point(36, 53)
        Me.lbl_Pkp_name.Name = "lbl_Pkp_name"
        Me.lbl_Pkp_name.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Pkp_name.TabIndex = 0
        Me.lbl_Pkp_name.Text = "Name"
        Me.lbl_Pkp_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Pkp_description
        '
        Me.obj_Pkp_description.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Pkp_description.Location = New System.Drawing.Point(173, 79)
        Me.obj_Pkp_description.Multiline = True
        Me.obj_Pkp_description.Name = "obj_Pkp_description"
        Me.obj_Pkp_description.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Pkp_description.Size = New System.Drawing.Size(257, 40)
        Me.obj_Pkp_description.TabIndex = 2
        '
        'lbl_Pkp_description
        '
        Me.lbl_Pkp_description.Location = New System.Drawing.Point(36, 79)
        Me.lbl_Pkp_description.Name = "lbl_Pkp_description"
        Me.lbl_Pkp_description.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Pkp_description.TabIndex = 0
        Me.lbl_Pkp_description.Text = "Description"
        Me.lbl_Pkp_description.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Pkp_min
        '
        Me.obj_Pkp_min.Location = New System.Drawing.Point(173, 125)
        Me.obj_Pkp_min.Name = "obj_Pkp_min"
        Me.obj_Pkp_min.Size = New System.Drawing.Size(100, 20)
        Me.obj_Pkp_min.TabIndex = 3
        '
        'lbl_Pkp_min
        '
        Me.lbl_Pkp_min.Location = New System.Drawing.Point(104, 125)
        Me.lbl_Pkp_min.Name = "lbl_Pkp_min"
        Me.lbl_Pkp_min.Size = New System.Drawing.Size(48, 20)
        Me.lbl_Pkp_min.TabIndex = 0
        Me.lbl_Pkp_min.Text = "Min"
        Me.lbl_Pkp_min.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Pkp_max
        '
        Me.obj_Pkp_max.Location = New System.Drawing.Point(316, 125)
        Me.obj_Pkp_max.Name = "obj_Pkp_max"
        Me.obj_Pkp_max.Size = New System.Drawing.Size(114, 20)
        Me.obj_Pkp_max.TabIndex = 4
        '
        'lbl_Pkp_max
        '
        Me.lbl_Pkp_max.Location = New System.Drawing.Point(279, 125)
        Me.lbl_Pkp_max.Name = "lbl_Pkp_max"
        Me.lbl_Pkp_max.Size = New System.Drawing.Size(31, 20)
        Me.lbl_Pkp_max.TabIndex = 0
        Me.lbl_Pkp_max.Text = "Max"
        Me.lbl_Pkp_max.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Pkp_percentage
        '
        Me.obj_Pkp_percentage.Location = New System.Drawing.Point(173, 157)
        Me.obj_Pkp_percentage.Name = "obj_Pkp_percentage"
        Me.obj_Pkp_percentage.Size = New System.Drawing.Size(82, 20)
        Me.obj_Pkp_percentage.TabIndex = 5
        '
        'lbl_Pkp_percentage
        '
        Me.lbl_Pkp_percentage.Location = New System.Drawing.Point(36, 157)
        Me.lbl_Pkp_percentage.Name = "lbl_Pkp_percentage"
        Me.lbl_Pkp_percentage.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Pkp_percentage.TabIndex = 0
        Me.lbl_Pkp_percentage.Text = "Percentage"
        Me.lbl_Pkp_percentage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Pkp_amount
        '
        Me.obj_Pkp_amount.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Pkp_amount.Location = New System.Drawing.Point(316, 157)
        Me.obj_Pkp_amount.Name = "obj_Pkp_amount"
        Me.obj_Pkp_amount.ReadOnly = True
        Me.obj_Pkp_amount.Size = New System.Drawing.Size(114, 20)
        Me.obj_Pkp_amount.TabIndex = 6
        '
        'lbl_Pkp_amount
        '
        Me.lbl_Pkp_amount.Location = New System.Drawing.Point(261, 160)
        Me.lbl_Pkp_amount.Name = "lbl_Pkp_amount"
        Me.lbl_Pkp_amount.Size = New System.Drawing.Size(49, 13)
        Me.lbl_Pkp_amount.TabIndex = 0
        Me.lbl_Pkp_amount.Text = "Amount"
        Me.lbl_Pkp_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'uiMstPkp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstPkp"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstPkp, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents DgvMstPkp As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchCompany As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchCompany As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Pkp_id As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Company_id As System.Windows.Forms.Label
    Friend WithEvents obj_Company_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_name As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_description As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_description As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_min As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_min As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_max As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_max As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_percentage As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_percentage As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_amount As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_amount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Pkp_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Pkp_modifydate As System.Windows.Forms.TextBox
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
    Friend WithEvents DgvMstPkpdetail As System.Windows.Forms.DataGridView

End Class
