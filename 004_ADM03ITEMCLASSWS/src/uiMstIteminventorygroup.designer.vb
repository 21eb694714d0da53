<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstIteminventorygroup
    Inherits ADM03ITEMCLASSWS.uiBase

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
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstIteminventorygroup = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Subgroup = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventorysubgroup = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Region = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventoryregionuser = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Transaksi = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventorygrouptransaksi = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Log = New System.Windows.Forms.TabPage
        Me.DgvMstIteminventorygrouplog = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_Iteminventorygroup_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorygroup_modifydate = New System.Windows.Forms.Label
        Me.obj_Iteminventorygroup_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorygroup_modifyby = New System.Windows.Forms.Label
        Me.lbl_Iteminventorygroup_createdate = New System.Windows.Forms.Label
        Me.obj_Iteminventorygroup_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorygroup_createby = New System.Windows.Forms.Label
        Me.obj_Iteminventorygroup_createby = New System.Windows.Forms.TextBox
        Me.obj_Rowid = New System.Windows.Forms.TextBox
        Me.lbl_Rowid = New System.Windows.Forms.Label
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Budgetacc_id = New System.Windows.Forms.ComboBox
        Me.obj_Region_id = New System.Windows.Forms.ComboBox
        Me.lbl_Region_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorytype_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorytype_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubtype_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubtype_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorygroup_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorygroup_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorygroup_name = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorygroup_name = New System.Windows.Forms.Label
        Me.obj_Iteminventorygroup_descr = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorygroup_descr = New System.Windows.Forms.Label
        Me.obj_Iteminventorygroup_isdisabled = New System.Windows.Forms.CheckBox
        Me.lbl_Budgetacc_id = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.lnkUncheckSelected = New System.Windows.Forms.LinkLabel
        Me.lnkCheckSelected = New System.Windows.Forms.LinkLabel
        Me.lnkSelectAll = New System.Windows.Forms.LinkLabel
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstIteminventorygroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Subgroup.SuspendLayout()
        CType(Me.DgvMstIteminventorysubgroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Region.SuspendLayout()
        CType(Me.DgvMstIteminventoryregionuser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Transaksi.SuspendLayout()
        CType(Me.DgvMstIteminventorygrouptransaksi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Log.SuspendLayout()
        CType(Me.DgvMstIteminventorygrouplog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        Me.PnlDataFooter.SuspendLayout()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstIteminventorygroup)
        Me.PnlDfMain.Location = New System.Drawing.Point(3, 109)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Padding = New System.Windows.Forms.Padding(3)
        Me.PnlDfMain.Size = New System.Drawing.Size(733, 331)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstIteminventorygroup
        '
        Me.DgvMstIteminventorygroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorygroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstIteminventorygroup.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstIteminventorygroup.Name = "DgvMstIteminventorygroup"
        Me.DgvMstIteminventorygroup.Size = New System.Drawing.Size(727, 325)
        Me.DgvMstIteminventorygroup.TabIndex = 0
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
        Me.PnlDfSearch.Controls.Add(Me.cboSearchChannel)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchChannel)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 100)
        Me.PnlDfSearch.TabIndex = 0
        '
        'cboSearchChannel
        '
        Me.cboSearchChannel.FormattingEnabled = True
        Me.cboSearchChannel.Location = New System.Drawing.Point(104, 13)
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Subgroup)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Region)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Transaksi)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Log)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 159)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 302)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Subgroup
        '
        Me.ftabDataDetil_Subgroup.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Subgroup.Controls.Add(Me.DgvMstIteminventorysubgroup)
        Me.ftabDataDetil_Subgroup.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Subgroup.Name = "ftabDataDetil_Subgroup"
        Me.ftabDataDetil_Subgroup.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Subgroup.Size = New System.Drawing.Size(719, 273)
        Me.ftabDataDetil_Subgroup.TabIndex = 0
        Me.ftabDataDetil_Subgroup.Text = "SubGroup"
        '
        'DgvMstIteminventorysubgroup
        '
        Me.DgvMstIteminventorysubgroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorysubgroup.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstIteminventorysubgroup.Name = "DgvMstIteminventorysubgroup"
        Me.DgvMstIteminventorysubgroup.Size = New System.Drawing.Size(707, 261)
        Me.DgvMstIteminventorysubgroup.TabIndex = 0
        '
        'ftabDataDetil_Region
        '
        Me.ftabDataDetil_Region.BackColor = System.Drawing.Color.MistyRose
        Me.ftabDataDetil_Region.Controls.Add(Me.DgvMstIteminventoryregionuser)
        Me.ftabDataDetil_Region.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Region.Name = "ftabDataDetil_Region"
        Me.ftabDataDetil_Region.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Region.Size = New System.Drawing.Size(719, 273)
        Me.ftabDataDetil_Region.TabIndex = 1
        Me.ftabDataDetil_Region.Text = "Region"
        '
        'DgvMstIteminventoryregionuser
        '
        Me.DgvMstIteminventoryregionuser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventoryregionuser.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstIteminventoryregionuser.Name = "DgvMstIteminventoryregionuser"
        Me.DgvMstIteminventoryregionuser.Size = New System.Drawing.Size(707, 261)
        Me.DgvMstIteminventoryregionuser.TabIndex = 1
        '
        'ftabDataDetil_Transaksi
        '
        Me.ftabDataDetil_Transaksi.BackColor = System.Drawing.Color.Honeydew
        Me.ftabDataDetil_Transaksi.Controls.Add(Me.DgvMstIteminventorygrouptransaksi)
        Me.ftabDataDetil_Transaksi.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Transaksi.Name = "ftabDataDetil_Transaksi"
        Me.ftabDataDetil_Transaksi.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Transaksi.Size = New System.Drawing.Size(719, 273)
        Me.ftabDataDetil_Transaksi.TabIndex = 2
        Me.ftabDataDetil_Transaksi.Text = "Transaksi"
        '
        'DgvMstIteminventorygrouptransaksi
        '
        Me.DgvMstIteminventorygrouptransaksi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorygrouptransaksi.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstIteminventorygrouptransaksi.Name = "DgvMstIteminventorygrouptransaksi"
        Me.DgvMstIteminventorygrouptransaksi.Size = New System.Drawing.Size(707, 261)
        Me.DgvMstIteminventorygrouptransaksi.TabIndex = 1
        '
        'ftabDataDetil_Log
        '
        Me.ftabDataDetil_Log.BackColor = System.Drawing.Color.LemonChiffon
        Me.ftabDataDetil_Log.Controls.Add(Me.DgvMstIteminventorygrouplog)
        Me.ftabDataDetil_Log.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Log.Name = "ftabDataDetil_Log"
        Me.ftabDataDetil_Log.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Log.Size = New System.Drawing.Size(719, 273)
        Me.ftabDataDetil_Log.TabIndex = 3
        Me.ftabDataDetil_Log.Text = "Log"
        '
        'DgvMstIteminventorygrouplog
        '
        Me.DgvMstIteminventorygrouplog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorygrouplog.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstIteminventorygrouplog.Name = "DgvMstIteminventorygrouplog"
        Me.DgvMstIteminventorygrouplog.Size = New System.Drawing.Size(707, 261)
        Me.DgvMstIteminventorygrouplog.TabIndex = 2
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Iteminventorygroup_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Iteminventorygroup_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Iteminventorygroup_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Iteminventorygroup_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Iteminventorygroup_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Iteminventorygroup_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Iteminventorygroup_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Iteminventorygroup_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Rowid)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Rowid)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 273)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Iteminventorygroup_modifyby
        '
        Me.obj_Iteminventorygroup_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorygroup_modifyby.Location = New System.Drawing.Point(153, 67)
        Me.obj_Iteminventorygroup_modifyby.Name = "obj_Iteminventorygroup_modifyby"
        Me.obj_Iteminventorygroup_modifyby.ReadOnly = True
        Me.obj_Iteminventorygroup_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventorygroup_modifyby.TabIndex = 1
        '
        'lbl_Iteminventorygroup_modifydate
        '
        Me.lbl_Iteminventorygroup_modifydate.Location = New System.Drawing.Point(16, 93)
        Me.lbl_Iteminventorygroup_modifydate.Name = "lbl_Iteminventorygroup_modifydate"
        Me.lbl_Iteminventorygroup_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Iteminventorygroup_modifydate.TabIndex = 0
        Me.lbl_Iteminventorygroup_modifydate.Text = "Modify Date"
        Me.lbl_Iteminventorygroup_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorygroup_modifydate
        '
        Me.obj_Iteminventorygroup_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorygroup_modifydate.Location = New System.Drawing.Point(153, 93)
        Me.obj_Iteminventorygroup_modifydate.Name = "obj_Iteminventorygroup_modifydate"
        Me.obj_Iteminventorygroup_modifydate.ReadOnly = True
        Me.obj_Iteminventorygroup_modifydate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Iteminventorygroup_modifydate.TabIndex = 1
        '
        'lbl_Iteminventorygroup_modifyby
        '
        Me.lbl_Iteminventorygroup_modifyby.Location = New System.Drawing.Point(16, 67)
        Me.lbl_Iteminventorygroup_modifyby.Name = "lbl_Iteminventorygroup_modifyby"
        Me.lbl_Iteminventorygroup_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Iteminventorygroup_modifyby.TabIndex = 0
        Me.lbl_Iteminventorygroup_modifyby.Text = "Modify By"
        Me.lbl_Iteminventorygroup_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Iteminventorygroup_createdate
        '
        Me.lbl_Iteminventorygroup_createdate.Location = New System.Drawing.Point(16, 41)
        Me.lbl_Iteminventorygroup_createdate.Name = "lbl_Iteminventorygroup_createdate"
        Me.lbl_Iteminventorygroup_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Iteminventorygroup_createdate.TabIndex = 0
        Me.lbl_Iteminventorygroup_createdate.Text = "Create Date"
        Me.lbl_Iteminventorygroup_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorygroup_createdate
        '
        Me.obj_Iteminventorygroup_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorygroup_createdate.Location = New System.Drawing.Point(153, 41)
        Me.obj_Iteminventorygroup_createdate.Name = "obj_Iteminventorygroup_createdate"
        Me.obj_Iteminventorygroup_createdate.ReadOnly = True
        Me.obj_Iteminventorygroup_createdate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Iteminventorygroup_createdate.TabIndex = 1
        '
        'lbl_Iteminventorygroup_createby
        '
        Me.lbl_Iteminventorygroup_createby.Location = New System.Drawing.Point(16, 15)
        Me.lbl_Iteminventorygroup_createby.Name = "lbl_Iteminventorygroup_createby"
        Me.lbl_Iteminventorygroup_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Iteminventorygroup_createby.TabIndex = 0
        Me.lbl_Iteminventorygroup_createby.Text = "Create By"
        Me.lbl_Iteminventorygroup_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorygroup_createby
        '
        Me.obj_Iteminventorygroup_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorygroup_createby.Location = New System.Drawing.Point(153, 15)
        Me.obj_Iteminventorygroup_createby.Name = "obj_Iteminventorygroup_createby"
        Me.obj_Iteminventorygroup_createby.ReadOnly = True
        Me.obj_Iteminventorygroup_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventorygroup_createby.TabIndex = 1
        '
        'obj_Rowid
        '
        Me.obj_Rowid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rowid.Location = New System.Drawing.Point(420, 12)
        Me.obj_Rowid.Name = "obj_Rowid"
        Me.obj_Rowid.ReadOnly = True
        Me.obj_Rowid.Size = New System.Drawing.Size(238, 20)
        Me.obj_Rowid.TabIndex = 1
        '
        'lbl_Rowid
        '
        Me.lbl_Rowid.Location = New System.Drawing.Point(283, 12)
        Me.lbl_Rowid.Name = "lbl_Rowid"
        Me.lbl_Rowid.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Rowid.TabIndex = 0
        Me.lbl_Rowid.Text = "Row ID"
        Me.lbl_Rowid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Budgetacc_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorytype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorytype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubtype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubtype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorygroup_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorygroup_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorygroup_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorygroup_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorygroup_descr)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorygroup_descr)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorygroup_isdisabled)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Budgetacc_id)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 150)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Budgetacc_id
        '
        Me.obj_Budgetacc_id.FormattingEnabled = True
        Me.obj_Budgetacc_id.Location = New System.Drawing.Point(342, 42)
        Me.obj_Budgetacc_id.Name = "obj_Budgetacc_id"
        Me.obj_Budgetacc_id.Size = New System.Drawing.Size(121, 21)
        Me.obj_Budgetacc_id.TabIndex = 5
        '
        'obj_Region_id
        '
        Me.obj_Region_id.FormattingEnabled = True
        Me.obj_Region_id.Location = New System.Drawing.Point(85, 118)
        Me.obj_Region_id.Name = "obj_Region_id"
        Me.obj_Region_id.Size = New System.Drawing.Size(100, 21)
        Me.obj_Region_id.TabIndex = 3
        '
        'lbl_Region_id
        '
        Me.lbl_Region_id.Location = New System.Drawing.Point(12, 118)
        Me.lbl_Region_id.Name = "lbl_Region_id"
        Me.lbl_Region_id.Size = New System.Drawing.Size(61, 13)
        Me.lbl_Region_id.TabIndex = 0
        Me.lbl_Region_id.Text = "Region"
        Me.lbl_Region_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorytype_id
        '
        Me.obj_Iteminventorytype_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorytype_id.Location = New System.Drawing.Point(552, 18)
        Me.obj_Iteminventorytype_id.Name = "obj_Iteminventorytype_id"
        Me.obj_Iteminventorytype_id.ReadOnly = True
        Me.obj_Iteminventorytype_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventorytype_id.TabIndex = 1
        '
        'lbl_Iteminventorytype_id
        '
        Me.lbl_Iteminventorytype_id.Location = New System.Drawing.Point(451, 18)
        Me.lbl_Iteminventorytype_id.Name = "lbl_Iteminventorytype_id"
        Me.lbl_Iteminventorytype_id.Size = New System.Drawing.Size(89, 13)
        Me.lbl_Iteminventorytype_id.TabIndex = 0
        Me.lbl_Iteminventorytype_id.Text = "Type"
        Me.lbl_Iteminventorytype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubtype_id
        '
        Me.obj_Iteminventorysubtype_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubtype_id.Location = New System.Drawing.Point(552, 44)
        Me.obj_Iteminventorysubtype_id.Name = "obj_Iteminventorysubtype_id"
        Me.obj_Iteminventorysubtype_id.ReadOnly = True
        Me.obj_Iteminventorysubtype_id.Size = New System.Drawing.Size(122, 20)
        Me.obj_Iteminventorysubtype_id.TabIndex = 1
        '
        'lbl_Iteminventorysubtype_id
        '
        Me.lbl_Iteminventorysubtype_id.Location = New System.Drawing.Point(448, 44)
        Me.lbl_Iteminventorysubtype_id.Name = "lbl_Iteminventorysubtype_id"
        Me.lbl_Iteminventorysubtype_id.Size = New System.Drawing.Size(92, 13)
        Me.lbl_Iteminventorysubtype_id.TabIndex = 0
        Me.lbl_Iteminventorysubtype_id.Text = "Sub Type"
        Me.lbl_Iteminventorysubtype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorygroup_id
        '
        Me.obj_Iteminventorygroup_id.BackColor = System.Drawing.SystemColors.Window
        Me.obj_Iteminventorygroup_id.Location = New System.Drawing.Point(85, 17)
        Me.obj_Iteminventorygroup_id.MaxLength = 30
        Me.obj_Iteminventorygroup_id.Name = "obj_Iteminventorygroup_id"
        Me.obj_Iteminventorygroup_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventorygroup_id.TabIndex = 1
        '
        'lbl_Iteminventorygroup_id
        '
        Me.lbl_Iteminventorygroup_id.Location = New System.Drawing.Point(16, 17)
        Me.lbl_Iteminventorygroup_id.Name = "lbl_Iteminventorygroup_id"
        Me.lbl_Iteminventorygroup_id.Size = New System.Drawing.Size(57, 13)
        Me.lbl_Iteminventorygroup_id.TabIndex = 0
        Me.lbl_Iteminventorygroup_id.Text = "ID"
        Me.lbl_Iteminventorygroup_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorygroup_name
        '
        Me.obj_Iteminventorygroup_name.Location = New System.Drawing.Point(85, 43)
        Me.obj_Iteminventorygroup_name.Name = "obj_Iteminventorygroup_name"
        Me.obj_Iteminventorygroup_name.Size = New System.Drawing.Size(179, 20)
        Me.obj_Iteminventorygroup_name.TabIndex = 1
        '
        'lbl_Iteminventorygroup_name
        '
        Me.lbl_Iteminventorygroup_name.Location = New System.Drawing.Point(16, 43)
        Me.lbl_Iteminventorygroup_name.Name = "lbl_Iteminventorygroup_name"
        Me.lbl_Iteminventorygroup_name.Size = New System.Drawing.Size(57, 13)
        Me.lbl_Iteminventorygroup_name.TabIndex = 0
        Me.lbl_Iteminventorygroup_name.Text = "Name"
        Me.lbl_Iteminventorygroup_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorygroup_descr
        '
        Me.obj_Iteminventorygroup_descr.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Iteminventorygroup_descr.Location = New System.Drawing.Point(85, 69)
        Me.obj_Iteminventorygroup_descr.Multiline = True
        Me.obj_Iteminventorygroup_descr.Name = "obj_Iteminventorygroup_descr"
        Me.obj_Iteminventorygroup_descr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Iteminventorygroup_descr.Size = New System.Drawing.Size(378, 43)
        Me.obj_Iteminventorygroup_descr.TabIndex = 1
        '
        'lbl_Iteminventorygroup_descr
        '
        Me.lbl_Iteminventorygroup_descr.Location = New System.Drawing.Point(16, 69)
        Me.lbl_Iteminventorygroup_descr.Name = "lbl_Iteminventorygroup_descr"
        Me.lbl_Iteminventorygroup_descr.Size = New System.Drawing.Size(57, 13)
        Me.lbl_Iteminventorygroup_descr.TabIndex = 0
        Me.lbl_Iteminventorygroup_descr.Text = "Descr"
        Me.lbl_Iteminventorygroup_descr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorygroup_isdisabled
        '
        Me.obj_Iteminventorygroup_isdisabled.AutoSize = True
        Me.obj_Iteminventorygroup_isdisabled.Location = New System.Drawing.Point(342, 18)
        Me.obj_Iteminventorygroup_isdisabled.Name = "obj_Iteminventorygroup_isdisabled"
        Me.obj_Iteminventorygroup_isdisabled.Size = New System.Drawing.Size(67, 17)
        Me.obj_Iteminventorygroup_isdisabled.TabIndex = 2
        Me.obj_Iteminventorygroup_isdisabled.Text = "Disabled"
        Me.obj_Iteminventorygroup_isdisabled.UseVisualStyleBackColor = True
        '
        'lbl_Budgetacc_id
        '
        Me.lbl_Budgetacc_id.Location = New System.Drawing.Point(270, 43)
        Me.lbl_Budgetacc_id.Name = "lbl_Budgetacc_id"
        Me.lbl_Budgetacc_id.Size = New System.Drawing.Size(60, 13)
        Me.lbl_Budgetacc_id.TabIndex = 0
        Me.lbl_Budgetacc_id.Text = "Budget"
        Me.lbl_Budgetacc_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Controls.Add(Me.lnkUncheckSelected)
        Me.PnlDataFooter.Controls.Add(Me.lnkCheckSelected)
        Me.PnlDataFooter.Controls.Add(Me.lnkSelectAll)
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 457)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 28)
        Me.PnlDataFooter.TabIndex = 2
        '
        'lnkUncheckSelected
        '
        Me.lnkUncheckSelected.AutoSize = True
        Me.lnkUncheckSelected.Location = New System.Drawing.Point(209, 7)
        Me.lnkUncheckSelected.Name = "lnkUncheckSelected"
        Me.lnkUncheckSelected.Size = New System.Drawing.Size(97, 13)
        Me.lnkUncheckSelected.TabIndex = 5
        Me.lnkUncheckSelected.TabStop = True
        Me.lnkUncheckSelected.Text = "UnCheck Selected"
        '
        'lnkCheckSelected
        '
        Me.lnkCheckSelected.AutoSize = True
        Me.lnkCheckSelected.Location = New System.Drawing.Point(111, 7)
        Me.lnkCheckSelected.Name = "lnkCheckSelected"
        Me.lnkCheckSelected.Size = New System.Drawing.Size(83, 13)
        Me.lnkCheckSelected.TabIndex = 4
        Me.lnkCheckSelected.TabStop = True
        Me.lnkCheckSelected.Text = "Check Selected"
        '
        'lnkSelectAll
        '
        Me.lnkSelectAll.AutoSize = True
        Me.lnkSelectAll.Location = New System.Drawing.Point(8, 7)
        Me.lnkSelectAll.Name = "lnkSelectAll"
        Me.lnkSelectAll.Size = New System.Drawing.Size(51, 13)
        Me.lnkSelectAll.TabIndex = 3
        Me.lnkSelectAll.TabStop = True
        Me.lnkSelectAll.Text = "Select All"
        '
        'uiMstIteminventorygroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstIteminventorygroup"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstIteminventorygroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Subgroup.ResumeLayout(False)
        CType(Me.DgvMstIteminventorysubgroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Region.ResumeLayout(False)
        CType(Me.DgvMstIteminventoryregionuser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Transaksi.ResumeLayout(False)
        CType(Me.DgvMstIteminventorygrouptransaksi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Log.ResumeLayout(False)
        CType(Me.DgvMstIteminventorygrouplog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.PnlDataFooter.ResumeLayout(False)
        Me.PnlDataFooter.PerformLayout()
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
    Friend WithEvents ftabDataDetil_Subgroup As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstIteminventorysubgroup As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstIteminventorygroup As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchChannel As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchChannel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Region_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Iteminventorytype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorytype_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubtype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubtype_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorygroup_id As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorygroup_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorygroup_name As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorygroup_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorygroup_descr As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorygroup_descr As System.Windows.Forms.TextBox
    Friend WithEvents obj_Iteminventorygroup_isdisabled As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Iteminventorygroup_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorygroup_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorygroup_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorygroup_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorygroup_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorygroup_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorygroup_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorygroup_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Budgetacc_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Rowid As System.Windows.Forms.Label
    Friend WithEvents obj_Rowid As System.Windows.Forms.TextBox
    Friend WithEvents obj_Region_id As System.Windows.Forms.ComboBox
    Friend WithEvents ftabDataDetil_Region As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Transaksi As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Log As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstIteminventoryregionuser As System.Windows.Forms.DataGridView
    Friend WithEvents obj_Budgetacc_id As System.Windows.Forms.ComboBox
    Friend WithEvents DgvMstIteminventorygrouptransaksi As System.Windows.Forms.DataGridView
    Friend WithEvents lnkUncheckSelected As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCheckSelected As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSelectAll As System.Windows.Forms.LinkLabel
    Friend WithEvents DgvMstIteminventorygrouplog As System.Windows.Forms.DataGridView

End Class
