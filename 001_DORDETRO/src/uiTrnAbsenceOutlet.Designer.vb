<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiTrnAbsenceOutlet
    Inherits DORDETRO.uiBase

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
        Me.ftabMain = New FlatTabControl.FlatTabControl()
        Me.ftabMain_Upload = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.obj_end_date = New System.Windows.Forms.DateTimePicker()
        Me.obj_Start_Date = New System.Windows.Forms.DateTimePicker()
        Me.dgvOutlet = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.ftabMain_Data = New System.Windows.Forms.TabPage()
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl()
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage()
        Me.DgvAbsence = New System.Windows.Forms.DataGridView()
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage()
        Me.PnlDataMaster = New System.Windows.Forms.Panel()
        Me.PnlDataFooter = New System.Windows.Forms.Panel()
        Me.BukaFile = New System.Windows.Forms.OpenFileDialog()
        Me.txtTotalRecord = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.obj_Finger_cardid = New System.Windows.Forms.TextBox()
        Me.lbl_Finger_cardid = New System.Windows.Forms.Label()
        Me.obj_Absence_id = New System.Windows.Forms.TextBox()
        Me.lbl_Absence_id = New System.Windows.Forms.Label()
        Me.obj_Absence_date = New System.Windows.Forms.TextBox()
        Me.lbl_Absence_date = New System.Windows.Forms.Label()
        Me.obj_Absence_tin = New System.Windows.Forms.TextBox()
        Me.lbl_Absence_tin = New System.Windows.Forms.Label()
        Me.obj_Absence_tout = New System.Windows.Forms.TextBox()
        Me.lbl_Absence_tout = New System.Windows.Forms.Label()
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ftabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_Upload.SuspendLayout()
        CType(Me.dgvOutlet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain_Data.SuspendLayout()
        CType(Me.ftabDataDetil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvAbsence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ftabMain
        '
        Me.ftabMain.Controls.Add(Me.ftabMain_Upload)
        Me.ftabMain.Location = New System.Drawing.Point(3, 28)
        Me.ftabMain.myBackColor = System.Drawing.Color.White
        Me.ftabMain.Name = "ftabMain"
        Me.ftabMain.SelectedIndex = 0
        Me.ftabMain.Size = New System.Drawing.Size(747, 517)
        Me.ftabMain.TabIndex = 1
        '
        'ftabMain_Upload
        '
        Me.ftabMain_Upload.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain_Upload.Controls.Add(Me.Label5)
        Me.ftabMain_Upload.Controls.Add(Me.Label4)
        Me.ftabMain_Upload.Controls.Add(Me.Label1)
        Me.ftabMain_Upload.Controls.Add(Me.obj_end_date)
        Me.ftabMain_Upload.Controls.Add(Me.obj_Start_Date)
        Me.ftabMain_Upload.Controls.Add(Me.dgvOutlet)
        Me.ftabMain_Upload.Controls.Add(Me.Label3)
        Me.ftabMain_Upload.Controls.Add(Me.btnUpload)
        Me.ftabMain_Upload.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Upload.Name = "ftabMain_Upload"
        Me.ftabMain_Upload.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Upload.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Upload.TabIndex = 1
        Me.ftabMain_Upload.Text = "Upload"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(62, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(271, 13)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "Pilih Tanggal Absen yang akan diupload!"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(240, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 94
        Me.Label4.Text = "End Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(62, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Start Date"
        '
        'obj_end_date
        '
        Me.obj_end_date.CustomFormat = "dd/MM/yyyy"
        Me.obj_end_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_end_date.Location = New System.Drawing.Point(300, 91)
        Me.obj_end_date.Name = "obj_end_date"
        Me.obj_end_date.Size = New System.Drawing.Size(89, 20)
        Me.obj_end_date.TabIndex = 92
        Me.obj_end_date.Value = New Date(2013, 2, 8, 0, 0, 0, 0)
        '
        'obj_Start_Date
        '
        Me.obj_Start_Date.CustomFormat = "dd/MM/yyyy"
        Me.obj_Start_Date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_Start_Date.Location = New System.Drawing.Point(123, 91)
        Me.obj_Start_Date.Name = "obj_Start_Date"
        Me.obj_Start_Date.Size = New System.Drawing.Size(92, 20)
        Me.obj_Start_Date.TabIndex = 90
        Me.obj_Start_Date.Value = New Date(2013, 2, 8, 0, 0, 0, 0)
        '
        'dgvOutlet
        '
        Me.dgvOutlet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOutlet.Location = New System.Drawing.Point(13, 216)
        Me.dgvOutlet.Name = "dgvOutlet"
        Me.dgvOutlet.Size = New System.Drawing.Size(707, 150)
        Me.dgvOutlet.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(126, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 15)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Record"
        Me.Label3.Visible = False
        '
        'btnUpload
        '
        Me.btnUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpload.Location = New System.Drawing.Point(429, 82)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(81, 41)
        Me.btnUpload.TabIndex = 0
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.UseVisualStyleBackColor = True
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
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 216)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 182)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvAbsence)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Detil"
        '
        'DgvAbsence
        '
        Me.DgvAbsence.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvAbsence.Location = New System.Drawing.Point(6, 6)
        Me.DgvAbsence.Name = "DgvAbsence"
        Me.DgvAbsence.Size = New System.Drawing.Size(707, 141)
        Me.DgvAbsence.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(192, 71)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'txtTotalRecord
        '
        Me.txtTotalRecord.Location = New System.Drawing.Point(0, 0)
        Me.txtTotalRecord.Name = "txtTotalRecord"
        Me.txtTotalRecord.Size = New System.Drawing.Size(100, 20)
        Me.txtTotalRecord.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(0, 0)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(0, 0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 0
        '
        'obj_Finger_cardid
        '
        Me.obj_Finger_cardid.Location = New System.Drawing.Point(0, 0)
        Me.obj_Finger_cardid.Name = "obj_Finger_cardid"
        Me.obj_Finger_cardid.Size = New System.Drawing.Size(100, 20)
        Me.obj_Finger_cardid.TabIndex = 0
        '
        'lbl_Finger_cardid
        '
        Me.lbl_Finger_cardid.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Finger_cardid.Name = "lbl_Finger_cardid"
        Me.lbl_Finger_cardid.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Finger_cardid.TabIndex = 0
        '
        'obj_Absence_id
        '
        Me.obj_Absence_id.Location = New System.Drawing.Point(0, 0)
        Me.obj_Absence_id.Name = "obj_Absence_id"
        Me.obj_Absence_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Absence_id.TabIndex = 0
        '
        'lbl_Absence_id
        '
        Me.lbl_Absence_id.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Absence_id.Name = "lbl_Absence_id"
        Me.lbl_Absence_id.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Absence_id.TabIndex = 0
        '
        'obj_Absence_date
        '
        Me.obj_Absence_date.Location = New System.Drawing.Point(0, 0)
        Me.obj_Absence_date.Name = "obj_Absence_date"
        Me.obj_Absence_date.Size = New System.Drawing.Size(100, 20)
        Me.obj_Absence_date.TabIndex = 0
        '
        'lbl_Absence_date
        '
        Me.lbl_Absence_date.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Absence_date.Name = "lbl_Absence_date"
        Me.lbl_Absence_date.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Absence_date.TabIndex = 0
        '
        'obj_Absence_tin
        '
        Me.obj_Absence_tin.Location = New System.Drawing.Point(0, 0)
        Me.obj_Absence_tin.Name = "obj_Absence_tin"
        Me.obj_Absence_tin.Size = New System.Drawing.Size(100, 20)
        Me.obj_Absence_tin.TabIndex = 0
        '
        'lbl_Absence_tin
        '
        Me.lbl_Absence_tin.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Absence_tin.Name = "lbl_Absence_tin"
        Me.lbl_Absence_tin.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Absence_tin.TabIndex = 0
        '
        'obj_Absence_tout
        '
        Me.obj_Absence_tout.Location = New System.Drawing.Point(0, 0)
        Me.obj_Absence_tout.Name = "obj_Absence_tout"
        Me.obj_Absence_tout.Size = New System.Drawing.Size(100, 20)
        Me.obj_Absence_tout.TabIndex = 0
        '
        'lbl_Absence_tout
        '
        Me.lbl_Absence_tout.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Absence_tout.Name = "lbl_Absence_tout"
        Me.lbl_Absence_tout.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Absence_tout.TabIndex = 0
        '
        'uiTrnAbsenceOutlet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiTrnAbsenceOutlet"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ftabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_Upload.ResumeLayout(False)
        Me.ftabMain_Upload.PerformLayout()
        CType(Me.dgvOutlet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain_Data.ResumeLayout(False)
        CType(Me.ftabDataDetil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvAbsence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents ftabMain_Upload As System.Windows.Forms.TabPage
    Friend WithEvents ftabMain_Data As System.Windows.Forms.TabPage
    Friend WithEvents PnlDataMaster As System.Windows.Forms.Panel
    Friend WithEvents PnlDataFooter As System.Windows.Forms.Panel
    Friend WithEvents ftabDataDetil As FlatTabControl.FlatTabControl
    Friend WithEvents ftabDataDetil_Detil As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents DgvAbsence As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalRecord As System.Windows.Forms.TextBox
    Friend WithEvents BukaFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents button3 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents obj_Finger_cardid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Finger_cardid As System.Windows.Forms.Label
    Friend WithEvents obj_Absence_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Absence_id As System.Windows.Forms.Label
    Friend WithEvents obj_Absence_date As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Absence_date As System.Windows.Forms.Label
    Friend WithEvents obj_Absence_tin As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Absence_tin As System.Windows.Forms.Label
    Friend WithEvents obj_Absence_tout As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Absence_tout As System.Windows.Forms.Label
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents obj_end_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents obj_Start_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvOutlet As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
