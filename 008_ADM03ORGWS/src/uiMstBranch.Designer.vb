<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstBranch
    Inherits ADM03ORGWS.uiBase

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
        Me.DgvMstBranch = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Region = New System.Windows.Forms.TabPage
        Me.DgvMstBranchRegion = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Properties = New System.Windows.Forms.TabPage
        Me.DgvMstBranchprop = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_Branch_createby = New System.Windows.Forms.TextBox
        Me.lbl_Branch_modifyby = New System.Windows.Forms.Label
        Me.obj_Branch_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Branch_createdate = New System.Windows.Forms.Label
        Me.lbl_Branch_modifydate = New System.Windows.Forms.Label
        Me.obj_Branch_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Branch_createby = New System.Windows.Forms.Label
        Me.obj_Branch_modifydate = New System.Windows.Forms.TextBox
        Me.obj_Rowid = New System.Windows.Forms.TextBox
        Me.lbl_Rowid = New System.Windows.Forms.Label
        Me.ftabDataDetil_Log = New System.Windows.Forms.TabPage
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Branch_parent = New System.Windows.Forms.ComboBox
        Me.obj_Branch_id = New System.Windows.Forms.TextBox
        Me.lbl_Branch_extid = New System.Windows.Forms.Label
        Me.lbl_Branch_id = New System.Windows.Forms.Label
        Me.obj_Branch_extid = New System.Windows.Forms.TextBox
        Me.obj_Branch_name = New System.Windows.Forms.TextBox
        Me.lbl_Branch_name = New System.Windows.Forms.Label
        Me.obj_Branch_address = New System.Windows.Forms.TextBox
        Me.lbl_Branch_address = New System.Windows.Forms.Label
        Me.obj_Branch_city = New System.Windows.Forms.TextBox
        Me.lbl_Branch_city = New System.Windows.Forms.Label
        Me.obj_Branch_telp = New System.Windows.Forms.TextBox
        Me.lbl_Branch_telp = New System.Windows.Forms.Label
        Me.obj_Branch_isdisabled = New System.Windows.Forms.CheckBox
        Me.obj_Branch_type = New System.Windows.Forms.TextBox
        Me.lbl_Branch_type = New System.Windows.Forms.Label
        Me.obj_Branch_isgroup = New System.Windows.Forms.CheckBox
        Me.lbl_Branch_parent = New System.Windows.Forms.Label
        Me.obj_Branch_path = New System.Windows.Forms.TextBox
        Me.lbl_Branch_path = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstBranch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Region.SuspendLayout()
        CType(Me.DgvMstBranchRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Properties.SuspendLayout()
        CType(Me.DgvMstBranchprop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstBranch)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstBranch
        '
        Me.DgvMstBranch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstBranch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstBranch.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstBranch.Name = "DgvMstBranch"
        Me.DgvMstBranch.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstBranch.TabIndex = 0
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
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 111)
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Region)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Properties)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Log)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 206)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 256)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Region
        '
        Me.ftabDataDetil_Region.BackColor = System.Drawing.Color.LightBlue
        Me.ftabDataDetil_Region.Controls.Add(Me.DgvMstBranchRegion)
        Me.ftabDataDetil_Region.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Region.Name = "ftabDataDetil_Region"
        Me.ftabDataDetil_Region.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Region.Size = New System.Drawing.Size(719, 227)
        Me.ftabDataDetil_Region.TabIndex = 2
        Me.ftabDataDetil_Region.Text = "Region"
        '
        'DgvMstBranchRegion
        '
        Me.DgvMstBranchRegion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstBranchRegion.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstBranchRegion.Name = "DgvMstBranchRegion"
        Me.DgvMstBranchRegion.Size = New System.Drawing.Size(707, 215)
        Me.DgvMstBranchRegion.TabIndex = 1
        '
        'ftabDataDetil_Properties
        '
        Me.ftabDataDetil_Properties.BackColor = System.Drawing.Color.MistyRose
        Me.ftabDataDetil_Properties.Controls.Add(Me.DgvMstBranchprop)
        Me.ftabDataDetil_Properties.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Properties.Name = "ftabDataDetil_Properties"
        Me.ftabDataDetil_Properties.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Properties.Size = New System.Drawing.Size(719, 227)
        Me.ftabDataDetil_Properties.TabIndex = 0
        Me.ftabDataDetil_Properties.Text = "Properties"
        '
        'DgvMstBranchprop
        '
        Me.DgvMstBranchprop.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstBranchprop.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstBranchprop.Name = "DgvMstBranchprop"
        Me.DgvMstBranchprop.Size = New System.Drawing.Size(707, 215)
        Me.DgvMstBranchprop.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Branch_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Branch_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Branch_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Branch_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Branch_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Branch_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Branch_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Branch_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Rowid)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Rowid)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 227)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Branch_createby
        '
        Me.obj_Branch_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Branch_createby.Location = New System.Drawing.Point(153, 20)
        Me.obj_Branch_createby.Name = "obj_Branch_createby"
        Me.obj_Branch_createby.ReadOnly = True
        Me.obj_Branch_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Branch_createby.TabIndex = 1
        '
        'lbl_Branch_modifyby
        '
        Me.lbl_Branch_modifyby.Location = New System.Drawing.Point(16, 76)
        Me.lbl_Branch_modifyby.Name = "lbl_Branch_modifyby"
        Me.lbl_Branch_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Branch_modifyby.TabIndex = 0
        Me.lbl_Branch_modifyby.Text = "Modify By"
        Me.lbl_Branch_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_modifyby
        '
        Me.obj_Branch_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Branch_modifyby.Location = New System.Drawing.Point(153, 72)
        Me.obj_Branch_modifyby.Name = "obj_Branch_modifyby"
        Me.obj_Branch_modifyby.ReadOnly = True
        Me.obj_Branch_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Branch_modifyby.TabIndex = 1
        '
        'lbl_Branch_createdate
        '
        Me.lbl_Branch_createdate.Location = New System.Drawing.Point(16, 50)
        Me.lbl_Branch_createdate.Name = "lbl_Branch_createdate"
        Me.lbl_Branch_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Branch_createdate.TabIndex = 0
        Me.lbl_Branch_createdate.Text = "Create Date"
        Me.lbl_Branch_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Branch_modifydate
        '
        Me.lbl_Branch_modifydate.Location = New System.Drawing.Point(16, 102)
        Me.lbl_Branch_modifydate.Name = "lbl_Branch_modifydate"
        Me.lbl_Branch_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Branch_modifydate.TabIndex = 0
        Me.lbl_Branch_modifydate.Text = "Modify Date"
        Me.lbl_Branch_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_createdate
        '
        Me.obj_Branch_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Branch_createdate.Location = New System.Drawing.Point(153, 46)
        Me.obj_Branch_createdate.Name = "obj_Branch_createdate"
        Me.obj_Branch_createdate.ReadOnly = True
        Me.obj_Branch_createdate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Branch_createdate.TabIndex = 1
        '
        'lbl_Branch_createby
        '
        Me.lbl_Branch_createby.Location = New System.Drawing.Point(16, 24)
        Me.lbl_Branch_createby.Name = "lbl_Branch_createby"
        Me.lbl_Branch_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Branch_createby.TabIndex = 0
        Me.lbl_Branch_createby.Text = "Create By"
        Me.lbl_Branch_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_modifydate
        '
        Me.obj_Branch_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Branch_modifydate.Location = New System.Drawing.Point(153, 98)
        Me.obj_Branch_modifydate.Name = "obj_Branch_modifydate"
        Me.obj_Branch_modifydate.ReadOnly = True
        Me.obj_Branch_modifydate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Branch_modifydate.TabIndex = 1
        '
        'obj_Rowid
        '
        Me.obj_Rowid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rowid.Location = New System.Drawing.Point(379, 20)
        Me.obj_Rowid.Name = "obj_Rowid"
        Me.obj_Rowid.ReadOnly = True
        Me.obj_Rowid.Size = New System.Drawing.Size(240, 20)
        Me.obj_Rowid.TabIndex = 1
        '
        'lbl_Rowid
        '
        Me.lbl_Rowid.Location = New System.Drawing.Point(242, 24)
        Me.lbl_Rowid.Name = "lbl_Rowid"
        Me.lbl_Rowid.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Rowid.TabIndex = 0
        Me.lbl_Rowid.Text = "Row ID"
        Me.lbl_Rowid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ftabDataDetil_Log
        '
        Me.ftabDataDetil_Log.BackColor = System.Drawing.Color.LemonChiffon
        Me.ftabDataDetil_Log.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Log.Name = "ftabDataDetil_Log"
        Me.ftabDataDetil_Log.Size = New System.Drawing.Size(719, 227)
        Me.ftabDataDetil_Log.TabIndex = 1
        Me.ftabDataDetil_Log.Text = "Log"
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_extid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_extid)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_address)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_address)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_city)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_city)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_telp)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_telp)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_isdisabled)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_type)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_type)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_isgroup)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_path)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_path)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 197)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Branch_parent
        '
        Me.obj_Branch_parent.FormattingEnabled = True
        Me.obj_Branch_parent.Location = New System.Drawing.Point(83, 138)
        Me.obj_Branch_parent.Name = "obj_Branch_parent"
        Me.obj_Branch_parent.Size = New System.Drawing.Size(194, 21)
        Me.obj_Branch_parent.TabIndex = 3
        '
        'obj_Branch_id
        '
        Me.obj_Branch_id.BackColor = System.Drawing.Color.LightCoral
        Me.obj_Branch_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.obj_Branch_id.ForeColor = System.Drawing.Color.DarkRed
        Me.obj_Branch_id.Location = New System.Drawing.Point(83, 8)
        Me.obj_Branch_id.MaxLength = 7
        Me.obj_Branch_id.Name = "obj_Branch_id"
        Me.obj_Branch_id.Size = New System.Drawing.Size(65, 20)
        Me.obj_Branch_id.TabIndex = 1
        '
        'lbl_Branch_extid
        '
        Me.lbl_Branch_extid.Location = New System.Drawing.Point(472, 13)
        Me.lbl_Branch_extid.Name = "lbl_Branch_extid"
        Me.lbl_Branch_extid.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Branch_extid.TabIndex = 0
        Me.lbl_Branch_extid.Text = "Extid"
        Me.lbl_Branch_extid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Branch_id
        '
        Me.lbl_Branch_id.Location = New System.Drawing.Point(23, 12)
        Me.lbl_Branch_id.Name = "lbl_Branch_id"
        Me.lbl_Branch_id.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Branch_id.TabIndex = 0
        Me.lbl_Branch_id.Text = "ID"
        Me.lbl_Branch_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_extid
        '
        Me.obj_Branch_extid.Location = New System.Drawing.Point(535, 9)
        Me.obj_Branch_extid.Name = "obj_Branch_extid"
        Me.obj_Branch_extid.Size = New System.Drawing.Size(132, 20)
        Me.obj_Branch_extid.TabIndex = 1
        '
        'obj_Branch_name
        '
        Me.obj_Branch_name.Location = New System.Drawing.Point(83, 34)
        Me.obj_Branch_name.Name = "obj_Branch_name"
        Me.obj_Branch_name.Size = New System.Drawing.Size(201, 20)
        Me.obj_Branch_name.TabIndex = 1
        '
        'lbl_Branch_name
        '
        Me.lbl_Branch_name.Location = New System.Drawing.Point(23, 38)
        Me.lbl_Branch_name.Name = "lbl_Branch_name"
        Me.lbl_Branch_name.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Branch_name.TabIndex = 0
        Me.lbl_Branch_name.Text = "Name"
        Me.lbl_Branch_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_address
        '
        Me.obj_Branch_address.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Branch_address.Location = New System.Drawing.Point(83, 60)
        Me.obj_Branch_address.Multiline = True
        Me.obj_Branch_address.Name = "obj_Branch_address"
        Me.obj_Branch_address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Branch_address.Size = New System.Drawing.Size(346, 46)
        Me.obj_Branch_address.TabIndex = 1
        '
        'lbl_Branch_address
        '
        Me.lbl_Branch_address.Location = New System.Drawing.Point(23, 64)
        Me.lbl_Branch_address.Name = "lbl_Branch_address"
        Me.lbl_Branch_address.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Branch_address.TabIndex = 0
        Me.lbl_Branch_address.Text = "Address"
        Me.lbl_Branch_address.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_city
        '
        Me.obj_Branch_city.Location = New System.Drawing.Point(83, 112)
        Me.obj_Branch_city.Name = "obj_Branch_city"
        Me.obj_Branch_city.Size = New System.Drawing.Size(143, 20)
        Me.obj_Branch_city.TabIndex = 1
        '
        'lbl_Branch_city
        '
        Me.lbl_Branch_city.Location = New System.Drawing.Point(23, 116)
        Me.lbl_Branch_city.Name = "lbl_Branch_city"
        Me.lbl_Branch_city.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Branch_city.TabIndex = 0
        Me.lbl_Branch_city.Text = "City"
        Me.lbl_Branch_city.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_telp
        '
        Me.obj_Branch_telp.Location = New System.Drawing.Point(296, 112)
        Me.obj_Branch_telp.Name = "obj_Branch_telp"
        Me.obj_Branch_telp.Size = New System.Drawing.Size(133, 20)
        Me.obj_Branch_telp.TabIndex = 1
        '
        'lbl_Branch_telp
        '
        Me.lbl_Branch_telp.Location = New System.Drawing.Point(236, 116)
        Me.lbl_Branch_telp.Name = "lbl_Branch_telp"
        Me.lbl_Branch_telp.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Branch_telp.TabIndex = 0
        Me.lbl_Branch_telp.Text = "Telp"
        Me.lbl_Branch_telp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_isdisabled
        '
        Me.obj_Branch_isdisabled.AutoSize = True
        Me.obj_Branch_isdisabled.Location = New System.Drawing.Point(217, 10)
        Me.obj_Branch_isdisabled.Name = "obj_Branch_isdisabled"
        Me.obj_Branch_isdisabled.Size = New System.Drawing.Size(67, 17)
        Me.obj_Branch_isdisabled.TabIndex = 2
        Me.obj_Branch_isdisabled.Text = "Disabled"
        Me.obj_Branch_isdisabled.UseVisualStyleBackColor = True
        '
        'obj_Branch_type
        '
        Me.obj_Branch_type.Location = New System.Drawing.Point(535, 35)
        Me.obj_Branch_type.Name = "obj_Branch_type"
        Me.obj_Branch_type.Size = New System.Drawing.Size(64, 20)
        Me.obj_Branch_type.TabIndex = 1
        '
        'lbl_Branch_type
        '
        Me.lbl_Branch_type.Location = New System.Drawing.Point(475, 39)
        Me.lbl_Branch_type.Name = "lbl_Branch_type"
        Me.lbl_Branch_type.Size = New System.Drawing.Size(48, 13)
        Me.lbl_Branch_type.TabIndex = 0
        Me.lbl_Branch_type.Text = "Type"
        Me.lbl_Branch_type.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_isgroup
        '
        Me.obj_Branch_isgroup.AutoSize = True
        Me.obj_Branch_isgroup.Location = New System.Drawing.Point(154, 10)
        Me.obj_Branch_isgroup.Name = "obj_Branch_isgroup"
        Me.obj_Branch_isgroup.Size = New System.Drawing.Size(55, 17)
        Me.obj_Branch_isgroup.TabIndex = 2
        Me.obj_Branch_isgroup.Text = "Group"
        Me.obj_Branch_isgroup.UseVisualStyleBackColor = True
        '
        'lbl_Branch_parent
        '
        Me.lbl_Branch_parent.Location = New System.Drawing.Point(20, 142)
        Me.lbl_Branch_parent.Name = "lbl_Branch_parent"
        Me.lbl_Branch_parent.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Branch_parent.TabIndex = 0
        Me.lbl_Branch_parent.Text = "Parent"
        Me.lbl_Branch_parent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Branch_path
        '
        Me.obj_Branch_path.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Branch_path.Location = New System.Drawing.Point(83, 164)
        Me.obj_Branch_path.Name = "obj_Branch_path"
        Me.obj_Branch_path.ReadOnly = True
        Me.obj_Branch_path.Size = New System.Drawing.Size(262, 20)
        Me.obj_Branch_path.TabIndex = 1
        '
        'lbl_Branch_path
        '
        Me.lbl_Branch_path.Location = New System.Drawing.Point(20, 168)
        Me.lbl_Branch_path.Name = "lbl_Branch_path"
        Me.lbl_Branch_path.Size = New System.Drawing.Size(51, 13)
        Me.lbl_Branch_path.TabIndex = 0
        Me.lbl_Branch_path.Text = "Path"
        Me.lbl_Branch_path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 468)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 17)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstBranch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstBranch"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstBranch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Region.ResumeLayout(False)
        CType(Me.DgvMstBranchRegion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Properties.ResumeLayout(False)
        CType(Me.DgvMstBranchprop, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstBranch As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchChannel As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchChannel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Branch_id As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_name As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_address As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_address As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_city As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_city As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_telp As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_telp As System.Windows.Forms.TextBox
    Friend WithEvents obj_Branch_isdisabled As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Branch_type As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_type As System.Windows.Forms.TextBox
    Friend WithEvents obj_Branch_isgroup As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Branch_parent As System.Windows.Forms.Label
    Friend WithEvents lbl_Branch_path As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_extid As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_extid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rowid As System.Windows.Forms.Label
    Friend WithEvents obj_Rowid As System.Windows.Forms.TextBox
    Friend WithEvents obj_Branch_parent As System.Windows.Forms.ComboBox
    Friend WithEvents ftabDataDetil_Log As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Region As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Properties As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstBranchprop As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstBranchRegion As System.Windows.Forms.DataGridView

End Class
