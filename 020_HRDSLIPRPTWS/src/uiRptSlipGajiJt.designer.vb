<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiRptSlipGajiJt
    Inherits HRDSLIPRPTWS.uiRptBase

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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.obj_Month = New System.Windows.Forms.ComboBox
        Me.obj_Year = New System.Windows.Forms.ComboBox
        Me.lblNIK = New System.Windows.Forms.Label
        Me.txt_NIK = New System.Windows.Forms.TextBox
        Me.obj_division_id = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.obj_Unit_id = New System.Windows.Forms.ComboBox
        Me.obj_department = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Bulan"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Tahun"
        '
        'obj_Month
        '
        Me.obj_Month.FormattingEnabled = True
        Me.obj_Month.Location = New System.Drawing.Point(96, 58)
        Me.obj_Month.Name = "obj_Month"
        Me.obj_Month.Size = New System.Drawing.Size(147, 21)
        Me.obj_Month.TabIndex = 35
        '
        'obj_Year
        '
        Me.obj_Year.FormattingEnabled = True
        Me.obj_Year.Location = New System.Drawing.Point(96, 86)
        Me.obj_Year.Name = "obj_Year"
        Me.obj_Year.Size = New System.Drawing.Size(147, 21)
        Me.obj_Year.TabIndex = 36
        '
        'lblNIK
        '
        Me.lblNIK.AutoSize = True
        Me.lblNIK.Location = New System.Drawing.Point(23, 118)
        Me.lblNIK.Name = "lblNIK"
        Me.lblNIK.Size = New System.Drawing.Size(25, 13)
        Me.lblNIK.TabIndex = 37
        Me.lblNIK.Text = "NIK"
        '
        'txt_NIK
        '
        Me.txt_NIK.Location = New System.Drawing.Point(82, 113)
        Me.txt_NIK.Name = "txt_NIK"
        Me.txt_NIK.Size = New System.Drawing.Size(161, 20)
        Me.txt_NIK.TabIndex = 38
        '
        'obj_division_id
        '
        Me.obj_division_id.FormattingEnabled = True
        Me.obj_division_id.Location = New System.Drawing.Point(340, 46)
        Me.obj_division_id.Name = "obj_division_id"
        Me.obj_division_id.Size = New System.Drawing.Size(161, 21)
        Me.obj_division_id.TabIndex = 51
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(259, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "Division"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(261, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Unit"
        '
        'obj_Unit_id
        '
        Me.obj_Unit_id.Location = New System.Drawing.Point(340, 103)
        Me.obj_Unit_id.Name = "obj_Unit_id"
        Me.obj_Unit_id.Size = New System.Drawing.Size(161, 21)
        Me.obj_Unit_id.TabIndex = 49
        '
        'obj_department
        '
        Me.obj_department.FormattingEnabled = True
        Me.obj_department.Location = New System.Drawing.Point(340, 73)
        Me.obj_department.Name = "obj_department"
        Me.obj_department.Size = New System.Drawing.Size(161, 21)
        Me.obj_department.TabIndex = 47
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(259, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Department"
        '
        'uiRptSlipGajiJt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.obj_division_id)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.obj_Unit_id)
        Me.Controls.Add(Me.obj_department)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_NIK)
        Me.Controls.Add(Me.lblNIK)
        Me.Controls.Add(Me.obj_Year)
        Me.Controls.Add(Me.obj_Month)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Name = "uiRptSlipGajiJt"
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.obj_Month, 0)
        Me.Controls.SetChildIndex(Me.obj_Year, 0)
        Me.Controls.SetChildIndex(Me.lblNIK, 0)
        Me.Controls.SetChildIndex(Me.txt_NIK, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.obj_department, 0)
        Me.Controls.SetChildIndex(Me.obj_Unit_id, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.obj_division_id, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents obj_Month As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Year As System.Windows.Forms.ComboBox
    Friend WithEvents lblNIK As System.Windows.Forms.Label
    Friend WithEvents txt_NIK As System.Windows.Forms.TextBox
    Friend WithEvents obj_division_id As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents obj_Unit_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_department As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
