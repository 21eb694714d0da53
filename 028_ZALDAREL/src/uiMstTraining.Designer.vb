<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstTraining
    Inherits ZALDAREL.uiBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents DgvMstTrainingdetail As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstTraining As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchChannel As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchChannel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Training_id As System.Windows.Forms.Label
    Friend WithEvents obj_Training_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_name As System.Windows.Forms.Label
    Friend WithEvents obj_Training_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_hour As System.Windows.Forms.Label
    Friend WithEvents obj_Training_hour As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_vendor As System.Windows.Forms.Label
    Friend WithEvents obj_Training_vendor As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_trainer As System.Windows.Forms.Label
    Friend WithEvents obj_Training_trainer As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_materi As System.Windows.Forms.Label
    Friend WithEvents obj_Training_materi As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_location As System.Windows.Forms.Label
    Friend WithEvents obj_Training_location As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_date As System.Windows.Forms.Label
    Friend WithEvents obj_Training_date As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_point As System.Windows.Forms.Label
    Friend WithEvents obj_Training_point As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_result As System.Windows.Forms.Label
    Friend WithEvents obj_Training_result As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Training_createby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Training_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Training_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Training_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Training_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Company_id As System.Windows.Forms.Label
    Friend WithEvents obj_Company_id As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstTraining = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.lbl_Training_createdate = New System.Windows.Forms.Label
        Me.lbl_Training_modifydate = New System.Windows.Forms.Label
        Me.obj_Training_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_Training_modifyby = New System.Windows.Forms.Label
        Me.obj_Training_modifyby = New System.Windows.Forms.TextBox
        Me.obj_Training_createdate = New System.Windows.Forms.TextBox
        Me.lbl_Training_createby = New System.Windows.Forms.Label
        Me.obj_Training_createby = New System.Windows.Forms.TextBox
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Training_id = New System.Windows.Forms.TextBox
        Me.lbl_Training_id = New System.Windows.Forms.Label
        Me.obj_Training_name = New System.Windows.Forms.TextBox
        Me.lbl_Training_name = New System.Windows.Forms.Label
        Me.obj_Training_hour = New System.Windows.Forms.TextBox
        Me.lbl_Training_hour = New System.Windows.Forms.Label
        Me.obj_Training_vendor = New System.Windows.Forms.TextBox
        Me.lbl_Training_vendor = New System.Windows.Forms.Label
        Me.obj_Training_trainer = New System.Windows.Forms.TextBox
        Me.lbl_Training_trainer = New System.Windows.Forms.Label
        Me.obj_Training_materi = New System.Windows.Forms.TextBox
        Me.lbl_Training_materi = New System.Windows.Forms.Label
        Me.obj_Training_location = New System.Windows.Forms.TextBox
        Me.lbl_Training_location = New System.Windows.Forms.Label
        Me.obj_Training_date = New System.Windows.Forms.TextBox
        Me.lbl_Training_date = New System.Windows.Forms.Label
        Me.obj_Training_point = New System.Windows.Forms.TextBox
        Me.lbl_Training_point = New System.Windows.Forms.Label
        Me.obj_Training_result = New System.Windows.Forms.TextBox
        Me.lbl_Training_result = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.obj_Company_id = New System.Windows.Forms.TextBox
        Me.lbl_Company_id = New System.Windows.Forms.Label
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage
        Me.DgvMstTrainingdetail = New System.Windows.Forms.DataGridView
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstTraining, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvMstTrainingdetail, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstTraining)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstTraining
        '
        Me.DgvMstTraining.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstTraining.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstTraining.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstTraining.Name = "DgvMstTraining"
        Me.DgvMstTraining.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstTraining.TabIndex = 0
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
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
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Training_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Training_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Training_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Training_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Training_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Training_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Training_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Training_createby)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'lbl_Training_createdate
        '
        Me.lbl_Training_createdate.Location = New System.Drawing.Point(226, 56)
        Me.lbl_Training_createdate.Name = "lbl_Training_createdate"
        Me.lbl_Training_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_createdate.TabIndex = 0
        Me.lbl_Training_createdate.Text = "Create date"
        Me.lbl_Training_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Training_modifydate
        '
        Me.lbl_Training_modifydate.Location = New System.Drawing.Point(226, 108)
        Me.lbl_Training_modifydate.Name = "lbl_Training_modifydate"
        Me.lbl_Training_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_modifydate.TabIndex = 0
        Me.lbl_Training_modifydate.Text = "Modify date"
        Me.lbl_Training_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_modifydate
        '
        Me.obj_Training_modifydate.Location = New System.Drawing.Point(363, 108)
        Me.obj_Training_modifydate.Name = "obj_Training_modifydate"
        Me.obj_Training_modifydate.ReadOnly = True
        Me.obj_Training_modifydate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_modifydate.TabIndex = 1
        '
        'lbl_Training_modifyby
        '
        Me.lbl_Training_modifyby.Location = New System.Drawing.Point(226, 82)
        Me.lbl_Training_modifyby.Name = "lbl_Training_modifyby"
        Me.lbl_Training_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_modifyby.TabIndex = 0
        Me.lbl_Training_modifyby.Text = "Modify by"
        Me.lbl_Training_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_modifyby
        '
        Me.obj_Training_modifyby.Location = New System.Drawing.Point(363, 82)
        Me.obj_Training_modifyby.Name = "obj_Training_modifyby"
        Me.obj_Training_modifyby.ReadOnly = True
        Me.obj_Training_modifyby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_modifyby.TabIndex = 1
        '
        'obj_Training_createdate
        '
        Me.obj_Training_createdate.Location = New System.Drawing.Point(363, 56)
        Me.obj_Training_createdate.Name = "obj_Training_createdate"
        Me.obj_Training_createdate.ReadOnly = True
        Me.obj_Training_createdate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_createdate.TabIndex = 1
        '
        'lbl_Training_createby
        '
        Me.lbl_Training_createby.Location = New System.Drawing.Point(226, 30)
        Me.lbl_Training_createby.Name = "lbl_Training_createby"
        Me.lbl_Training_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_createby.TabIndex = 0
        Me.lbl_Training_createby.Text = "Create by"
        Me.lbl_Training_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_createby
        '
        Me.obj_Training_createby.Location = New System.Drawing.Point(363, 30)
        Me.obj_Training_createby.Name = "obj_Training_createby"
        Me.obj_Training_createby.ReadOnly = True
        Me.obj_Training_createby.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_createby.TabIndex = 1
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Training_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Training_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Training_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Training_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Training_hour)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Training_hour)
        Me.PnlDataMaster.Controls.Add(Me.obj_Training_vendor)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Training_vendor)
        Me.PnlDataMaster.Controls.Add(Me.obj_Training_trainer)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Training_trainer)
        Me.PnlDataMaster.Controls.Add(Me.obj_Training_materi)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Training_materi)
        Me.PnlDataMaster.Controls.Add(Me.obj_Training_location)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Training_location)
        Me.PnlDataMaster.Controls.Add(Me.obj_Training_date)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Training_date)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Training_id
        '
        Me.obj_Training_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Training_id.Location = New System.Drawing.Point(160, 23)
        Me.obj_Training_id.Name = "obj_Training_id"
        Me.obj_Training_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_id.TabIndex = 1
        '
        'lbl_Training_id
        '
        Me.lbl_Training_id.Location = New System.Drawing.Point(23, 23)
        Me.lbl_Training_id.Name = "lbl_Training_id"
        Me.lbl_Training_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_id.TabIndex = 0
        Me.lbl_Training_id.Text = "ID"
        Me.lbl_Training_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_name
        '
        Me.obj_Training_name.Location = New System.Drawing.Point(160, 49)
        Me.obj_Training_name.Name = "obj_Training_name"
        Me.obj_Training_name.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_name.TabIndex = 1
        '
        'lbl_Training_name
        '
        Me.lbl_Training_name.Location = New System.Drawing.Point(23, 49)
        Me.lbl_Training_name.Name = "lbl_Training_name"
        Me.lbl_Training_name.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_name.TabIndex = 0
        Me.lbl_Training_name.Text = "Name"
        Me.lbl_Training_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_hour
        '
        Me.obj_Training_hour.Location = New System.Drawing.Point(160, 75)
        Me.obj_Training_hour.Name = "obj_Training_hour"
        Me.obj_Training_hour.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_hour.TabIndex = 1
        '
        'lbl_Training_hour
        '
        Me.lbl_Training_hour.Location = New System.Drawing.Point(23, 75)
        Me.lbl_Training_hour.Name = "lbl_Training_hour"
        Me.lbl_Training_hour.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_hour.TabIndex = 0
        Me.lbl_Training_hour.Text = "Hour"
        Me.lbl_Training_hour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_vendor
        '
        Me.obj_Training_vendor.Location = New System.Drawing.Point(160, 101)
        Me.obj_Training_vendor.Name = "obj_Training_vendor"
        Me.obj_Training_vendor.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_vendor.TabIndex = 1
        '
        'lbl_Training_vendor
        '
        Me.lbl_Training_vendor.Location = New System.Drawing.Point(23, 101)
        Me.lbl_Training_vendor.Name = "lbl_Training_vendor"
        Me.lbl_Training_vendor.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_vendor.TabIndex = 0
        Me.lbl_Training_vendor.Text = "Vendor"
        Me.lbl_Training_vendor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_trainer
        '
        Me.obj_Training_trainer.Location = New System.Drawing.Point(160, 132)
        Me.obj_Training_trainer.Name = "obj_Training_trainer"
        Me.obj_Training_trainer.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_trainer.TabIndex = 1
        '
        'lbl_Training_trainer
        '
        Me.lbl_Training_trainer.Location = New System.Drawing.Point(23, 132)
        Me.lbl_Training_trainer.Name = "lbl_Training_trainer"
        Me.lbl_Training_trainer.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_trainer.TabIndex = 0
        Me.lbl_Training_trainer.Text = "Trainer"
        Me.lbl_Training_trainer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_materi
        '
        Me.obj_Training_materi.Location = New System.Drawing.Point(453, 30)
        Me.obj_Training_materi.Name = "obj_Training_materi"
        Me.obj_Training_materi.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_materi.TabIndex = 1
        '
        'lbl_Training_materi
        '
        Me.lbl_Training_materi.Location = New System.Drawing.Point(311, 30)
        Me.lbl_Training_materi.Name = "lbl_Training_materi"
        Me.lbl_Training_materi.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_materi.TabIndex = 0
        Me.lbl_Training_materi.Text = "Materi"
        Me.lbl_Training_materi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_location
        '
        Me.obj_Training_location.Location = New System.Drawing.Point(453, 56)
        Me.obj_Training_location.Name = "obj_Training_location"
        Me.obj_Training_location.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_location.TabIndex = 1
        '
        'lbl_Training_location
        '
        Me.lbl_Training_location.Location = New System.Drawing.Point(311, 56)
        Me.lbl_Training_location.Name = "lbl_Training_location"
        Me.lbl_Training_location.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_location.TabIndex = 0
        Me.lbl_Training_location.Text = "Location"
        Me.lbl_Training_location.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_date
        '
        Me.obj_Training_date.Location = New System.Drawing.Point(453, 82)
        Me.obj_Training_date.Name = "obj_Training_date"
        Me.obj_Training_date.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_date.TabIndex = 1
        '
        'lbl_Training_date
        '
        Me.lbl_Training_date.Location = New System.Drawing.Point(311, 78)
        Me.lbl_Training_date.Name = "lbl_Training_date"
        Me.lbl_Training_date.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_date.TabIndex = 0
        Me.lbl_Training_date.Text = "Date"
        Me.lbl_Training_date.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_point
        '
        Me.obj_Training_point.Location = New System.Drawing.Point(453, 108)
        Me.obj_Training_point.Name = "obj_Training_point"
        Me.obj_Training_point.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_point.TabIndex = 1
        '
        'lbl_Training_point
        '
        Me.lbl_Training_point.Location = New System.Drawing.Point(311, 104)
        Me.lbl_Training_point.Name = "lbl_Training_point"
        Me.lbl_Training_point.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_point.TabIndex = 0
        Me.lbl_Training_point.Text = "Point"
        Me.lbl_Training_point.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Training_result
        '
        Me.obj_Training_result.Location = New System.Drawing.Point(453, 134)
        Me.obj_Training_result.Name = "obj_Training_result"
        Me.obj_Training_result.Size = New System.Drawing.Size(100, 20)
        Me.obj_Training_result.TabIndex = 1
        '
        'lbl_Training_result
        '
        Me.lbl_Training_result.Location = New System.Drawing.Point(311, 132)
        Me.lbl_Training_result.Name = "lbl_Training_result"
        Me.lbl_Training_result.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Training_result.TabIndex = 0
        Me.lbl_Training_result.Text = "Result"
        Me.lbl_Training_result.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.obj_Company_id.Location = New System.Drawing.Point(160, 387)
        Me.obj_Company_id.Name = "obj_Company_id"
        Me.obj_Company_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Company_id.TabIndex = 1
        '
        'lbl_Company_id
        '
        Me.lbl_Company_id.Location = New System.Drawing.Point(23, 387)
        Me.lbl_Company_id.Name = "lbl_Company_id"
        Me.lbl_Company_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Company_id.TabIndex = 0
        Me.lbl_Company_id.Text = "Company_id"
        Me.lbl_Company_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvMstTrainingdetail)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Detil"
        '
        'DgvMstTrainingdetail
        '
        Me.DgvMstTrainingdetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstTrainingdetail.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstTrainingdetail.Name = "DgvMstTrainingdetail"
        Me.DgvMstTrainingdetail.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstTrainingdetail.TabIndex = 0
        '
        'uiMstTraining
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstTraining"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstTraining, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvMstTrainingdetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
