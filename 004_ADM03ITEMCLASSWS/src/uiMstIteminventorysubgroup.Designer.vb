<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstIteminventorysubgroup
    Inherits ADM03ITEMCLASSWS.uiBase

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
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstIteminventorysubgroup = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Budgetacc_id = New System.Windows.Forms.ComboBox
        Me.obj_Acc_id_saledisc = New System.Windows.Forms.ComboBox
        Me.obj_Acc_id_sale = New System.Windows.Forms.ComboBox
        Me.obj_Acc_id_buy = New System.Windows.Forms.ComboBox
        Me.obj_Iteminventorysubgroup_parent = New System.Windows.Forms.ComboBox
        Me.obj_Region_id = New System.Windows.Forms.ComboBox
        Me.lbl_Region_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorytype_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorytype_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubtype_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubtype_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorygroup_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorygroup_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_id = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_id = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_line = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_line = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_name = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_name = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_descr = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_descr = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_isdisabled = New System.Windows.Forms.CheckBox
        Me.obj_Iteminventorysubgroup_isgroup = New System.Windows.Forms.CheckBox
        Me.lbl_Iteminventorysubgroup_parent = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_path = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_path = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_createby = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_createby = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_createdate = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_modifyby = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubgroup_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Iteminventorysubgroup_modifydate = New System.Windows.Forms.Label
        Me.lbl_Budgetacc_id = New System.Windows.Forms.Label
        Me.lbl_Acc_id_buy = New System.Windows.Forms.Label
        Me.lbl_Acc_id_sale = New System.Windows.Forms.Label
        Me.lbl_Acc_id_saledisc = New System.Windows.Forms.Label
        Me.obj_Rowid = New System.Windows.Forms.TextBox
        Me.lbl_Rowid = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.obj_Iteminventorysubgroup_nameshort = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstIteminventorysubgroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstIteminventorysubgroup)
        Me.PnlDfMain.Location = New System.Drawing.Point(3, 109)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Padding = New System.Windows.Forms.Padding(3)
        Me.PnlDfMain.Size = New System.Drawing.Size(733, 331)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstIteminventorysubgroup
        '
        Me.DgvMstIteminventorysubgroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorysubgroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstIteminventorysubgroup.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstIteminventorysubgroup.Name = "DgvMstIteminventorysubgroup"
        Me.DgvMstIteminventorysubgroup.Size = New System.Drawing.Size(727, 325)
        Me.DgvMstIteminventorysubgroup.TabIndex = 0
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
        Me.ftabMain_Data.Controls.Add(Me.PnlDataMaster)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataFooter)
        Me.ftabMain_Data.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Data.Name = "ftabMain_Data"
        Me.ftabMain_Data.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_nameshort)
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_Budgetacc_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Acc_id_saledisc)
        Me.PnlDataMaster.Controls.Add(Me.obj_Acc_id_sale)
        Me.PnlDataMaster.Controls.Add(Me.obj_Acc_id_buy)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Region_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Region_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorytype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorytype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubtype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubtype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorygroup_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorygroup_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_line)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_line)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_descr)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_descr)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_isdisabled)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_isgroup)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_path)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_path)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_createby)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_createby)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_createdate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_createdate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_modifyby)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_modifyby)
        Me.PnlDataMaster.Controls.Add(Me.obj_Iteminventorysubgroup_modifydate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Iteminventorysubgroup_modifydate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Budgetacc_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Acc_id_buy)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Acc_id_sale)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Acc_id_saledisc)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rowid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rowid)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 401)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Budgetacc_id
        '
        Me.obj_Budgetacc_id.FormattingEnabled = True
        Me.obj_Budgetacc_id.Location = New System.Drawing.Point(122, 315)
        Me.obj_Budgetacc_id.Name = "obj_Budgetacc_id"
        Me.obj_Budgetacc_id.Size = New System.Drawing.Size(121, 21)
        Me.obj_Budgetacc_id.TabIndex = 8
        '
        'obj_Acc_id_saledisc
        '
        Me.obj_Acc_id_saledisc.FormattingEnabled = True
        Me.obj_Acc_id_saledisc.Location = New System.Drawing.Point(122, 288)
        Me.obj_Acc_id_saledisc.Name = "obj_Acc_id_saledisc"
        Me.obj_Acc_id_saledisc.Size = New System.Drawing.Size(121, 21)
        Me.obj_Acc_id_saledisc.TabIndex = 7
        '
        'obj_Acc_id_sale
        '
        Me.obj_Acc_id_sale.FormattingEnabled = True
        Me.obj_Acc_id_sale.Location = New System.Drawing.Point(122, 261)
        Me.obj_Acc_id_sale.Name = "obj_Acc_id_sale"
        Me.obj_Acc_id_sale.Size = New System.Drawing.Size(121, 21)
        Me.obj_Acc_id_sale.TabIndex = 6
        '
        'obj_Acc_id_buy
        '
        Me.obj_Acc_id_buy.FormattingEnabled = True
        Me.obj_Acc_id_buy.Location = New System.Drawing.Point(122, 234)
        Me.obj_Acc_id_buy.Name = "obj_Acc_id_buy"
        Me.obj_Acc_id_buy.Size = New System.Drawing.Size(121, 21)
        Me.obj_Acc_id_buy.TabIndex = 5
        '
        'obj_Iteminventorysubgroup_parent
        '
        Me.obj_Iteminventorysubgroup_parent.FormattingEnabled = True
        Me.obj_Iteminventorysubgroup_parent.Location = New System.Drawing.Point(122, 182)
        Me.obj_Iteminventorysubgroup_parent.Name = "obj_Iteminventorysubgroup_parent"
        Me.obj_Iteminventorysubgroup_parent.Size = New System.Drawing.Size(138, 21)
        Me.obj_Iteminventorysubgroup_parent.TabIndex = 4
        '
        'obj_Region_id
        '
        Me.obj_Region_id.Enabled = False
        Me.obj_Region_id.FormattingEnabled = True
        Me.obj_Region_id.Location = New System.Drawing.Point(580, 22)
        Me.obj_Region_id.Name = "obj_Region_id"
        Me.obj_Region_id.Size = New System.Drawing.Size(100, 21)
        Me.obj_Region_id.TabIndex = 3
        '
        'lbl_Region_id
        '
        Me.lbl_Region_id.Location = New System.Drawing.Point(501, 23)
        Me.lbl_Region_id.Name = "lbl_Region_id"
        Me.lbl_Region_id.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Region_id.TabIndex = 0
        Me.lbl_Region_id.Text = "Region"
        Me.lbl_Region_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorytype_id
        '
        Me.obj_Iteminventorytype_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorytype_id.Location = New System.Drawing.Point(580, 49)
        Me.obj_Iteminventorytype_id.Name = "obj_Iteminventorytype_id"
        Me.obj_Iteminventorytype_id.ReadOnly = True
        Me.obj_Iteminventorytype_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventorytype_id.TabIndex = 1
        '
        'lbl_Iteminventorytype_id
        '
        Me.lbl_Iteminventorytype_id.Location = New System.Drawing.Point(501, 49)
        Me.lbl_Iteminventorytype_id.Name = "lbl_Iteminventorytype_id"
        Me.lbl_Iteminventorytype_id.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Iteminventorytype_id.TabIndex = 0
        Me.lbl_Iteminventorytype_id.Text = "Type"
        Me.lbl_Iteminventorytype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubtype_id
        '
        Me.obj_Iteminventorysubtype_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubtype_id.Location = New System.Drawing.Point(580, 75)
        Me.obj_Iteminventorysubtype_id.Name = "obj_Iteminventorysubtype_id"
        Me.obj_Iteminventorysubtype_id.ReadOnly = True
        Me.obj_Iteminventorysubtype_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventorysubtype_id.TabIndex = 1
        '
        'lbl_Iteminventorysubtype_id
        '
        Me.lbl_Iteminventorysubtype_id.Location = New System.Drawing.Point(501, 75)
        Me.lbl_Iteminventorysubtype_id.Name = "lbl_Iteminventorysubtype_id"
        Me.lbl_Iteminventorysubtype_id.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Iteminventorysubtype_id.TabIndex = 0
        Me.lbl_Iteminventorysubtype_id.Text = "Sub Type"
        Me.lbl_Iteminventorysubtype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorygroup_id
        '
        Me.obj_Iteminventorygroup_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorygroup_id.Location = New System.Drawing.Point(580, 101)
        Me.obj_Iteminventorygroup_id.Name = "obj_Iteminventorygroup_id"
        Me.obj_Iteminventorygroup_id.ReadOnly = True
        Me.obj_Iteminventorygroup_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventorygroup_id.TabIndex = 1
        '
        'lbl_Iteminventorygroup_id
        '
        Me.lbl_Iteminventorygroup_id.Location = New System.Drawing.Point(501, 101)
        Me.lbl_Iteminventorygroup_id.Name = "lbl_Iteminventorygroup_id"
        Me.lbl_Iteminventorygroup_id.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Iteminventorygroup_id.TabIndex = 0
        Me.lbl_Iteminventorygroup_id.Text = "Group"
        Me.lbl_Iteminventorygroup_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_id
        '
        Me.obj_Iteminventorysubgroup_id.BackColor = System.Drawing.Color.LightCoral
        Me.obj_Iteminventorysubgroup_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.obj_Iteminventorysubgroup_id.ForeColor = System.Drawing.Color.DarkRed
        Me.obj_Iteminventorysubgroup_id.Location = New System.Drawing.Point(122, 23)
        Me.obj_Iteminventorysubgroup_id.MaxLength = 10
        Me.obj_Iteminventorysubgroup_id.Name = "obj_Iteminventorysubgroup_id"
        Me.obj_Iteminventorysubgroup_id.Size = New System.Drawing.Size(138, 20)
        Me.obj_Iteminventorysubgroup_id.TabIndex = 1
        '
        'lbl_Iteminventorysubgroup_id
        '
        Me.lbl_Iteminventorysubgroup_id.Location = New System.Drawing.Point(43, 23)
        Me.lbl_Iteminventorysubgroup_id.Name = "lbl_Iteminventorysubgroup_id"
        Me.lbl_Iteminventorysubgroup_id.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Iteminventorysubgroup_id.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_id.Text = "SubGroup"
        Me.lbl_Iteminventorysubgroup_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_line
        '
        Me.obj_Iteminventorysubgroup_line.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubgroup_line.Location = New System.Drawing.Point(122, 49)
        Me.obj_Iteminventorysubgroup_line.Name = "obj_Iteminventorysubgroup_line"
        Me.obj_Iteminventorysubgroup_line.ReadOnly = True
        Me.obj_Iteminventorysubgroup_line.Size = New System.Drawing.Size(62, 20)
        Me.obj_Iteminventorysubgroup_line.TabIndex = 1
        '
        'lbl_Iteminventorysubgroup_line
        '
        Me.lbl_Iteminventorysubgroup_line.Location = New System.Drawing.Point(43, 49)
        Me.lbl_Iteminventorysubgroup_line.Name = "lbl_Iteminventorysubgroup_line"
        Me.lbl_Iteminventorysubgroup_line.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Iteminventorysubgroup_line.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_line.Text = "Line"
        Me.lbl_Iteminventorysubgroup_line.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_name
        '
        Me.obj_Iteminventorysubgroup_name.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.obj_Iteminventorysubgroup_name.Location = New System.Drawing.Point(122, 75)
        Me.obj_Iteminventorysubgroup_name.Name = "obj_Iteminventorysubgroup_name"
        Me.obj_Iteminventorysubgroup_name.Size = New System.Drawing.Size(251, 20)
        Me.obj_Iteminventorysubgroup_name.TabIndex = 1
        '
        'lbl_Iteminventorysubgroup_name
        '
        Me.lbl_Iteminventorysubgroup_name.Location = New System.Drawing.Point(43, 75)
        Me.lbl_Iteminventorysubgroup_name.Name = "lbl_Iteminventorysubgroup_name"
        Me.lbl_Iteminventorysubgroup_name.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Iteminventorysubgroup_name.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_name.Text = "Name"
        Me.lbl_Iteminventorysubgroup_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_descr
        '
        Me.obj_Iteminventorysubgroup_descr.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Iteminventorysubgroup_descr.Location = New System.Drawing.Point(122, 128)
        Me.obj_Iteminventorysubgroup_descr.Multiline = True
        Me.obj_Iteminventorysubgroup_descr.Name = "obj_Iteminventorysubgroup_descr"
        Me.obj_Iteminventorysubgroup_descr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Iteminventorysubgroup_descr.Size = New System.Drawing.Size(330, 48)
        Me.obj_Iteminventorysubgroup_descr.TabIndex = 1
        '
        'lbl_Iteminventorysubgroup_descr
        '
        Me.lbl_Iteminventorysubgroup_descr.Location = New System.Drawing.Point(43, 128)
        Me.lbl_Iteminventorysubgroup_descr.Name = "lbl_Iteminventorysubgroup_descr"
        Me.lbl_Iteminventorysubgroup_descr.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Iteminventorysubgroup_descr.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_descr.Text = "Descr"
        Me.lbl_Iteminventorysubgroup_descr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_isdisabled
        '
        Me.obj_Iteminventorysubgroup_isdisabled.AutoSize = True
        Me.obj_Iteminventorysubgroup_isdisabled.Location = New System.Drawing.Point(319, 24)
        Me.obj_Iteminventorysubgroup_isdisabled.Name = "obj_Iteminventorysubgroup_isdisabled"
        Me.obj_Iteminventorysubgroup_isdisabled.Size = New System.Drawing.Size(67, 17)
        Me.obj_Iteminventorysubgroup_isdisabled.TabIndex = 2
        Me.obj_Iteminventorysubgroup_isdisabled.Text = "Disabled"
        Me.obj_Iteminventorysubgroup_isdisabled.UseVisualStyleBackColor = True
        '
        'obj_Iteminventorysubgroup_isgroup
        '
        Me.obj_Iteminventorysubgroup_isgroup.AutoSize = True
        Me.obj_Iteminventorysubgroup_isgroup.Location = New System.Drawing.Point(430, 26)
        Me.obj_Iteminventorysubgroup_isgroup.Name = "obj_Iteminventorysubgroup_isgroup"
        Me.obj_Iteminventorysubgroup_isgroup.Size = New System.Drawing.Size(55, 17)
        Me.obj_Iteminventorysubgroup_isgroup.TabIndex = 2
        Me.obj_Iteminventorysubgroup_isgroup.Text = "Group"
        Me.obj_Iteminventorysubgroup_isgroup.UseVisualStyleBackColor = True
        '
        'lbl_Iteminventorysubgroup_parent
        '
        Me.lbl_Iteminventorysubgroup_parent.Location = New System.Drawing.Point(43, 182)
        Me.lbl_Iteminventorysubgroup_parent.Name = "lbl_Iteminventorysubgroup_parent"
        Me.lbl_Iteminventorysubgroup_parent.Size = New System.Drawing.Size(67, 13)
        Me.lbl_Iteminventorysubgroup_parent.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_parent.Text = "Parent"
        Me.lbl_Iteminventorysubgroup_parent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_path
        '
        Me.obj_Iteminventorysubgroup_path.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubgroup_path.Location = New System.Drawing.Point(122, 208)
        Me.obj_Iteminventorysubgroup_path.Name = "obj_Iteminventorysubgroup_path"
        Me.obj_Iteminventorysubgroup_path.ReadOnly = True
        Me.obj_Iteminventorysubgroup_path.Size = New System.Drawing.Size(251, 20)
        Me.obj_Iteminventorysubgroup_path.TabIndex = 1
        '
        'lbl_Iteminventorysubgroup_path
        '
        Me.lbl_Iteminventorysubgroup_path.Location = New System.Drawing.Point(19, 208)
        Me.lbl_Iteminventorysubgroup_path.Name = "lbl_Iteminventorysubgroup_path"
        Me.lbl_Iteminventorysubgroup_path.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Iteminventorysubgroup_path.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_path.Text = "Path"
        Me.lbl_Iteminventorysubgroup_path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_createby
        '
        Me.obj_Iteminventorysubgroup_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubgroup_createby.Location = New System.Drawing.Point(385, 234)
        Me.obj_Iteminventorysubgroup_createby.Name = "obj_Iteminventorysubgroup_createby"
        Me.obj_Iteminventorysubgroup_createby.ReadOnly = True
        Me.obj_Iteminventorysubgroup_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventorysubgroup_createby.TabIndex = 1
        '
        'lbl_Iteminventorysubgroup_createby
        '
        Me.lbl_Iteminventorysubgroup_createby.Location = New System.Drawing.Point(282, 234)
        Me.lbl_Iteminventorysubgroup_createby.Name = "lbl_Iteminventorysubgroup_createby"
        Me.lbl_Iteminventorysubgroup_createby.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Iteminventorysubgroup_createby.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_createby.Text = "Create By"
        Me.lbl_Iteminventorysubgroup_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_createdate
        '
        Me.obj_Iteminventorysubgroup_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubgroup_createdate.Location = New System.Drawing.Point(385, 260)
        Me.obj_Iteminventorysubgroup_createdate.Name = "obj_Iteminventorysubgroup_createdate"
        Me.obj_Iteminventorysubgroup_createdate.ReadOnly = True
        Me.obj_Iteminventorysubgroup_createdate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Iteminventorysubgroup_createdate.TabIndex = 1
        '
        'lbl_Iteminventorysubgroup_createdate
        '
        Me.lbl_Iteminventorysubgroup_createdate.Location = New System.Drawing.Point(282, 260)
        Me.lbl_Iteminventorysubgroup_createdate.Name = "lbl_Iteminventorysubgroup_createdate"
        Me.lbl_Iteminventorysubgroup_createdate.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Iteminventorysubgroup_createdate.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_createdate.Text = "Create Date"
        Me.lbl_Iteminventorysubgroup_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_modifyby
        '
        Me.obj_Iteminventorysubgroup_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubgroup_modifyby.Location = New System.Drawing.Point(385, 286)
        Me.obj_Iteminventorysubgroup_modifyby.Name = "obj_Iteminventorysubgroup_modifyby"
        Me.obj_Iteminventorysubgroup_modifyby.ReadOnly = True
        Me.obj_Iteminventorysubgroup_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Iteminventorysubgroup_modifyby.TabIndex = 1
        '
        'lbl_Iteminventorysubgroup_modifyby
        '
        Me.lbl_Iteminventorysubgroup_modifyby.Location = New System.Drawing.Point(282, 286)
        Me.lbl_Iteminventorysubgroup_modifyby.Name = "lbl_Iteminventorysubgroup_modifyby"
        Me.lbl_Iteminventorysubgroup_modifyby.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Iteminventorysubgroup_modifyby.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_modifyby.Text = "Modify By"
        Me.lbl_Iteminventorysubgroup_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Iteminventorysubgroup_modifydate
        '
        Me.obj_Iteminventorysubgroup_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Iteminventorysubgroup_modifydate.Location = New System.Drawing.Point(385, 312)
        Me.obj_Iteminventorysubgroup_modifydate.Name = "obj_Iteminventorysubgroup_modifydate"
        Me.obj_Iteminventorysubgroup_modifydate.ReadOnly = True
        Me.obj_Iteminventorysubgroup_modifydate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Iteminventorysubgroup_modifydate.TabIndex = 1
        '
        'lbl_Iteminventorysubgroup_modifydate
        '
        Me.lbl_Iteminventorysubgroup_modifydate.Location = New System.Drawing.Point(282, 312)
        Me.lbl_Iteminventorysubgroup_modifydate.Name = "lbl_Iteminventorysubgroup_modifydate"
        Me.lbl_Iteminventorysubgroup_modifydate.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Iteminventorysubgroup_modifydate.TabIndex = 0
        Me.lbl_Iteminventorysubgroup_modifydate.Text = "Modify Date"
        Me.lbl_Iteminventorysubgroup_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Budgetacc_id
        '
        Me.lbl_Budgetacc_id.Location = New System.Drawing.Point(19, 315)
        Me.lbl_Budgetacc_id.Name = "lbl_Budgetacc_id"
        Me.lbl_Budgetacc_id.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Budgetacc_id.TabIndex = 0
        Me.lbl_Budgetacc_id.Text = "Budget Acc"
        Me.lbl_Budgetacc_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Acc_id_buy
        '
        Me.lbl_Acc_id_buy.Location = New System.Drawing.Point(19, 235)
        Me.lbl_Acc_id_buy.Name = "lbl_Acc_id_buy"
        Me.lbl_Acc_id_buy.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Acc_id_buy.TabIndex = 0
        Me.lbl_Acc_id_buy.Text = "Acc Buy"
        Me.lbl_Acc_id_buy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Acc_id_sale
        '
        Me.lbl_Acc_id_sale.Location = New System.Drawing.Point(19, 262)
        Me.lbl_Acc_id_sale.Name = "lbl_Acc_id_sale"
        Me.lbl_Acc_id_sale.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Acc_id_sale.TabIndex = 0
        Me.lbl_Acc_id_sale.Text = "Acc Sale"
        Me.lbl_Acc_id_sale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Acc_id_saledisc
        '
        Me.lbl_Acc_id_saledisc.Location = New System.Drawing.Point(19, 289)
        Me.lbl_Acc_id_saledisc.Name = "lbl_Acc_id_saledisc"
        Me.lbl_Acc_id_saledisc.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Acc_id_saledisc.TabIndex = 0
        Me.lbl_Acc_id_saledisc.Text = "Acc Saledisc"
        Me.lbl_Acc_id_saledisc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Rowid
        '
        Me.obj_Rowid.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rowid.Location = New System.Drawing.Point(385, 338)
        Me.obj_Rowid.Name = "obj_Rowid"
        Me.obj_Rowid.ReadOnly = True
        Me.obj_Rowid.Size = New System.Drawing.Size(295, 20)
        Me.obj_Rowid.TabIndex = 1
        '
        'lbl_Rowid
        '
        Me.lbl_Rowid.Location = New System.Drawing.Point(282, 338)
        Me.lbl_Rowid.Name = "lbl_Rowid"
        Me.lbl_Rowid.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Rowid.TabIndex = 0
        Me.lbl_Rowid.Text = "Rowid"
        Me.lbl_Rowid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'obj_Iteminventorysubgroup_nameshort
        '
        Me.obj_Iteminventorysubgroup_nameshort.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.obj_Iteminventorysubgroup_nameshort.Location = New System.Drawing.Point(122, 101)
        Me.obj_Iteminventorysubgroup_nameshort.Name = "obj_Iteminventorysubgroup_nameshort"
        Me.obj_Iteminventorysubgroup_nameshort.Size = New System.Drawing.Size(138, 20)
        Me.obj_Iteminventorysubgroup_nameshort.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(43, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Name Short"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uiMstIteminventorysubgroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstIteminventorysubgroup"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstIteminventorysubgroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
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
    Friend WithEvents DgvMstIteminventorysubgroup As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchChannel As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchChannel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Region_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Iteminventorytype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorytype_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubtype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubtype_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorygroup_id As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorygroup_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubgroup_id As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubgroup_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubgroup_line As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubgroup_line As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubgroup_name As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubgroup_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubgroup_descr As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubgroup_descr As System.Windows.Forms.TextBox
    Friend WithEvents obj_Iteminventorysubgroup_isdisabled As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Iteminventorysubgroup_isgroup As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Iteminventorysubgroup_parent As System.Windows.Forms.Label
    Friend WithEvents lbl_Iteminventorysubgroup_path As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubgroup_path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubgroup_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubgroup_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubgroup_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubgroup_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubgroup_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubgroup_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Iteminventorysubgroup_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubgroup_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Budgetacc_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Acc_id_buy As System.Windows.Forms.Label
    Friend WithEvents lbl_Acc_id_sale As System.Windows.Forms.Label
    Friend WithEvents lbl_Acc_id_saledisc As System.Windows.Forms.Label
    Friend WithEvents lbl_Rowid As System.Windows.Forms.Label
    Friend WithEvents obj_Rowid As System.Windows.Forms.TextBox
    Friend WithEvents obj_Region_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Iteminventorysubgroup_parent As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Acc_id_sale As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Acc_id_buy As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Budgetacc_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Acc_id_saledisc As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Iteminventorysubgroup_nameshort As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
