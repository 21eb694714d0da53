<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstDepartment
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uiMstDepartment))
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstDepartment = New System.Windows.Forms.DataGridView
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
        Me.cboSearchcompany = New System.Windows.Forms.ComboBox
        Me.chkSearchcompany = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage
        Me.DgvMstUnit = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.lbl_Department_createdate = New System.Windows.Forms.Label
        Me.lbl_Department_createby = New System.Windows.Forms.Label
        Me.obj_Department_createby = New System.Windows.Forms.TextBox
        Me.lbl_Department_modifydate = New System.Windows.Forms.Label
        Me.obj_Department_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Department_modifyby = New System.Windows.Forms.Label
        Me.obj_Department_modifyby = New System.Windows.Forms.TextBox
        Me.obj_Department_createdate = New System.Windows.Forms.TextBox
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Department_id = New System.Windows.Forms.TextBox
        Me.lbl_Department_id = New System.Windows.Forms.Label
        Me.obj_Company_id = New System.Windows.Forms.ComboBox
        Me.lbl_Company_id = New System.Windows.Forms.Label
        Me.obj_Office_id = New System.Windows.Forms.ComboBox
        Me.lbl_Office_id = New System.Windows.Forms.Label
        Me.obj_Division_id = New System.Windows.Forms.ComboBox
        Me.lbl_Division_id = New System.Windows.Forms.Label
        Me.obj_Department_name = New System.Windows.Forms.TextBox
        Me.lbl_Department_name = New System.Windows.Forms.Label
        Me.obj_Department_description = New System.Windows.Forms.TextBox
        Me.lbl_Department_description = New System.Windows.Forms.Label
        Me.obj_Department_address = New System.Windows.Forms.TextBox
        Me.lbl_Department_address = New System.Windows.Forms.Label
        Me.obj_Department_ext = New System.Windows.Forms.TextBox
        Me.lbl_Department_ext = New System.Windows.Forms.Label
        Me.obj_Department_city = New System.Windows.Forms.TextBox
        Me.lbl_Department_city = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.cboCategories = New System.Windows.Forms.ComboBox
        Me.chkCategories = New System.Windows.Forms.CheckBox
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        CType(Me.bnList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnList.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvMstUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        Me.SuspendLayout()
        '
        'ftabMain
        '
        Me.ftabMain.Controls.Add(Me.ftabMain_List)
        Me.ftabMain.Controls.Add(Me.ftabMain_Data)
        resources.ApplyResources(Me.ftabMain, "ftabMain")
        Me.ftabMain.myBackColor = System.Drawing.Color.White
        Me.ftabMain.Name = "ftabMain"
        Me.ftabMain.SelectedIndex = 0
        '
        'ftabMain_List
        '
        Me.ftabMain_List.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain_List.Controls.Add(Me.PnlDfMain)
        Me.ftabMain_List.Controls.Add(Me.PnlDfFooter)
        Me.ftabMain_List.Controls.Add(Me.PnlDfSearch)
        resources.ApplyResources(Me.ftabMain_List, "ftabMain_List")
        Me.ftabMain_List.Name = "ftabMain_List"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvMstDepartment)
        resources.ApplyResources(Me.PnlDfMain, "PnlDfMain")
        Me.PnlDfMain.Name = "PnlDfMain"
        '
        'DgvMstDepartment
        '
        Me.DgvMstDepartment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DgvMstDepartment, "DgvMstDepartment")
        Me.DgvMstDepartment.Name = "DgvMstDepartment"
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Controls.Add(Me.bnList)
        resources.ApplyResources(Me.PnlDfFooter, "PnlDfFooter")
        Me.PnlDfFooter.Name = "PnlDfFooter"
        '
        'bnList
        '
        Me.bnList.AddNewItem = Nothing
        Me.bnList.CountItem = Me.bntotalPages
        Me.bnList.CountItemFormat = "1"
        Me.bnList.DeleteItem = Nothing
        resources.ApplyResources(Me.bnList, "bnList")
        Me.bnList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bnMoveFirstItem, Me.bnMovePreviousItem, Me.bnSeparator, Me.bnpage, Me.lbof, Me.bntotalPages, Me.bnSeparator1, Me.bnMoveNextItem, Me.bnMoveLastItem, Me.bnSeparator2, Me.bnRefresh, Me.lbrow, Me.bnSeparator3, Me.bnrow})
        Me.bnList.MoveFirstItem = Me.bnMoveFirstItem
        Me.bnList.MoveLastItem = Me.bnMoveLastItem
        Me.bnList.MoveNextItem = Me.bnMoveNextItem
        Me.bnList.MovePreviousItem = Me.bnMovePreviousItem
        Me.bnList.Name = "bnList"
        Me.bnList.PositionItem = Me.bnpage
        '
        'bntotalPages
        '
        Me.bntotalPages.Name = "bntotalPages"
        resources.ApplyResources(Me.bntotalPages, "bntotalPages")
        '
        'bnMoveFirstItem
        '
        Me.bnMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.bnMoveFirstItem, "bnMoveFirstItem")
        Me.bnMoveFirstItem.Name = "bnMoveFirstItem"
        '
        'bnMovePreviousItem
        '
        Me.bnMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.bnMovePreviousItem, "bnMovePreviousItem")
        Me.bnMovePreviousItem.Name = "bnMovePreviousItem"
        '
        'bnSeparator
        '
        Me.bnSeparator.Name = "bnSeparator"
        resources.ApplyResources(Me.bnSeparator, "bnSeparator")
        '
        'bnpage
        '
        resources.ApplyResources(Me.bnpage, "bnpage")
        Me.bnpage.Name = "bnpage"
        '
        'lbof
        '
        Me.lbof.Name = "lbof"
        resources.ApplyResources(Me.lbof, "lbof")
        '
        'bnSeparator1
        '
        Me.bnSeparator1.Name = "bnSeparator1"
        resources.ApplyResources(Me.bnSeparator1, "bnSeparator1")
        '
        'bnMoveNextItem
        '
        Me.bnMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.bnMoveNextItem, "bnMoveNextItem")
        Me.bnMoveNextItem.Name = "bnMoveNextItem"
        '
        'bnMoveLastItem
        '
        Me.bnMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.bnMoveLastItem, "bnMoveLastItem")
        Me.bnMoveLastItem.Name = "bnMoveLastItem"
        '
        'bnSeparator2
        '
        Me.bnSeparator2.Name = "bnSeparator2"
        resources.ApplyResources(Me.bnSeparator2, "bnSeparator2")
        '
        'bnRefresh
        '
        Me.bnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.bnRefresh, "bnRefresh")
        Me.bnRefresh.Name = "bnRefresh"
        '
        'lbrow
        '
        Me.lbrow.Name = "lbrow"
        resources.ApplyResources(Me.lbrow, "lbrow")
        '
        'bnSeparator3
        '
        Me.bnSeparator3.Name = "bnSeparator3"
        resources.ApplyResources(Me.bnSeparator3, "bnSeparator3")
        '
        'bnrow
        '
        resources.ApplyResources(Me.bnrow, "bnrow")
        Me.bnrow.Name = "bnrow"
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
        Me.PnlDfSearch.Controls.Add(Me.cboSearchcompany)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchcompany)
        resources.ApplyResources(Me.PnlDfSearch, "PnlDfSearch")
        Me.PnlDfSearch.Name = "PnlDfSearch"
        '
        'lnkQueryBuilder
        '
        resources.ApplyResources(Me.lnkQueryBuilder, "lnkQueryBuilder")
        Me.lnkQueryBuilder.Name = "lnkQueryBuilder"
        Me.lnkQueryBuilder.TabStop = True
        '
        'txtSearchAdv
        '
        resources.ApplyResources(Me.txtSearchAdv, "txtSearchAdv")
        Me.txtSearchAdv.Name = "txtSearchAdv"
        '
        'lnkClear
        '
        resources.ApplyResources(Me.lnkClear, "lnkClear")
        Me.lnkClear.Name = "lnkClear"
        Me.lnkClear.TabStop = True
        '
        'chkSearchAdv
        '
        resources.ApplyResources(Me.chkSearchAdv, "chkSearchAdv")
        Me.chkSearchAdv.Name = "chkSearchAdv"
        Me.chkSearchAdv.UseVisualStyleBackColor = True
        '
        'txtSearchID
        '
        resources.ApplyResources(Me.txtSearchID, "txtSearchID")
        Me.txtSearchID.Name = "txtSearchID"
        '
        'chkSearchID
        '
        resources.ApplyResources(Me.chkSearchID, "chkSearchID")
        Me.chkSearchID.Name = "chkSearchID"
        Me.chkSearchID.UseVisualStyleBackColor = True
        '
        'cboSearchcompany
        '
        Me.cboSearchcompany.FormattingEnabled = True
        resources.ApplyResources(Me.cboSearchcompany, "cboSearchcompany")
        Me.cboSearchcompany.Name = "cboSearchcompany"
        '
        'chkSearchcompany
        '
        resources.ApplyResources(Me.chkSearchcompany, "chkSearchcompany")
        Me.chkSearchcompany.Name = "chkSearchcompany"
        Me.chkSearchcompany.UseVisualStyleBackColor = True
        '
        'ftabMain_Data
        '
        Me.ftabMain_Data.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain_Data.Controls.Add(Me.ftabDataDetil)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataMaster)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataFooter)
        resources.ApplyResources(Me.ftabMain_Data, "ftabMain_Data")
        Me.ftabMain_Data.Name = "ftabMain_Data"
        '
        'ftabDataDetil
        '
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        resources.ApplyResources(Me.ftabDataDetil, "ftabDataDetil")
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvMstUnit)
        resources.ApplyResources(Me.ftabDataDetil_Detil, "ftabDataDetil_Detil")
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        '
        'DgvMstUnit
        '
        Me.DgvMstUnit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DgvMstUnit, "DgvMstUnit")
        Me.DgvMstUnit.Name = "DgvMstUnit"
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Department_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Department_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Department_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Department_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Department_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Department_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Department_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Department_createdate)
        resources.ApplyResources(Me.ftabDataDetil_Record, "ftabDataDetil_Record")
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        '
        'lbl_Department_createdate
        '
        resources.ApplyResources(Me.lbl_Department_createdate, "lbl_Department_createdate")
        Me.lbl_Department_createdate.Name = "lbl_Department_createdate"
        '
        'lbl_Department_createby
        '
        resources.ApplyResources(Me.lbl_Department_createby, "lbl_Department_createby")
        Me.lbl_Department_createby.Name = "lbl_Department_createby"
        '
        'obj_Department_createby
        '
        Me.obj_Department_createby.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.obj_Department_createby, "obj_Department_createby")
        Me.obj_Department_createby.Name = "obj_Department_createby"
        Me.obj_Department_createby.ReadOnly = True
        '
        'lbl_Department_modifydate
        '
        resources.ApplyResources(Me.lbl_Department_modifydate, "lbl_Department_modifydate")
        Me.lbl_Department_modifydate.Name = "lbl_Department_modifydate"
        '
        'obj_Department_modifydate
        '
        Me.obj_Department_modifydate.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.obj_Department_modifydate, "obj_Department_modifydate")
        Me.obj_Department_modifydate.Name = "obj_Department_modifydate"
        Me.obj_Department_modifydate.ReadOnly = True
        '
        'lbl_Department_modifyby
        '
        resources.ApplyResources(Me.lbl_Department_modifyby, "lbl_Department_modifyby")
        Me.lbl_Department_modifyby.Name = "lbl_Department_modifyby"
        '
        'obj_Department_modifyby
        '
        Me.obj_Department_modifyby.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.obj_Department_modifyby, "obj_Department_modifyby")
        Me.obj_Department_modifyby.Name = "obj_Department_modifyby"
        Me.obj_Department_modifyby.ReadOnly = True
        '
        'obj_Department_createdate
        '
        Me.obj_Department_createdate.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.obj_Department_createdate, "obj_Department_createdate")
        Me.obj_Department_createdate.Name = "obj_Department_createdate"
        Me.obj_Department_createdate.ReadOnly = True
        '
        'PnlDataMaster
        '
        resources.ApplyResources(Me.PnlDataMaster, "PnlDataMaster")
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Company_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Company_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_description)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_description)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_address)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_address)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_ext)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_ext)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_city)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_city)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        '
        'obj_Department_id
        '
        Me.obj_Department_id.BackColor = System.Drawing.Color.Gainsboro
        resources.ApplyResources(Me.obj_Department_id, "obj_Department_id")
        Me.obj_Department_id.Name = "obj_Department_id"
        Me.obj_Department_id.ReadOnly = True
        '
        'lbl_Department_id
        '
        resources.ApplyResources(Me.lbl_Department_id, "lbl_Department_id")
        Me.lbl_Department_id.Name = "lbl_Department_id"
        '
        'obj_Company_id
        '
        resources.ApplyResources(Me.obj_Company_id, "obj_Company_id")
        Me.obj_Company_id.Name = "obj_Company_id"
        '
        'lbl_Company_id
        '
        resources.ApplyResources(Me.lbl_Company_id, "lbl_Company_id")
        Me.lbl_Company_id.Name = "lbl_Company_id"
        '
        'obj_Office_id
        '
        resources.ApplyResources(Me.obj_Office_id, "obj_Office_id")
        Me.obj_Office_id.Name = "obj_Office_id"
        '
        'lbl_Office_id
        '
        resources.ApplyResources(Me.lbl_Office_id, "lbl_Office_id")
        Me.lbl_Office_id.Name = "lbl_Office_id"
        '
        'obj_Division_id
        '
        resources.ApplyResources(Me.obj_Division_id, "obj_Division_id")
        Me.obj_Division_id.Name = "obj_Division_id"
        '
        'lbl_Division_id
        '
        resources.ApplyResources(Me.lbl_Division_id, "lbl_Division_id")
        Me.lbl_Division_id.Name = "lbl_Division_id"
        '
        'obj_Department_name
        '
        resources.ApplyResources(Me.obj_Department_name, "obj_Department_name")
        Me.obj_Department_name.Name = "obj_Department_name"
        '
        'lbl_Department_name
        '
        resources.ApplyResources(Me.lbl_Department_name, "lbl_Department_name")
        Me.lbl_Department_name.Name = "lbl_Department_name"
        '
        'obj_Department_description
        '
        Me.obj_Department_description.BackColor = System.Drawing.SystemColors.Info
        resources.ApplyResources(Me.obj_Department_description, "obj_Department_description")
        Me.obj_Department_description.Name = "obj_Department_description"
        '
        'lbl_Department_description
        '
        resources.ApplyResources(Me.lbl_Department_description, "lbl_Department_description")
        Me.lbl_Department_description.Name = "lbl_Department_description"
        '
        'obj_Department_address
        '
        Me.obj_Department_address.BackColor = System.Drawing.SystemColors.Info
        resources.ApplyResources(Me.obj_Department_address, "obj_Department_address")
        Me.obj_Department_address.Name = "obj_Department_address"
        '
        'lbl_Department_address
        '
        resources.ApplyResources(Me.lbl_Department_address, "lbl_Department_address")
        Me.lbl_Department_address.Name = "lbl_Department_address"
        '
        'obj_Department_ext
        '
        resources.ApplyResources(Me.obj_Department_ext, "obj_Department_ext")
        Me.obj_Department_ext.Name = "obj_Department_ext"
        '
        'lbl_Department_ext
        '
        resources.ApplyResources(Me.lbl_Department_ext, "lbl_Department_ext")
        Me.lbl_Department_ext.Name = "lbl_Department_ext"
        '
        'obj_Department_city
        '
        resources.ApplyResources(Me.obj_Department_city, "obj_Department_city")
        Me.obj_Department_city.Name = "obj_Department_city"
        '
        'lbl_Department_city
        '
        resources.ApplyResources(Me.lbl_Department_city, "lbl_Department_city")
        Me.lbl_Department_city.Name = "lbl_Department_city"
        '
        'PnlDataFooter
        '
        resources.ApplyResources(Me.PnlDataFooter, "PnlDataFooter")
        Me.PnlDataFooter.Name = "PnlDataFooter"
        '
        'cboCategories
        '
        Me.cboCategories.BackColor = System.Drawing.Color.White
        Me.cboCategories.FormattingEnabled = True
        Me.cboCategories.Items.AddRange(New Object() {resources.GetString("cboCategories.Items"), resources.GetString("cboCategories.Items1"), resources.GetString("cboCategories.Items2")})
        resources.ApplyResources(Me.cboCategories, "cboCategories")
        Me.cboCategories.Name = "cboCategories"
        '
        'chkCategories
        '
        resources.ApplyResources(Me.chkCategories, "chkCategories")
        Me.chkCategories.Name = "chkCategories"
        Me.chkCategories.UseVisualStyleBackColor = True
        '
        'uiMstDepartment
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstDepartment"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstDepartment, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.DgvMstUnit, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents DgvMstUnit As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstDepartment As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchcompany As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchcompany As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Department_id As System.Windows.Forms.Label
    Friend WithEvents obj_Department_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Company_id As System.Windows.Forms.Label
    Friend WithEvents obj_Company_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Office_id As System.Windows.Forms.Label
    Friend WithEvents obj_Office_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Division_id As System.Windows.Forms.Label
    Friend WithEvents obj_Division_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Department_name As System.Windows.Forms.Label
    Friend WithEvents obj_Department_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Department_description As System.Windows.Forms.Label
    Friend WithEvents obj_Department_description As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Department_address As System.Windows.Forms.Label
    Friend WithEvents obj_Department_address As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Department_ext As System.Windows.Forms.Label
    Friend WithEvents obj_Department_ext As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Department_city As System.Windows.Forms.Label
    Friend WithEvents obj_Department_city As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Department_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Department_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Department_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Department_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Department_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Department_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Department_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Department_createby As System.Windows.Forms.TextBox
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
