<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstMedicalType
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
        Me.DgvMstMedicaltype = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.cboSearchChannel = New System.Windows.Forms.ComboBox
        Me.chkSearchChannel = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.lbl_employee_createby = New System.Windows.Forms.Label
        Me.lbl_employee_modifydate = New System.Windows.Forms.Label
        Me.lbl_employee_modifyby = New System.Windows.Forms.Label
        Me.lbl_employee_createdate = New System.Windows.Forms.Label
        Me.obj_Medicaltype_modifydate = New System.Windows.Forms.TextBox
        Me.obj_Medicaltype_modifyby = New System.Windows.Forms.TextBox
        Me.obj_Medicaltype_createdate = New System.Windows.Forms.TextBox
        Me.obj_Medicaltype_createby = New System.Windows.Forms.TextBox
        Me.obj_Medicaltype_id = New System.Windows.Forms.TextBox
        Me.lbl_Medicaltype_id = New System.Windows.Forms.Label
        Me.obj_Medicaltype_name = New System.Windows.Forms.TextBox
        Me.lbl_Medicaltype_name = New System.Windows.Forms.Label
        Me.obj_Medicaltype_description = New System.Windows.Forms.TextBox
        Me.lbl_Medicaltype_description = New System.Windows.Forms.Label
        Me.obj_Medicaltype_type = New System.Windows.Forms.TextBox
        Me.lbl_Medicaltype_type = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstMedicaltype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Record.SuspendLayout()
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
        Me.ftabMain.Size = New System.Drawing.Size(747, 521)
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstMedicaltype)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstMedicaltype
        '
        Me.DgvMstMedicaltype.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstMedicaltype.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstMedicaltype.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstMedicaltype.Name = "DgvMstMedicaltype"
        Me.DgvMstMedicaltype.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstMedicaltype.TabIndex = 0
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
        Me.ftabMain_Data.Controls.Add(Me.PnlDataMaster)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataFooter)
        Me.ftabMain_Data.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Data.Name = "ftabMain_Data"
        Me.ftabMain_Data.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 492)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.ftabDataDetil)
        Me.PnlDataMaster.Controls.Add(Me.obj_Medicaltype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Medicaltype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Medicaltype_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Medicaltype_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Medicaltype_description)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Medicaltype_description)
        Me.PnlDataMaster.Controls.Add(Me.obj_Medicaltype_type)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Medicaltype_type)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 446)
        Me.PnlDataMaster.TabIndex = 0
        '
        'ftabDataDetil
        '
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(0, 289)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 157)
        Me.ftabDataDetil.TabIndex = 51
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Medicaltype_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Medicaltype_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Medicaltype_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Medicaltype_createby)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 128)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'lbl_employee_createby
        '
        Me.lbl_employee_createby.Location = New System.Drawing.Point(302, 77)
        Me.lbl_employee_createby.Name = "lbl_employee_createby"
        Me.lbl_employee_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_createby.TabIndex = 0
        Me.lbl_employee_createby.Text = "Create by"
        Me.lbl_employee_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_employee_modifydate
        '
        Me.lbl_employee_modifydate.Location = New System.Drawing.Point(302, 51)
        Me.lbl_employee_modifydate.Name = "lbl_employee_modifydate"
        Me.lbl_employee_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_modifydate.TabIndex = 0
        Me.lbl_employee_modifydate.Text = "Modify date"
        Me.lbl_employee_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_employee_modifyby
        '
        Me.lbl_employee_modifyby.Location = New System.Drawing.Point(21, 77)
        Me.lbl_employee_modifyby.Name = "lbl_employee_modifyby"
        Me.lbl_employee_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_modifyby.TabIndex = 0
        Me.lbl_employee_modifyby.Text = "Modify by"
        Me.lbl_employee_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_employee_createdate
        '
        Me.lbl_employee_createdate.Location = New System.Drawing.Point(21, 51)
        Me.lbl_employee_createdate.Name = "lbl_employee_createdate"
        Me.lbl_employee_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_createdate.TabIndex = 0
        Me.lbl_employee_createdate.Text = "Create date"
        Me.lbl_employee_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Medicaltype_modifydate
        '
        Me.obj_Medicaltype_modifydate.Location = New System.Drawing.Point(433, 48)
        Me.obj_Medicaltype_modifydate.Name = "obj_Medicaltype_modifydate"
        Me.obj_Medicaltype_modifydate.ReadOnly = True
        Me.obj_Medicaltype_modifydate.Size = New System.Drawing.Size(161, 20)
        Me.obj_Medicaltype_modifydate.TabIndex = 1
        '
        'obj_Medicaltype_modifyby
        '
        Me.obj_Medicaltype_modifyby.Location = New System.Drawing.Point(150, 74)
        Me.obj_Medicaltype_modifyby.Name = "obj_Medicaltype_modifyby"
        Me.obj_Medicaltype_modifyby.ReadOnly = True
        Me.obj_Medicaltype_modifyby.Size = New System.Drawing.Size(161, 20)
        Me.obj_Medicaltype_modifyby.TabIndex = 1
        '
        'obj_Medicaltype_createdate
        '
        Me.obj_Medicaltype_createdate.Location = New System.Drawing.Point(152, 48)
        Me.obj_Medicaltype_createdate.Name = "obj_Medicaltype_createdate"
        Me.obj_Medicaltype_createdate.ReadOnly = True
        Me.obj_Medicaltype_createdate.Size = New System.Drawing.Size(161, 20)
        Me.obj_Medicaltype_createdate.TabIndex = 1
        '
        'obj_Medicaltype_createby
        '
        Me.obj_Medicaltype_createby.Location = New System.Drawing.Point(433, 74)
        Me.obj_Medicaltype_createby.Name = "obj_Medicaltype_createby"
        Me.obj_Medicaltype_createby.ReadOnly = True
        Me.obj_Medicaltype_createby.Size = New System.Drawing.Size(161, 20)
        Me.obj_Medicaltype_createby.TabIndex = 1
        '
        'obj_Medicaltype_id
        '
        Me.obj_Medicaltype_id.Location = New System.Drawing.Point(160, 42)
        Me.obj_Medicaltype_id.Name = "obj_Medicaltype_id"
        Me.obj_Medicaltype_id.Size = New System.Drawing.Size(161, 20)
        Me.obj_Medicaltype_id.TabIndex = 1
        '
        'lbl_Medicaltype_id
        '
        Me.lbl_Medicaltype_id.Location = New System.Drawing.Point(23, 42)
        Me.lbl_Medicaltype_id.Name = "lbl_Medicaltype_id"
        Me.lbl_Medicaltype_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Medicaltype_id.TabIndex = 0
        Me.lbl_Medicaltype_id.Text = "ID"
        Me.lbl_Medicaltype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Medicaltype_name
        '
        Me.obj_Medicaltype_name.Location = New System.Drawing.Point(160, 68)
        Me.obj_Medicaltype_name.Name = "obj_Medicaltype_name"
        Me.obj_Medicaltype_name.Size = New System.Drawing.Size(265, 20)
        Me.obj_Medicaltype_name.TabIndex = 1
        '
        'lbl_Medicaltype_name
        '
        Me.lbl_Medicaltype_name.Location = New System.Drawing.Point(23, 68)
        Me.lbl_Medicaltype_name.Name = "lbl_Medicaltype_name"
        Me.lbl_Medicaltype_name.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Medicaltype_name.TabIndex = 0
        Me.lbl_Medicaltype_name.Text = "Medical Type Name"
        Me.lbl_Medicaltype_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Medicaltype_description
        '
        Me.obj_Medicaltype_description.Location = New System.Drawing.Point(160, 94)
        Me.obj_Medicaltype_description.Name = "obj_Medicaltype_description"
        Me.obj_Medicaltype_description.Size = New System.Drawing.Size(265, 20)
        Me.obj_Medicaltype_description.TabIndex = 1
        '
        'lbl_Medicaltype_description
        '
        Me.lbl_Medicaltype_description.Location = New System.Drawing.Point(23, 94)
        Me.lbl_Medicaltype_description.Name = "lbl_Medicaltype_description"
        Me.lbl_Medicaltype_description.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Medicaltype_description.TabIndex = 0
        Me.lbl_Medicaltype_description.Text = "Description"
        Me.lbl_Medicaltype_description.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Medicaltype_type
        '
        Me.obj_Medicaltype_type.Location = New System.Drawing.Point(160, 120)
        Me.obj_Medicaltype_type.Name = "obj_Medicaltype_type"
        Me.obj_Medicaltype_type.Size = New System.Drawing.Size(161, 20)
        Me.obj_Medicaltype_type.TabIndex = 1
        '
        'lbl_Medicaltype_type
        '
        Me.lbl_Medicaltype_type.Location = New System.Drawing.Point(23, 120)
        Me.lbl_Medicaltype_type.Name = "lbl_Medicaltype_type"
        Me.lbl_Medicaltype_type.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Medicaltype_type.TabIndex = 0
        Me.lbl_Medicaltype_type.Text = "Type"
        Me.lbl_Medicaltype_type.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 449)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 40)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstMedicalType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = mUiName
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstMedicaltype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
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
    Friend WithEvents DgvMstMedicaltype As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchChannel As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchChannel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Medicaltype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Medicaltype_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Medicaltype_name As System.Windows.Forms.Label
    Friend WithEvents obj_Medicaltype_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Medicaltype_description As System.Windows.Forms.Label
    Friend WithEvents obj_Medicaltype_description As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Medicaltype_type As System.Windows.Forms.Label
    Friend WithEvents obj_Medicaltype_type As System.Windows.Forms.TextBox
    Friend WithEvents obj_Medicaltype_createby As System.Windows.Forms.TextBox
    Friend WithEvents obj_Medicaltype_createdate As System.Windows.Forms.TextBox
    Friend WithEvents obj_Medicaltype_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents obj_Medicaltype_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents ftabDataDetil As FlatTabControl.FlatTabControl
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents lbl_employee_createby As System.Windows.Forms.Label
    Friend WithEvents lbl_employee_modifydate As System.Windows.Forms.Label
    Friend WithEvents lbl_employee_modifyby As System.Windows.Forms.Label
    Friend WithEvents lbl_employee_createdate As System.Windows.Forms.Label

End Class
