<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstStrukturunit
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
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstStrukturunit = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage
        Me.DgvMstStrukturunitprop = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Approval = New System.Windows.Forms.TabPage
        Me.DgvMstStrukturunitApproval = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_Strukturunit_createby = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_modifydate = New System.Windows.Forms.Label
        Me.obj_Strukturunit_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_modifyby = New System.Windows.Forms.Label
        Me.obj_Strukturunit_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_createdate = New System.Windows.Forms.Label
        Me.obj_Strukturunit_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_createby = New System.Windows.Forms.Label
        Me.obj_Rowid = New System.Windows.Forms.TextBox
        Me.lbl_Rowid = New System.Windows.Forms.Label
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Strukturunitcostcenter_id = New System.Windows.Forms.ComboBox
        Me.obj_Strukturunitlevel_id = New System.Windows.Forms.ComboBox
        Me.obj_Strukturunit_parent = New System.Windows.Forms.ComboBox
        Me.obj_Strukturunit_id = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_id = New System.Windows.Forms.Label
        Me.obj_Strukturunit_name = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_name = New System.Windows.Forms.Label
        Me.obj_Strukturunit_nameshort = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_nameshort = New System.Windows.Forms.Label
        Me.obj_Strukturunit_namereport = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_namereport = New System.Windows.Forms.Label
        Me.obj_Strukturunit_pic = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_pic = New System.Windows.Forms.Label
        Me.lbl_Strukturunit_parent = New System.Windows.Forms.Label
        Me.obj_Strukturunit_path = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_path = New System.Windows.Forms.Label
        Me.obj_Strukturunit_isgroup = New System.Windows.Forms.CheckBox
        Me.obj_Strukturunit_isdisabled = New System.Windows.Forms.CheckBox
        Me.lbl_Strukturunitlevel_id = New System.Windows.Forms.Label
        Me.lbl_Strukturunitcostcenter_id = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstStrukturunit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvMstStrukturunitprop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Approval.SuspendLayout()
        CType(Me.DgvMstStrukturunitApproval, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstStrukturunit)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstStrukturunit
        '
        Me.DgvMstStrukturunit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstStrukturunit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstStrukturunit.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstStrukturunit.Name = "DgvMstStrukturunit"
        Me.DgvMstStrukturunit.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstStrukturunit.TabIndex = 0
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Approval)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 216)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 255)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.Thistle
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvMstStrukturunitprop)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 226)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Properties"
        '
        'DgvMstStrukturunitprop
        '
        Me.DgvMstStrukturunitprop.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstStrukturunitprop.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstStrukturunitprop.Name = "DgvMstStrukturunitprop"
        Me.DgvMstStrukturunitprop.Size = New System.Drawing.Size(707, 214)
        Me.DgvMstStrukturunitprop.TabIndex = 0
        '
        'ftabDataDetil_Approval
        '
        Me.ftabDataDetil_Approval.BackColor = System.Drawing.Color.PapayaWhip
        Me.ftabDataDetil_Approval.Controls.Add(Me.DgvMstStrukturunitApproval)
        Me.ftabDataDetil_Approval.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Approval.Name = "ftabDataDetil_Approval"
        Me.ftabDataDetil_Approval.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Approval.Size = New System.Drawing.Size(719, 226)
        Me.ftabDataDetil_Approval.TabIndex = 1
        Me.ftabDataDetil_Approval.Text = "Approval"
        '
        'DgvMstStrukturunitApproval
        '
        Me.DgvMstStrukturunitApproval.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstStrukturunitApproval.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstStrukturunitApproval.Name = "DgvMstStrukturunitApproval"
        Me.DgvMstStrukturunitApproval.Size = New System.Drawing.Size(707, 214)
        Me.DgvMstStrukturunitApproval.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Strukturunit_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Strukturunit_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Strukturunit_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Strukturunit_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Strukturunit_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Strukturunit_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Strukturunit_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Strukturunit_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Rowid)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Rowid)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 226)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_Strukturunit_createby
        '
        Me.obj_Strukturunit_createby.Location = New System.Drawing.Point(153, 15)
        Me.obj_Strukturunit_createby.Name = "obj_Strukturunit_createby"
        Me.obj_Strukturunit_createby.ReadOnly = True
        Me.obj_Strukturunit_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Strukturunit_createby.TabIndex = 1
        '
        'lbl_Strukturunit_modifydate
        '
        Me.lbl_Strukturunit_modifydate.Location = New System.Drawing.Point(16, 97)
        Me.lbl_Strukturunit_modifydate.Name = "lbl_Strukturunit_modifydate"
        Me.lbl_Strukturunit_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Strukturunit_modifydate.TabIndex = 0
        Me.lbl_Strukturunit_modifydate.Text = "Modify Date"
        Me.lbl_Strukturunit_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_modifydate
        '
        Me.obj_Strukturunit_modifydate.Location = New System.Drawing.Point(153, 93)
        Me.obj_Strukturunit_modifydate.Name = "obj_Strukturunit_modifydate"
        Me.obj_Strukturunit_modifydate.ReadOnly = True
        Me.obj_Strukturunit_modifydate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Strukturunit_modifydate.TabIndex = 1
        '
        'lbl_Strukturunit_modifyby
        '
        Me.lbl_Strukturunit_modifyby.Location = New System.Drawing.Point(16, 71)
        Me.lbl_Strukturunit_modifyby.Name = "lbl_Strukturunit_modifyby"
        Me.lbl_Strukturunit_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Strukturunit_modifyby.TabIndex = 0
        Me.lbl_Strukturunit_modifyby.Text = "Modify By"
        Me.lbl_Strukturunit_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_modifyby
        '
        Me.obj_Strukturunit_modifyby.Location = New System.Drawing.Point(153, 67)
        Me.obj_Strukturunit_modifyby.Name = "obj_Strukturunit_modifyby"
        Me.obj_Strukturunit_modifyby.ReadOnly = True
        Me.obj_Strukturunit_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Strukturunit_modifyby.TabIndex = 1
        '
        'lbl_Strukturunit_createdate
        '
        Me.lbl_Strukturunit_createdate.Location = New System.Drawing.Point(16, 45)
        Me.lbl_Strukturunit_createdate.Name = "lbl_Strukturunit_createdate"
        Me.lbl_Strukturunit_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Strukturunit_createdate.TabIndex = 0
        Me.lbl_Strukturunit_createdate.Text = "Create Date"
        Me.lbl_Strukturunit_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_createdate
        '
        Me.obj_Strukturunit_createdate.Location = New System.Drawing.Point(153, 41)
        Me.obj_Strukturunit_createdate.Name = "obj_Strukturunit_createdate"
        Me.obj_Strukturunit_createdate.ReadOnly = True
        Me.obj_Strukturunit_createdate.Size = New System.Drawing.Size(122, 20)
        Me.obj_Strukturunit_createdate.TabIndex = 1
        '
        'lbl_Strukturunit_createby
        '
        Me.lbl_Strukturunit_createby.Location = New System.Drawing.Point(16, 19)
        Me.lbl_Strukturunit_createby.Name = "lbl_Strukturunit_createby"
        Me.lbl_Strukturunit_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Strukturunit_createby.TabIndex = 0
        Me.lbl_Strukturunit_createby.Text = "Create By"
        Me.lbl_Strukturunit_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Rowid
        '
        Me.obj_Rowid.Location = New System.Drawing.Point(439, 15)
        Me.obj_Rowid.Name = "obj_Rowid"
        Me.obj_Rowid.ReadOnly = True
        Me.obj_Rowid.Size = New System.Drawing.Size(260, 20)
        Me.obj_Rowid.TabIndex = 1
        '
        'lbl_Rowid
        '
        Me.lbl_Rowid.Location = New System.Drawing.Point(302, 19)
        Me.lbl_Rowid.Name = "lbl_Rowid"
        Me.lbl_Rowid.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Rowid.TabIndex = 0
        Me.lbl_Rowid.Text = "Rowid"
        Me.lbl_Rowid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunitcostcenter_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunitlevel_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_nameshort)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_nameshort)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_namereport)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_namereport)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_pic)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_pic)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_path)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_path)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_isgroup)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_isdisabled)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunitlevel_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunitcostcenter_id)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Strukturunitcostcenter_id
        '
        Me.obj_Strukturunitcostcenter_id.FormattingEnabled = True
        Me.obj_Strukturunitcostcenter_id.Location = New System.Drawing.Point(479, 45)
        Me.obj_Strukturunitcostcenter_id.Name = "obj_Strukturunitcostcenter_id"
        Me.obj_Strukturunitcostcenter_id.Size = New System.Drawing.Size(165, 21)
        Me.obj_Strukturunitcostcenter_id.TabIndex = 5
        '
        'obj_Strukturunitlevel_id
        '
        Me.obj_Strukturunitlevel_id.FormattingEnabled = True
        Me.obj_Strukturunitlevel_id.Location = New System.Drawing.Point(479, 19)
        Me.obj_Strukturunitlevel_id.Name = "obj_Strukturunitlevel_id"
        Me.obj_Strukturunitlevel_id.Size = New System.Drawing.Size(165, 21)
        Me.obj_Strukturunitlevel_id.TabIndex = 4
        '
        'obj_Strukturunit_parent
        '
        Me.obj_Strukturunit_parent.FormattingEnabled = True
        Me.obj_Strukturunit_parent.Location = New System.Drawing.Point(105, 149)
        Me.obj_Strukturunit_parent.Name = "obj_Strukturunit_parent"
        Me.obj_Strukturunit_parent.Size = New System.Drawing.Size(202, 21)
        Me.obj_Strukturunit_parent.TabIndex = 3
        '
        'obj_Strukturunit_id
        '
        Me.obj_Strukturunit_id.BackColor = System.Drawing.Color.LightCoral
        Me.obj_Strukturunit_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.obj_Strukturunit_id.ForeColor = System.Drawing.Color.DarkRed
        Me.obj_Strukturunit_id.Location = New System.Drawing.Point(105, 19)
        Me.obj_Strukturunit_id.MaxLength = 7
        Me.obj_Strukturunit_id.Name = "obj_Strukturunit_id"
        Me.obj_Strukturunit_id.Size = New System.Drawing.Size(75, 20)
        Me.obj_Strukturunit_id.TabIndex = 1
        '
        'lbl_Strukturunit_id
        '
        Me.lbl_Strukturunit_id.Location = New System.Drawing.Point(16, 23)
        Me.lbl_Strukturunit_id.Name = "lbl_Strukturunit_id"
        Me.lbl_Strukturunit_id.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Strukturunit_id.TabIndex = 0
        Me.lbl_Strukturunit_id.Text = "ID"
        Me.lbl_Strukturunit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_name
        '
        Me.obj_Strukturunit_name.Location = New System.Drawing.Point(105, 45)
        Me.obj_Strukturunit_name.Name = "obj_Strukturunit_name"
        Me.obj_Strukturunit_name.Size = New System.Drawing.Size(202, 20)
        Me.obj_Strukturunit_name.TabIndex = 1
        '
        'lbl_Strukturunit_name
        '
        Me.lbl_Strukturunit_name.Location = New System.Drawing.Point(16, 49)
        Me.lbl_Strukturunit_name.Name = "lbl_Strukturunit_name"
        Me.lbl_Strukturunit_name.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Strukturunit_name.TabIndex = 0
        Me.lbl_Strukturunit_name.Text = "Name"
        Me.lbl_Strukturunit_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_nameshort
        '
        Me.obj_Strukturunit_nameshort.Location = New System.Drawing.Point(105, 71)
        Me.obj_Strukturunit_nameshort.Name = "obj_Strukturunit_nameshort"
        Me.obj_Strukturunit_nameshort.Size = New System.Drawing.Size(202, 20)
        Me.obj_Strukturunit_nameshort.TabIndex = 1
        '
        'lbl_Strukturunit_nameshort
        '
        Me.lbl_Strukturunit_nameshort.Location = New System.Drawing.Point(16, 75)
        Me.lbl_Strukturunit_nameshort.Name = "lbl_Strukturunit_nameshort"
        Me.lbl_Strukturunit_nameshort.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Strukturunit_nameshort.TabIndex = 0
        Me.lbl_Strukturunit_nameshort.Text = "Name Short"
        Me.lbl_Strukturunit_nameshort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_namereport
        '
        Me.obj_Strukturunit_namereport.Location = New System.Drawing.Point(105, 97)
        Me.obj_Strukturunit_namereport.Name = "obj_Strukturunit_namereport"
        Me.obj_Strukturunit_namereport.Size = New System.Drawing.Size(202, 20)
        Me.obj_Strukturunit_namereport.TabIndex = 1
        '
        'lbl_Strukturunit_namereport
        '
        Me.lbl_Strukturunit_namereport.Location = New System.Drawing.Point(16, 101)
        Me.lbl_Strukturunit_namereport.Name = "lbl_Strukturunit_namereport"
        Me.lbl_Strukturunit_namereport.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Strukturunit_namereport.TabIndex = 0
        Me.lbl_Strukturunit_namereport.Text = "Name Report"
        Me.lbl_Strukturunit_namereport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_pic
        '
        Me.obj_Strukturunit_pic.Location = New System.Drawing.Point(105, 123)
        Me.obj_Strukturunit_pic.Name = "obj_Strukturunit_pic"
        Me.obj_Strukturunit_pic.Size = New System.Drawing.Size(202, 20)
        Me.obj_Strukturunit_pic.TabIndex = 1
        '
        'lbl_Strukturunit_pic
        '
        Me.lbl_Strukturunit_pic.Location = New System.Drawing.Point(16, 127)
        Me.lbl_Strukturunit_pic.Name = "lbl_Strukturunit_pic"
        Me.lbl_Strukturunit_pic.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Strukturunit_pic.TabIndex = 0
        Me.lbl_Strukturunit_pic.Text = "Pic"
        Me.lbl_Strukturunit_pic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Strukturunit_parent
        '
        Me.lbl_Strukturunit_parent.Location = New System.Drawing.Point(16, 153)
        Me.lbl_Strukturunit_parent.Name = "lbl_Strukturunit_parent"
        Me.lbl_Strukturunit_parent.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Strukturunit_parent.TabIndex = 0
        Me.lbl_Strukturunit_parent.Text = "Parent"
        Me.lbl_Strukturunit_parent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_path
        '
        Me.obj_Strukturunit_path.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Strukturunit_path.Location = New System.Drawing.Point(105, 175)
        Me.obj_Strukturunit_path.Name = "obj_Strukturunit_path"
        Me.obj_Strukturunit_path.ReadOnly = True
        Me.obj_Strukturunit_path.Size = New System.Drawing.Size(202, 20)
        Me.obj_Strukturunit_path.TabIndex = 1
        '
        'lbl_Strukturunit_path
        '
        Me.lbl_Strukturunit_path.Location = New System.Drawing.Point(16, 179)
        Me.lbl_Strukturunit_path.Name = "lbl_Strukturunit_path"
        Me.lbl_Strukturunit_path.Size = New System.Drawing.Size(77, 13)
        Me.lbl_Strukturunit_path.TabIndex = 0
        Me.lbl_Strukturunit_path.Text = "Path"
        Me.lbl_Strukturunit_path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_isgroup
        '
        Me.obj_Strukturunit_isgroup.AutoSize = True
        Me.obj_Strukturunit_isgroup.Location = New System.Drawing.Point(190, 21)
        Me.obj_Strukturunit_isgroup.Name = "obj_Strukturunit_isgroup"
        Me.obj_Strukturunit_isgroup.Size = New System.Drawing.Size(55, 17)
        Me.obj_Strukturunit_isgroup.TabIndex = 2
        Me.obj_Strukturunit_isgroup.Text = "Group"
        Me.obj_Strukturunit_isgroup.UseVisualStyleBackColor = True
        '
        'obj_Strukturunit_isdisabled
        '
        Me.obj_Strukturunit_isdisabled.AutoSize = True
        Me.obj_Strukturunit_isdisabled.Location = New System.Drawing.Point(246, 21)
        Me.obj_Strukturunit_isdisabled.Name = "obj_Strukturunit_isdisabled"
        Me.obj_Strukturunit_isdisabled.Size = New System.Drawing.Size(67, 17)
        Me.obj_Strukturunit_isdisabled.TabIndex = 2
        Me.obj_Strukturunit_isdisabled.Text = "Disabled"
        Me.obj_Strukturunit_isdisabled.UseVisualStyleBackColor = True
        '
        'lbl_Strukturunitlevel_id
        '
        Me.lbl_Strukturunitlevel_id.Location = New System.Drawing.Point(342, 23)
        Me.lbl_Strukturunitlevel_id.Name = "lbl_Strukturunitlevel_id"
        Me.lbl_Strukturunitlevel_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Strukturunitlevel_id.TabIndex = 0
        Me.lbl_Strukturunitlevel_id.Text = "Level"
        Me.lbl_Strukturunitlevel_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Strukturunitcostcenter_id
        '
        Me.lbl_Strukturunitcostcenter_id.Location = New System.Drawing.Point(342, 49)
        Me.lbl_Strukturunitcostcenter_id.Name = "lbl_Strukturunitcostcenter_id"
        Me.lbl_Strukturunitcostcenter_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Strukturunitcostcenter_id.TabIndex = 0
        Me.lbl_Strukturunitcostcenter_id.Text = "Cost Center"
        Me.lbl_Strukturunitcostcenter_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 467)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 18)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstStrukturunit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstStrukturunit"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstStrukturunit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvMstStrukturunitprop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Approval.ResumeLayout(False)
        CType(Me.DgvMstStrukturunitApproval, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents DgvMstStrukturunitprop As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstStrukturunit As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchChannel As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchChannel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Strukturunit_id As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_name As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_nameshort As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_nameshort As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_namereport As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_namereport As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_pic As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_pic As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_parent As System.Windows.Forms.Label
    Friend WithEvents lbl_Strukturunit_path As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_path As System.Windows.Forms.TextBox
    Friend WithEvents obj_Strukturunit_isgroup As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Strukturunit_isdisabled As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Strukturunit_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunitlevel_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Strukturunitcostcenter_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Rowid As System.Windows.Forms.Label
    Friend WithEvents obj_Rowid As System.Windows.Forms.TextBox
    Friend WithEvents obj_Strukturunit_parent As System.Windows.Forms.ComboBox
    Friend WithEvents ftabDataDetil_Approval As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstStrukturunitApproval As System.Windows.Forms.DataGridView
    Friend WithEvents obj_Strukturunitcostcenter_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Strukturunitlevel_id As System.Windows.Forms.ComboBox
End Class
