<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiRptEmployeeLeave
    Inherits HRDLEAVERPTWS.uiRptBase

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
        Me.txt_category = New System.Windows.Forms.TextBox
        Me.obj_category = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.obj_tahun = New System.Windows.Forms.ComboBox
        Me.chk_category = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.obj_office_id = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.obj_company = New System.Windows.Forms.ComboBox
        Me.obj_Division = New System.Windows.Forms.ComboBox
        Me.obj_department = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_category
        '
        Me.txt_category.Location = New System.Drawing.Point(174, 105)
        Me.txt_category.Name = "txt_category"
        Me.txt_category.Size = New System.Drawing.Size(179, 20)
        Me.txt_category.TabIndex = 41
        '
        'obj_category
        '
        Me.obj_category.FormattingEnabled = True
        Me.obj_category.Items.AddRange(New Object() {"Nama", "NIK", ""})
        Me.obj_category.Location = New System.Drawing.Point(83, 105)
        Me.obj_category.Name = "obj_category"
        Me.obj_category.Size = New System.Drawing.Size(87, 21)
        Me.obj_category.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Periode"
        '
        'obj_tahun
        '
        Me.obj_tahun.FormattingEnabled = True
        Me.obj_tahun.Location = New System.Drawing.Point(85, 72)
        Me.obj_tahun.Name = "obj_tahun"
        Me.obj_tahun.Size = New System.Drawing.Size(66, 21)
        Me.obj_tahun.TabIndex = 43
        '
        'chk_category
        '
        Me.chk_category.AutoSize = True
        Me.chk_category.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk_category.Location = New System.Drawing.Point(8, 107)
        Me.chk_category.Name = "chk_category"
        Me.chk_category.Size = New System.Drawing.Size(68, 17)
        Me.chk_category.TabIndex = 47
        Me.chk_category.Text = "Category"
        Me.chk_category.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(371, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "Office"
        '
        'obj_office_id
        '
        Me.obj_office_id.BackColor = System.Drawing.SystemColors.Window
        Me.obj_office_id.FormattingEnabled = True
        Me.obj_office_id.Location = New System.Drawing.Point(440, 59)
        Me.obj_office_id.Name = "obj_office_id"
        Me.obj_office_id.Size = New System.Drawing.Size(172, 21)
        Me.obj_office_id.TabIndex = 110
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(368, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 103
        Me.Label8.Text = "Division"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(369, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 104
        Me.Label9.Text = "Company"
        '
        'obj_company
        '
        Me.obj_company.BackColor = System.Drawing.SystemColors.Window
        Me.obj_company.FormattingEnabled = True
        Me.obj_company.Location = New System.Drawing.Point(440, 35)
        Me.obj_company.Name = "obj_company"
        Me.obj_company.Size = New System.Drawing.Size(172, 21)
        Me.obj_company.TabIndex = 107
        '
        'obj_Division
        '
        Me.obj_Division.BackColor = System.Drawing.SystemColors.Window
        Me.obj_Division.FormattingEnabled = True
        Me.obj_Division.Location = New System.Drawing.Point(440, 81)
        Me.obj_Division.Name = "obj_Division"
        Me.obj_Division.Size = New System.Drawing.Size(171, 21)
        Me.obj_Division.TabIndex = 108
        '
        'obj_department
        '
        Me.obj_department.FormattingEnabled = True
        Me.obj_department.Location = New System.Drawing.Point(440, 103)
        Me.obj_department.Name = "obj_department"
        Me.obj_department.Size = New System.Drawing.Size(170, 21)
        Me.obj_department.TabIndex = 106
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(367, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = "Departemen"
        '
        'uiRptEmployeeLeave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.obj_office_id)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.obj_company)
        Me.Controls.Add(Me.obj_Division)
        Me.Controls.Add(Me.obj_department)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.chk_category)
        Me.Controls.Add(Me.txt_category)
        Me.Controls.Add(Me.obj_category)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.obj_tahun)
        Me.Name = "uiRptEmployeeLeave"
        Me.Controls.SetChildIndex(Me.obj_tahun, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.obj_category, 0)
        Me.Controls.SetChildIndex(Me.txt_category, 0)
        Me.Controls.SetChildIndex(Me.chk_category, 0)
        Me.Controls.SetChildIndex(Me.Label10, 0)
        Me.Controls.SetChildIndex(Me.obj_department, 0)
        Me.Controls.SetChildIndex(Me.obj_Division, 0)
        Me.Controls.SetChildIndex(Me.obj_company, 0)
        Me.Controls.SetChildIndex(Me.Label9, 0)
        Me.Controls.SetChildIndex(Me.Label8, 0)
        Me.Controls.SetChildIndex(Me.obj_office_id, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_category As System.Windows.Forms.TextBox
    Friend WithEvents obj_category As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents obj_tahun As System.Windows.Forms.ComboBox
    Friend WithEvents chk_category As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents obj_office_id As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents obj_company As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Division As System.Windows.Forms.ComboBox
    Friend WithEvents obj_department As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
