<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstmedicalplafon
    Inherits EVVONEX.uiBase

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
        Me.DgvMstMedicalplafon = New System.Windows.Forms.DataGridView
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
        Me.obj_Medicalplafon_createby = New System.Windows.Forms.TextBox
        Me.obj_Medicalplafon_createdate = New System.Windows.Forms.TextBox
        Me.obj_Medicalplafon_modifyby = New System.Windows.Forms.TextBox
        Me.obj_Medicalplafon_modifydate = New System.Windows.Forms.TextBox
        Me.obj_Medicaltype_id = New System.Windows.Forms.ComboBox
        Me.obj_Grade_id = New System.Windows.Forms.ComboBox
        Me.obj_Position_id = New System.Windows.Forms.ComboBox
        Me.obj_Employeetype_id = New System.Windows.Forms.ComboBox
        Me.obj_Medicalplafon_id = New System.Windows.Forms.TextBox
        Me.lbl_Medicalplafon_id = New System.Windows.Forms.Label
        Me.lbl_Medicaltype_id = New System.Windows.Forms.Label
        Me.obj_Medicalplafon_year = New System.Windows.Forms.TextBox
        Me.lbl_Medicalplafon_year = New System.Windows.Forms.Label
        Me.obj_Medicalplafon_amount = New System.Windows.Forms.TextBox
        Me.lbl_Medicalplafon_amount = New System.Windows.Forms.Label
        Me.obj_Medicalplafon_description = New System.Windows.Forms.TextBox
        Me.lbl_Medicalplafon_description = New System.Windows.Forms.Label
        Me.lbl_Grade_id = New System.Windows.Forms.Label
        Me.lbl_Position_id = New System.Windows.Forms.Label
        Me.lbl_Employeetype_id = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstMedicalplafon, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ftabMain.Size = New System.Drawing.Size(747, 664)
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
        Me.ftabMain_List.Size = New System.Drawing.Size(739, 635)
        Me.ftabMain_List.TabIndex = 0
        Me.ftabMain_List.Text = "List"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvMstMedicalplafon)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstMedicalplafon
        '
        Me.DgvMstMedicalplafon.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstMedicalplafon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstMedicalplafon.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstMedicalplafon.Name = "DgvMstMedicalplafon"
        Me.DgvMstMedicalplafon.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstMedicalplafon.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 593)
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
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 635)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.ftabDataDetil)
        Me.PnlDataMaster.Controls.Add(Me.obj_Medicaltype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employeetype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Medicalplafon_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Medicalplafon_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Medicaltype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Medicalplafon_year)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Medicalplafon_year)
        Me.PnlDataMaster.Controls.Add(Me.obj_Medicalplafon_amount)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Medicalplafon_amount)
        Me.PnlDataMaster.Controls.Add(Me.obj_Medicalplafon_description)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Medicalplafon_description)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeetype_id)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 565)
        Me.PnlDataMaster.TabIndex = 0
        '
        'ftabDataDetil
        '
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(0, 332)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(736, 157)
        Me.ftabDataDetil.TabIndex = 50
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Medicalplafon_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Medicalplafon_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Medicalplafon_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Medicalplafon_modifydate)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(728, 128)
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
        'obj_Medicalplafon_createby
        '
        Me.obj_Medicalplafon_createby.Location = New System.Drawing.Point(433, 74)
        Me.obj_Medicalplafon_createby.Name = "obj_Medicalplafon_createby"
        Me.obj_Medicalplafon_createby.ReadOnly = True
        Me.obj_Medicalplafon_createby.Size = New System.Drawing.Size(183, 20)
        Me.obj_Medicalplafon_createby.TabIndex = 1
        '
        'obj_Medicalplafon_createdate
        '
        Me.obj_Medicalplafon_createdate.Location = New System.Drawing.Point(152, 48)
        Me.obj_Medicalplafon_createdate.Name = "obj_Medicalplafon_createdate"
        Me.obj_Medicalplafon_createdate.ReadOnly = True
        Me.obj_Medicalplafon_createdate.Size = New System.Drawing.Size(162, 20)
        Me.obj_Medicalplafon_createdate.TabIndex = 1
        '
        'obj_Medicalplafon_modifyby
        '
        Me.obj_Medicalplafon_modifyby.Location = New System.Drawing.Point(152, 77)
        Me.obj_Medicalplafon_modifyby.Name = "obj_Medicalplafon_modifyby"
        Me.obj_Medicalplafon_modifyby.ReadOnly = True
        Me.obj_Medicalplafon_modifyby.Size = New System.Drawing.Size(162, 20)
        Me.obj_Medicalplafon_modifyby.TabIndex = 1
        '
        'obj_Medicalplafon_modifydate
        '
        Me.obj_Medicalplafon_modifydate.Location = New System.Drawing.Point(433, 44)
        Me.obj_Medicalplafon_modifydate.Name = "obj_Medicalplafon_modifydate"
        Me.obj_Medicalplafon_modifydate.ReadOnly = True
        Me.obj_Medicalplafon_modifydate.Size = New System.Drawing.Size(183, 20)
        Me.obj_Medicalplafon_modifydate.TabIndex = 1
        '
        'obj_Medicaltype_id
        '
        Me.obj_Medicaltype_id.Location = New System.Drawing.Point(160, 48)
        Me.obj_Medicaltype_id.Name = "obj_Medicaltype_id"
        Me.obj_Medicaltype_id.Size = New System.Drawing.Size(177, 21)
        Me.obj_Medicaltype_id.TabIndex = 49
        '
        'obj_Grade_id
        '
        Me.obj_Grade_id.Location = New System.Drawing.Point(160, 153)
        Me.obj_Grade_id.Name = "obj_Grade_id"
        Me.obj_Grade_id.Size = New System.Drawing.Size(177, 21)
        Me.obj_Grade_id.TabIndex = 47
        '
        'obj_Position_id
        '
        Me.obj_Position_id.Location = New System.Drawing.Point(160, 176)
        Me.obj_Position_id.Name = "obj_Position_id"
        Me.obj_Position_id.Size = New System.Drawing.Size(177, 21)
        Me.obj_Position_id.TabIndex = 48
        '
        'obj_Employeetype_id
        '
        Me.obj_Employeetype_id.Location = New System.Drawing.Point(160, 202)
        Me.obj_Employeetype_id.Name = "obj_Employeetype_id"
        Me.obj_Employeetype_id.Size = New System.Drawing.Size(113, 21)
        Me.obj_Employeetype_id.TabIndex = 46
        '
        'obj_Medicalplafon_id
        '
        Me.obj_Medicalplafon_id.Enabled = False
        Me.obj_Medicalplafon_id.Location = New System.Drawing.Point(160, 23)
        Me.obj_Medicalplafon_id.Name = "obj_Medicalplafon_id"
        Me.obj_Medicalplafon_id.Size = New System.Drawing.Size(228, 20)
        Me.obj_Medicalplafon_id.TabIndex = 1
        '
        'lbl_Medicalplafon_id
        '
        Me.lbl_Medicalplafon_id.Location = New System.Drawing.Point(23, 23)
        Me.lbl_Medicalplafon_id.Name = "lbl_Medicalplafon_id"
        Me.lbl_Medicalplafon_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Medicalplafon_id.TabIndex = 0
        Me.lbl_Medicalplafon_id.Text = "ID"
        Me.lbl_Medicalplafon_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Medicaltype_id
        '
        Me.lbl_Medicaltype_id.Location = New System.Drawing.Point(23, 49)
        Me.lbl_Medicaltype_id.Name = "lbl_Medicaltype_id"
        Me.lbl_Medicaltype_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Medicaltype_id.TabIndex = 0
        Me.lbl_Medicaltype_id.Text = "Medical Type"
        Me.lbl_Medicaltype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Medicalplafon_year
        '
        Me.obj_Medicalplafon_year.Location = New System.Drawing.Point(160, 75)
        Me.obj_Medicalplafon_year.Name = "obj_Medicalplafon_year"
        Me.obj_Medicalplafon_year.Size = New System.Drawing.Size(100, 20)
        Me.obj_Medicalplafon_year.TabIndex = 1
        '
        'lbl_Medicalplafon_year
        '
        Me.lbl_Medicalplafon_year.Location = New System.Drawing.Point(23, 75)
        Me.lbl_Medicalplafon_year.Name = "lbl_Medicalplafon_year"
        Me.lbl_Medicalplafon_year.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Medicalplafon_year.TabIndex = 0
        Me.lbl_Medicalplafon_year.Text = "Year"
        Me.lbl_Medicalplafon_year.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Medicalplafon_amount
        '
        Me.obj_Medicalplafon_amount.Location = New System.Drawing.Point(160, 101)
        Me.obj_Medicalplafon_amount.Name = "obj_Medicalplafon_amount"
        Me.obj_Medicalplafon_amount.Size = New System.Drawing.Size(100, 20)
        Me.obj_Medicalplafon_amount.TabIndex = 1
        '
        'lbl_Medicalplafon_amount
        '
        Me.lbl_Medicalplafon_amount.Location = New System.Drawing.Point(23, 101)
        Me.lbl_Medicalplafon_amount.Name = "lbl_Medicalplafon_amount"
        Me.lbl_Medicalplafon_amount.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Medicalplafon_amount.TabIndex = 0
        Me.lbl_Medicalplafon_amount.Text = "Amount"
        Me.lbl_Medicalplafon_amount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Medicalplafon_description
        '
        Me.obj_Medicalplafon_description.Location = New System.Drawing.Point(160, 127)
        Me.obj_Medicalplafon_description.Name = "obj_Medicalplafon_description"
        Me.obj_Medicalplafon_description.Size = New System.Drawing.Size(100, 20)
        Me.obj_Medicalplafon_description.TabIndex = 1
        '
        'lbl_Medicalplafon_description
        '
        Me.lbl_Medicalplafon_description.Location = New System.Drawing.Point(23, 127)
        Me.lbl_Medicalplafon_description.Name = "lbl_Medicalplafon_description"
        Me.lbl_Medicalplafon_description.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Medicalplafon_description.TabIndex = 0
        Me.lbl_Medicalplafon_description.Text = "Description"
        Me.lbl_Medicalplafon_description.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Grade_id
        '
        Me.lbl_Grade_id.Location = New System.Drawing.Point(23, 153)
        Me.lbl_Grade_id.Name = "lbl_Grade_id"
        Me.lbl_Grade_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Grade_id.TabIndex = 0
        Me.lbl_Grade_id.Text = "Grade"
        Me.lbl_Grade_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Position_id
        '
        Me.lbl_Position_id.Location = New System.Drawing.Point(23, 179)
        Me.lbl_Position_id.Name = "lbl_Position_id"
        Me.lbl_Position_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Position_id.TabIndex = 0
        Me.lbl_Position_id.Text = "Position"
        Me.lbl_Position_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employeetype_id
        '
        Me.lbl_Employeetype_id.Location = New System.Drawing.Point(23, 205)
        Me.lbl_Employeetype_id.Name = "lbl_Employeetype_id"
        Me.lbl_Employeetype_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeetype_id.TabIndex = 0
        Me.lbl_Employeetype_id.Text = "Employee Type"
        Me.lbl_Employeetype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 568)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 64)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstmedicalplafon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstmedicalplafon"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstMedicalplafon, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents DgvMstMedicalplafon As System.Windows.Forms.DataGridView
    Friend WithEvents chkSearchChannel As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchChannel As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Medicalplafon_id As System.Windows.Forms.Label
    Friend WithEvents obj_Medicalplafon_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Medicaltype_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Medicalplafon_year As System.Windows.Forms.Label
    Friend WithEvents obj_Medicalplafon_year As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Medicalplafon_amount As System.Windows.Forms.Label
    Friend WithEvents obj_Medicalplafon_amount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Medicalplafon_description As System.Windows.Forms.Label
    Friend WithEvents obj_Medicalplafon_description As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Grade_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Position_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Employeetype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Medicalplafon_createby As System.Windows.Forms.TextBox
    Friend WithEvents obj_Medicalplafon_createdate As System.Windows.Forms.TextBox
    Friend WithEvents obj_Medicalplafon_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents obj_Medicalplafon_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents obj_Grade_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Position_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Employeetype_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Medicaltype_id As System.Windows.Forms.ComboBox
    Friend WithEvents ftabDataDetil As FlatTabControl.FlatTabControl
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents lbl_employee_createby As System.Windows.Forms.Label
    Friend WithEvents lbl_employee_modifydate As System.Windows.Forms.Label
    Friend WithEvents lbl_employee_modifyby As System.Windows.Forms.Label
    Friend WithEvents lbl_employee_createdate As System.Windows.Forms.Label

End Class
