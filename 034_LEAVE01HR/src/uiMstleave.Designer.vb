<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstleave
    Inherits uiBase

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstleave))
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstEmployeeleave = New System.Windows.Forms.DataGridView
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
        Me.chkMonth = New System.Windows.Forms.CheckBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.cmbYear = New System.Windows.Forms.ComboBox
        Me.cmbMonth = New System.Windows.Forms.ComboBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage
        Me.DgvMstEmployeeleaveyear = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_Leave_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Workschemamonth_modifyby = New System.Windows.Forms.Label
        Me.obj_Leave_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Workschemamonth_modifydate = New System.Windows.Forms.Label
        Me.obj_Leave_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Workschemamonth_createby = New System.Windows.Forms.Label
        Me.obj_Leave_createby = New System.Windows.Forms.TextBox
        Me.lbl_Workschemamonth_createdate = New System.Windows.Forms.Label
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.cbo_search = New System.Windows.Forms.Button
        Me.chkname = New System.Windows.Forms.CheckBox
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.chknik = New System.Windows.Forms.CheckBox
        Me.txt_nik = New System.Windows.Forms.TextBox
        Me.isclosed = New System.Windows.Forms.CheckBox
        Me.btnGenerate = New System.Windows.Forms.Button
        Me.obj_leave_id = New System.Windows.Forms.TextBox
        Me.lbl_Workschemamonth_id = New System.Windows.Forms.Label
        Me.obj_leave_year = New System.Windows.Forms.ComboBox
        Me.lbl_Workschemamonth_year = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstEmployeeleave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvMstEmployeeleaveyear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstEmployeeleave)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstEmployeeleave
        '
        Me.DgvMstEmployeeleave.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstEmployeeleave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstEmployeeleave.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstEmployeeleave.Name = "DgvMstEmployeeleave"
        Me.DgvMstEmployeeleave.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstEmployeeleave.TabIndex = 0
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
        Me.PnlDfSearch.Controls.Add(Me.chkMonth)
        Me.PnlDfSearch.Controls.Add(Me.lblYear)
        Me.PnlDfSearch.Controls.Add(Me.cmbYear)
        Me.PnlDfSearch.Controls.Add(Me.cmbMonth)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 111)
        Me.PnlDfSearch.TabIndex = 0
        '
        'chkMonth
        '
        Me.chkMonth.AutoSize = True
        Me.chkMonth.Location = New System.Drawing.Point(65, 39)
        Me.chkMonth.Name = "chkMonth"
        Me.chkMonth.Size = New System.Drawing.Size(56, 17)
        Me.chkMonth.TabIndex = 4
        Me.chkMonth.Text = "Month"
        Me.chkMonth.UseVisualStyleBackColor = True
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(253, 40)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(29, 13)
        Me.lblYear.TabIndex = 3
        Me.lblYear.Text = "Year"
        '
        'cmbYear
        '
        Me.cmbYear.FormattingEnabled = True
        Me.cmbYear.Location = New System.Drawing.Point(288, 37)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(100, 21)
        Me.cmbYear.TabIndex = 1
        '
        'cmbMonth
        '
        Me.cmbMonth.FormattingEnabled = True
        Me.cmbMonth.Location = New System.Drawing.Point(127, 37)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(111, 21)
        Me.cmbMonth.TabIndex = 0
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
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 128)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 270)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvMstEmployeeleaveyear)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 241)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Detil"
        '
        'DgvMstEmployeeleaveyear
        '
        Me.DgvMstEmployeeleaveyear.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstEmployeeleaveyear.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstEmployeeleaveyear.Name = "DgvMstEmployeeleaveyear"
        Me.DgvMstEmployeeleaveyear.Size = New System.Drawing.Size(707, 229)
        Me.DgvMstEmployeeleaveyear.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Leave_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Workschemamonth_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Leave_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Workschemamonth_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Leave_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Workschemamonth_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Leave_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Workschemamonth_createdate)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 241)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Leave_createdate
        '
        Me.obj_Leave_createdate.Location = New System.Drawing.Point(231, 19)
        Me.obj_Leave_createdate.Name = "obj_Leave_createdate"
        Me.obj_Leave_createdate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Leave_createdate.TabIndex = 1
        '
        'lbl_Workschemamonth_modifyby
        '
        Me.lbl_Workschemamonth_modifyby.Location = New System.Drawing.Point(94, 97)
        Me.lbl_Workschemamonth_modifyby.Name = "lbl_Workschemamonth_modifyby"
        Me.lbl_Workschemamonth_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Workschemamonth_modifyby.TabIndex = 0
        Me.lbl_Workschemamonth_modifyby.Text = "modifyby"
        Me.lbl_Workschemamonth_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Leave_modifyby
        '
        Me.obj_Leave_modifyby.Location = New System.Drawing.Point(231, 97)
        Me.obj_Leave_modifyby.Name = "obj_Leave_modifyby"
        Me.obj_Leave_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Leave_modifyby.TabIndex = 1
        '
        'lbl_Workschemamonth_modifydate
        '
        Me.lbl_Workschemamonth_modifydate.Location = New System.Drawing.Point(94, 71)
        Me.lbl_Workschemamonth_modifydate.Name = "lbl_Workschemamonth_modifydate"
        Me.lbl_Workschemamonth_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Workschemamonth_modifydate.TabIndex = 0
        Me.lbl_Workschemamonth_modifydate.Text = "Modify date"
        Me.lbl_Workschemamonth_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Leave_modifydate
        '
        Me.obj_Leave_modifydate.Location = New System.Drawing.Point(231, 71)
        Me.obj_Leave_modifydate.Name = "obj_Leave_modifydate"
        Me.obj_Leave_modifydate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Leave_modifydate.TabIndex = 1
        '
        'lbl_Workschemamonth_createby
        '
        Me.lbl_Workschemamonth_createby.Location = New System.Drawing.Point(94, 45)
        Me.lbl_Workschemamonth_createby.Name = "lbl_Workschemamonth_createby"
        Me.lbl_Workschemamonth_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Workschemamonth_createby.TabIndex = 0
        Me.lbl_Workschemamonth_createby.Text = "Create by"
        Me.lbl_Workschemamonth_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Leave_createby
        '
        Me.obj_Leave_createby.Location = New System.Drawing.Point(231, 45)
        Me.obj_Leave_createby.Name = "obj_Leave_createby"
        Me.obj_Leave_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Leave_createby.TabIndex = 1
        '
        'lbl_Workschemamonth_createdate
        '
        Me.lbl_Workschemamonth_createdate.Location = New System.Drawing.Point(94, 19)
        Me.lbl_Workschemamonth_createdate.Name = "lbl_Workschemamonth_createdate"
        Me.lbl_Workschemamonth_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Workschemamonth_createdate.TabIndex = 0
        Me.lbl_Workschemamonth_createdate.Text = "Create Date"
        Me.lbl_Workschemamonth_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.cbo_search)
        Me.PnlDataMaster.Controls.Add(Me.chkname)
        Me.PnlDataMaster.Controls.Add(Me.txt_name)
        Me.PnlDataMaster.Controls.Add(Me.chknik)
        Me.PnlDataMaster.Controls.Add(Me.txt_nik)
        Me.PnlDataMaster.Controls.Add(Me.isclosed)
        Me.PnlDataMaster.Controls.Add(Me.btnGenerate)
        Me.PnlDataMaster.Controls.Add(Me.obj_leave_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Workschemamonth_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_leave_year)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Workschemamonth_year)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 119)
        Me.PnlDataMaster.TabIndex = 0
        '
        'cbo_search
        '
        Me.cbo_search.Location = New System.Drawing.Point(523, 70)
        Me.cbo_search.Name = "cbo_search"
        Me.cbo_search.Size = New System.Drawing.Size(100, 26)
        Me.cbo_search.TabIndex = 146
        Me.cbo_search.Text = "Search"
        Me.cbo_search.UseVisualStyleBackColor = True
        '
        'chkname
        '
        Me.chkname.AutoSize = True
        Me.chkname.Location = New System.Drawing.Point(427, 44)
        Me.chkname.Name = "chkname"
        Me.chkname.Size = New System.Drawing.Size(54, 17)
        Me.chkname.TabIndex = 145
        Me.chkname.Text = "Name"
        Me.chkname.UseVisualStyleBackColor = True
        '
        'txt_name
        '
        Me.txt_name.Enabled = False
        Me.txt_name.Location = New System.Drawing.Point(494, 44)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(129, 20)
        Me.txt_name.TabIndex = 144
        '
        'chknik
        '
        Me.chknik.AutoSize = True
        Me.chknik.Location = New System.Drawing.Point(427, 18)
        Me.chknik.Name = "chknik"
        Me.chknik.Size = New System.Drawing.Size(44, 17)
        Me.chknik.TabIndex = 143
        Me.chknik.Text = "NIK"
        Me.chknik.UseVisualStyleBackColor = True
        '
        'txt_nik
        '
        Me.txt_nik.Enabled = False
        Me.txt_nik.Location = New System.Drawing.Point(494, 18)
        Me.txt_nik.Name = "txt_nik"
        Me.txt_nik.Size = New System.Drawing.Size(129, 20)
        Me.txt_nik.TabIndex = 7
        '
        'isclosed
        '
        Me.isclosed.AutoSize = True
        Me.isclosed.Location = New System.Drawing.Point(237, 14)
        Me.isclosed.Name = "isclosed"
        Me.isclosed.Size = New System.Drawing.Size(58, 17)
        Me.isclosed.TabIndex = 5
        Me.isclosed.Text = "Closed"
        Me.isclosed.UseVisualStyleBackColor = True
        '
        'btnGenerate
        '
        Me.btnGenerate.Location = New System.Drawing.Point(237, 40)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(75, 36)
        Me.btnGenerate.TabIndex = 2
        Me.btnGenerate.Text = "Generate"
        Me.btnGenerate.UseVisualStyleBackColor = True
        Me.btnGenerate.Visible = False
        '
        'obj_leave_id
        '
        Me.obj_leave_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_leave_id.Location = New System.Drawing.Point(85, 14)
        Me.obj_leave_id.Name = "obj_leave_id"
        Me.obj_leave_id.Size = New System.Drawing.Size(111, 20)
        Me.obj_leave_id.TabIndex = 1
        '
        'lbl_Workschemamonth_id
        '
        Me.lbl_Workschemamonth_id.Location = New System.Drawing.Point(12, 14)
        Me.lbl_Workschemamonth_id.Name = "lbl_Workschemamonth_id"
        Me.lbl_Workschemamonth_id.Size = New System.Drawing.Size(61, 17)
        Me.lbl_Workschemamonth_id.TabIndex = 0
        Me.lbl_Workschemamonth_id.Text = "ID"
        Me.lbl_Workschemamonth_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_leave_year
        '
        Me.obj_leave_year.Location = New System.Drawing.Point(85, 40)
        Me.obj_leave_year.Name = "obj_leave_year"
        Me.obj_leave_year.Size = New System.Drawing.Size(111, 21)
        Me.obj_leave_year.TabIndex = 1
        '
        'lbl_Workschemamonth_year
        '
        Me.lbl_Workschemamonth_year.Location = New System.Drawing.Point(13, 40)
        Me.lbl_Workschemamonth_year.Name = "lbl_Workschemamonth_year"
        Me.lbl_Workschemamonth_year.Size = New System.Drawing.Size(60, 21)
        Me.lbl_Workschemamonth_year.TabIndex = 0
        Me.lbl_Workschemamonth_year.Text = "Year"
        Me.lbl_Workschemamonth_year.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstleave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstleave"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstEmployeeleave, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.DgvMstEmployeeleaveyear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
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
    Friend WithEvents DgvMstEmployeeleaveyear As System.Windows.Forms.DataGridView

    Friend WithEvents DgvMstEmployeeleave As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Workschemamonth_id As System.Windows.Forms.Label
    Friend WithEvents obj_leave_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Workschemamonth_year As System.Windows.Forms.Label
    Friend WithEvents obj_leave_year As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Workschemamonth_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Leave_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Workschemamonth_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Leave_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Workschemamonth_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Leave_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Workschemamonth_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Leave_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents chkMonth As System.Windows.Forms.CheckBox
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

    Friend WithEvents ftabMain_Disabled As System.Windows.Forms.TabPage
    Friend WithEvents isclosed As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_search As System.Windows.Forms.Button
    Friend WithEvents chkname As System.Windows.Forms.CheckBox
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents chknik As System.Windows.Forms.CheckBox
    Friend WithEvents txt_nik As System.Windows.Forms.TextBox


End Class
