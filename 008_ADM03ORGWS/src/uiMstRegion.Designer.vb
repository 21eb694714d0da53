<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstRegion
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
        Me.DgvMstRegion = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Branch = New System.Windows.Forms.TabPage
        Me.DgvMstRegionbranch = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Properties = New System.Windows.Forms.TabPage
        Me.DgvMstRegionprop = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Log = New System.Windows.Forms.TabPage
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_Region_createby = New System.Windows.Forms.TextBox
        Me.lbl_Region_modifydate = New System.Windows.Forms.Label
        Me.obj_Region_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Region_modifyby = New System.Windows.Forms.Label
        Me.obj_Region_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Region_createdate = New System.Windows.Forms.Label
        Me.obj_Region_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Region_createby = New System.Windows.Forms.Label
        Me.obj_Rowid = New System.Windows.Forms.TextBox
        Me.lbl_Rowid = New System.Windows.Forms.Label
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Strukturunit_id = New System.Windows.Forms.ComboBox
        Me.obj_Region_parent = New System.Windows.Forms.ComboBox
        Me.obj_Region_id = New System.Windows.Forms.TextBox
        Me.lbl_Region_id = New System.Windows.Forms.Label
        Me.obj_Region_name = New System.Windows.Forms.TextBox
        Me.lbl_Region_name = New System.Windows.Forms.Label
        Me.obj_Region_nameshort = New System.Windows.Forms.TextBox
        Me.lbl_Region_nameshort = New System.Windows.Forms.Label
        Me.obj_Region_isdisabled = New System.Windows.Forms.CheckBox
        Me.obj_Region_pic = New System.Windows.Forms.TextBox
        Me.lbl_Region_pic = New System.Windows.Forms.Label
        Me.obj_Region_isgroup = New System.Windows.Forms.CheckBox
        Me.lbl_Region_parent = New System.Windows.Forms.Label
        Me.obj_Region_path = New System.Windows.Forms.TextBox
        Me.lbl_Region_path = New System.Windows.Forms.Label
        Me.lbl_Strukturunit_id = New System.Windows.Forms.Label
        Me.obj_Region_extid = New System.Windows.Forms.TextBox
        Me.lbl_Region_extid = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Branch.SuspendLayout()
        CType(Me.DgvMstRegionbranch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Properties.SuspendLayout()
        CType(Me.DgvMstRegionprop, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstRegion)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstRegion
        '
        Me.DgvMstRegion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRegion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstRegion.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstRegion.Name = "DgvMstRegion"
        Me.DgvMstRegion.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstRegion.TabIndex = 0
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Branch)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Properties)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Log)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 185)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(730, 276)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Branch
        '
        Me.ftabDataDetil_Branch.BackColor = System.Drawing.Color.PaleTurquoise
        Me.ftabDataDetil_Branch.Controls.Add(Me.DgvMstRegionbranch)
        Me.ftabDataDetil_Branch.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Branch.Name = "ftabDataDetil_Branch"
        Me.ftabDataDetil_Branch.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Branch.Size = New System.Drawing.Size(722, 247)
        Me.ftabDataDetil_Branch.TabIndex = 1
        Me.ftabDataDetil_Branch.Text = "Branch"
        '
        'DgvMstRegionbranch
        '
        Me.DgvMstRegionbranch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRegionbranch.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstRegionbranch.Name = "DgvMstRegionbranch"
        Me.DgvMstRegionbranch.Size = New System.Drawing.Size(710, 235)
        Me.DgvMstRegionbranch.TabIndex = 1
        '
        'ftabDataDetil_Properties
        '
        Me.ftabDataDetil_Properties.BackColor = System.Drawing.Color.LightPink
        Me.ftabDataDetil_Properties.Controls.Add(Me.DgvMstRegionprop)
        Me.ftabDataDetil_Properties.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Properties.Name = "ftabDataDetil_Properties"
        Me.ftabDataDetil_Properties.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Properties.Size = New System.Drawing.Size(722, 247)
        Me.ftabDataDetil_Properties.TabIndex = 0
        Me.ftabDataDetil_Properties.Text = "Properties"
        '
        'DgvMstRegionprop
        '
        Me.DgvMstRegionprop.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRegionprop.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstRegionprop.Name = "DgvMstRegionprop"
        Me.DgvMstRegionprop.Size = New System.Drawing.Size(710, 235)
        Me.DgvMstRegionprop.TabIndex = 0
        '
        'ftabDataDetil_Log
        '
        Me.ftabDataDetil_Log.BackColor = System.Drawing.Color.LemonChiffon
        Me.ftabDataDetil_Log.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Log.Name = "ftabDataDetil_Log"
        Me.ftabDataDetil_Log.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Log.Size = New System.Drawing.Size(722, 247)
        Me.ftabDataDetil_Log.TabIndex = 2
        Me.ftabDataDetil_Log.Text = "Log"
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Region_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Region_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Region_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Region_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Region_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Region_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Region_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Region_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Rowid)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Rowid)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(722, 247)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Region_createby
        '
        Me.obj_Region_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Region_createby.Location = New System.Drawing.Point(153, 16)
        Me.obj_Region_createby.Name = "obj_Region_createby"
        Me.obj_Region_createby.ReadOnly = True
        Me.obj_Region_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Region_createby.TabIndex = 1
        '
        'lbl_Region_modifydate
        '
        Me.lbl_Region_modifydate.Location = New System.Drawing.Point(16, 94)
        Me.lbl_Region_modifydate.Name = "lbl_Region_modifydate"
        Me.lbl_Region_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Region_modifydate.TabIndex = 0
        Me.lbl_Region_modifydate.Text = "Modify Date"
        Me.lbl_Region_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Region_modifydate
        '
        Me.obj_Region_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Region_modifydate.Location = New System.Drawing.Point(153, 94)
        Me.obj_Region_modifydate.Name = "obj_Region_modifydate"
        Me.obj_Region_modifydate.ReadOnly = True
        Me.obj_Region_modifydate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Region_modifydate.TabIndex = 1
        '
        'lbl_Region_modifyby
        '
        Me.lbl_Region_modifyby.Location = New System.Drawing.Point(16, 68)
        Me.lbl_Region_modifyby.Name = "lbl_Region_modifyby"
        Me.lbl_Region_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Region_modifyby.TabIndex = 0
        Me.lbl_Region_modifyby.Text = "Modify By"
        Me.lbl_Region_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Region_modifyby
        '
        Me.obj_Region_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Region_modifyby.Location = New System.Drawing.Point(153, 68)
        Me.obj_Region_modifyby.Name = "obj_Region_modifyby"
        Me.obj_Region_modifyby.ReadOnly = True
        Me.obj_Region_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Region_modifyby.TabIndex = 1
        '
        'lbl_Region_createdate
        '
        Me.lbl_Region_createdate.Location = New System.Drawing.Point(16, 42)
        Me.lbl_Region_createdate.Name = "lbl_Region_createdate"
        Me.lbl_Region_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Region_createdate.TabIndex = 0
        Me.lbl_Region_createdate.Text = "Create Date"
        Me.lbl_Region_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Region_createdate
        '
        Me.obj_Region_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Region_createdate.Location = New System.Drawing.Point(153, 42)
        Me.obj_Region_createdate.Name = "obj_Region_createdate"
        Me.obj_Region_createdate.ReadOnly = True
        Me.obj_Region_createdate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Region_createdate.TabIndex = 1
        '
        'lbl_Region_createby
        '
        Me.lbl_Region_createby.Location = New System.Drawing.Point(16, 16)
        Me.lbl_Region_createby.Name = "lbl_Region_createby"
        Me.lbl_Region_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Region_createby.TabIndex = 0
        Me.lbl_Region_createby.Text = "Create By"
        Me.lbl_Region_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Rowid
        '
        Me.obj_Rowid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rowid.Location = New System.Drawing.Point(452, 16)
        Me.obj_Rowid.Name = "obj_Rowid"
        Me.obj_Rowid.ReadOnly = True
        Me.obj_Rowid.Size = New System.Drawing.Size(248, 20)
        Me.obj_Rowid.TabIndex = 1
        '
        'lbl_Rowid
        '
        Me.lbl_Rowid.Location = New System.Drawing.Point(315, 20)
        Me.lbl_Rowid.Name = "lbl_Rowid"
        Me.lbl_Rowid.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Rowid.TabIndex = 0
        Me.lbl_Rowid.Text = "Row ID"
        Me.lbl_Rowid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_nameshort)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_nameshort)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_isdisabled)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_pic)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_pic)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_isgroup)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_path)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_path)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_extid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_extid)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 176)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Strukturunit_id
        '
        Me.obj_Strukturunit_id.FormattingEnabled = True
        Me.obj_Strukturunit_id.Location = New System.Drawing.Point(432, 43)
        Me.obj_Strukturunit_id.Name = "obj_Strukturunit_id"
        Me.obj_Strukturunit_id.Size = New System.Drawing.Size(181, 21)
        Me.obj_Strukturunit_id.TabIndex = 4
        '
        'obj_Region_parent
        '
        Me.obj_Region_parent.FormattingEnabled = True
        Me.obj_Region_parent.Location = New System.Drawing.Point(88, 116)
        Me.obj_Region_parent.Name = "obj_Region_parent"
        Me.obj_Region_parent.Size = New System.Drawing.Size(181, 21)
        Me.obj_Region_parent.TabIndex = 3
        '
        'obj_Region_id
        '
        Me.obj_Region_id.BackColor = System.Drawing.Color.LightCoral
        Me.obj_Region_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.obj_Region_id.ForeColor = System.Drawing.Color.DarkRed
        Me.obj_Region_id.Location = New System.Drawing.Point(88, 13)
        Me.obj_Region_id.MaxLength = 5
        Me.obj_Region_id.Name = "obj_Region_id"
        Me.obj_Region_id.Size = New System.Drawing.Size(58, 20)
        Me.obj_Region_id.TabIndex = 1
        '
        'lbl_Region_id
        '
        Me.lbl_Region_id.Location = New System.Drawing.Point(7, 17)
        Me.lbl_Region_id.Name = "lbl_Region_id"
        Me.lbl_Region_id.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Region_id.TabIndex = 0
        Me.lbl_Region_id.Text = "ID"
        Me.lbl_Region_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Region_name
        '
        Me.obj_Region_name.Location = New System.Drawing.Point(88, 39)
        Me.obj_Region_name.Name = "obj_Region_name"
        Me.obj_Region_name.Size = New System.Drawing.Size(181, 20)
        Me.obj_Region_name.TabIndex = 1
        '
        'lbl_Region_name
        '
        Me.lbl_Region_name.Location = New System.Drawing.Point(7, 43)
        Me.lbl_Region_name.Name = "lbl_Region_name"
        Me.lbl_Region_name.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Region_name.TabIndex = 0
        Me.lbl_Region_name.Text = "Name"
        Me.lbl_Region_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Region_nameshort
        '
        Me.obj_Region_nameshort.Location = New System.Drawing.Point(88, 65)
        Me.obj_Region_nameshort.Name = "obj_Region_nameshort"
        Me.obj_Region_nameshort.Size = New System.Drawing.Size(181, 20)
        Me.obj_Region_nameshort.TabIndex = 1
        '
        'lbl_Region_nameshort
        '
        Me.lbl_Region_nameshort.Location = New System.Drawing.Point(7, 69)
        Me.lbl_Region_nameshort.Name = "lbl_Region_nameshort"
        Me.lbl_Region_nameshort.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Region_nameshort.TabIndex = 0
        Me.lbl_Region_nameshort.Text = "Nameshort"
        Me.lbl_Region_nameshort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Region_isdisabled
        '
        Me.obj_Region_isdisabled.AutoSize = True
        Me.obj_Region_isdisabled.Location = New System.Drawing.Point(208, 15)
        Me.obj_Region_isdisabled.Name = "obj_Region_isdisabled"
        Me.obj_Region_isdisabled.Size = New System.Drawing.Size(67, 17)
        Me.obj_Region_isdisabled.TabIndex = 2
        Me.obj_Region_isdisabled.Text = "Disabled"
        Me.obj_Region_isdisabled.UseVisualStyleBackColor = True
        '
        'obj_Region_pic
        '
        Me.obj_Region_pic.Location = New System.Drawing.Point(88, 91)
        Me.obj_Region_pic.Name = "obj_Region_pic"
        Me.obj_Region_pic.Size = New System.Drawing.Size(181, 20)
        Me.obj_Region_pic.TabIndex = 1
        '
        'lbl_Region_pic
        '
        Me.lbl_Region_pic.Location = New System.Drawing.Point(7, 95)
        Me.lbl_Region_pic.Name = "lbl_Region_pic"
        Me.lbl_Region_pic.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Region_pic.TabIndex = 0
        Me.lbl_Region_pic.Text = "Pic"
        Me.lbl_Region_pic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Region_isgroup
        '
        Me.obj_Region_isgroup.AutoSize = True
        Me.obj_Region_isgroup.Location = New System.Drawing.Point(152, 15)
        Me.obj_Region_isgroup.Name = "obj_Region_isgroup"
        Me.obj_Region_isgroup.Size = New System.Drawing.Size(55, 17)
        Me.obj_Region_isgroup.TabIndex = 2
        Me.obj_Region_isgroup.Text = "Group"
        Me.obj_Region_isgroup.UseVisualStyleBackColor = True
        '
        'lbl_Region_parent
        '
        Me.lbl_Region_parent.Location = New System.Drawing.Point(7, 120)
        Me.lbl_Region_parent.Name = "lbl_Region_parent"
        Me.lbl_Region_parent.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Region_parent.TabIndex = 0
        Me.lbl_Region_parent.Text = "Parent"
        Me.lbl_Region_parent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Region_path
        '
        Me.obj_Region_path.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Region_path.Location = New System.Drawing.Point(88, 142)
        Me.obj_Region_path.Name = "obj_Region_path"
        Me.obj_Region_path.ReadOnly = True
        Me.obj_Region_path.Size = New System.Drawing.Size(285, 20)
        Me.obj_Region_path.TabIndex = 1
        '
        'lbl_Region_path
        '
        Me.lbl_Region_path.Location = New System.Drawing.Point(7, 146)
        Me.lbl_Region_path.Name = "lbl_Region_path"
        Me.lbl_Region_path.Size = New System.Drawing.Size(69, 13)
        Me.lbl_Region_path.TabIndex = 0
        Me.lbl_Region_path.Text = "Path"
        Me.lbl_Region_path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Strukturunit_id
        '
        Me.lbl_Strukturunit_id.Location = New System.Drawing.Point(295, 47)
        Me.lbl_Strukturunit_id.Name = "lbl_Strukturunit_id"
        Me.lbl_Strukturunit_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Strukturunit_id.TabIndex = 0
        Me.lbl_Strukturunit_id.Text = "Strukturunit"
        Me.lbl_Strukturunit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Region_extid
        '
        Me.obj_Region_extid.Location = New System.Drawing.Point(432, 17)
        Me.obj_Region_extid.Name = "obj_Region_extid"
        Me.obj_Region_extid.Size = New System.Drawing.Size(181, 20)
        Me.obj_Region_extid.TabIndex = 1
        '
        'lbl_Region_extid
        '
        Me.lbl_Region_extid.Location = New System.Drawing.Point(295, 21)
        Me.lbl_Region_extid.Name = "lbl_Region_extid"
        Me.lbl_Region_extid.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Region_extid.TabIndex = 0
        Me.lbl_Region_extid.Text = "Extid"
        Me.lbl_Region_extid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 467)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 18)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstRegion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstRegion"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstRegion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Branch.ResumeLayout(False)
        CType(Me.DgvMstRegionbranch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Properties.ResumeLayout(False)
        CType(Me.DgvMstRegionprop, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ftabDataDetil_Properties As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstRegionprop As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstRegion As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchChannel As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchChannel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Region_id As System.Windows.Forms.Label
    Friend WithEvents obj_Region_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Region_name As System.Windows.Forms.Label
    Friend WithEvents obj_Region_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Region_nameshort As System.Windows.Forms.Label
    Friend WithEvents obj_Region_nameshort As System.Windows.Forms.TextBox
    Friend WithEvents obj_Region_isdisabled As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Region_pic As System.Windows.Forms.Label
    Friend WithEvents obj_Region_pic As System.Windows.Forms.TextBox
    Friend WithEvents obj_Region_isgroup As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Region_parent As System.Windows.Forms.Label
    Friend WithEvents lbl_Region_path As System.Windows.Forms.Label
    Friend WithEvents obj_Region_path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Region_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Region_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Region_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Region_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Region_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Region_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Region_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Region_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Region_extid As System.Windows.Forms.Label
    Friend WithEvents obj_Region_extid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rowid As System.Windows.Forms.Label
    Friend WithEvents obj_Rowid As System.Windows.Forms.TextBox
    Friend WithEvents obj_Region_parent As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Strukturunit_id As System.Windows.Forms.ComboBox
    Friend WithEvents ftabDataDetil_Branch As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Log As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstRegionbranch As System.Windows.Forms.DataGridView
End Class
