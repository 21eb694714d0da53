<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiRptEmployeeMutation
    Inherits HRDPEGAWAIRPTWS.uiRptBase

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
        Me.obj_Employee = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.obj_Department = New System.Windows.Forms.ComboBox()
        Me.obj_Unit = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.obj_bulan = New System.Windows.Forms.ComboBox()
        Me.obj_tahun = New System.Windows.Forms.ComboBox()
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'obj_Employee
        '
        Me.obj_Employee.FormattingEnabled = True
        Me.obj_Employee.Location = New System.Drawing.Point(485, 37)
        Me.obj_Employee.Name = "obj_Employee"
        Me.obj_Employee.Size = New System.Drawing.Size(147, 21)
        Me.obj_Employee.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(404, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Name"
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
        'obj_Department
        '
        Me.obj_Department.FormattingEnabled = True
        Me.obj_Department.Location = New System.Drawing.Point(485, 67)
        Me.obj_Department.Name = "obj_Department"
        Me.obj_Department.Size = New System.Drawing.Size(147, 21)
        Me.obj_Department.TabIndex = 39
        '
        'obj_Unit
        '
        Me.obj_Unit.FormattingEnabled = True
        Me.obj_Unit.Location = New System.Drawing.Point(485, 94)
        Me.obj_Unit.Name = "obj_Unit"
        Me.obj_Unit.Size = New System.Drawing.Size(147, 21)
        Me.obj_Unit.TabIndex = 27
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(404, 67)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(62, 13)
        Me.label4.TabIndex = 41
        Me.label4.Text = "Department"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(404, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Unit"
        '
        'obj_bulan
        '
        Me.obj_bulan.FormattingEnabled = True
        Me.obj_bulan.Location = New System.Drawing.Point(96, 59)
        Me.obj_bulan.Name = "obj_bulan"
        Me.obj_bulan.Size = New System.Drawing.Size(141, 21)
        Me.obj_bulan.TabIndex = 43
        '
        'obj_tahun
        '
        Me.obj_tahun.FormattingEnabled = True
        Me.obj_tahun.Location = New System.Drawing.Point(96, 86)
        Me.obj_tahun.Name = "obj_tahun"
        Me.obj_tahun.Size = New System.Drawing.Size(141, 21)
        Me.obj_tahun.TabIndex = 44
        '
        'uiRptEmployeeMutation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.obj_tahun)
        Me.Controls.Add(Me.obj_bulan)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.obj_Unit)
        Me.Controls.Add(Me.obj_Department)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.obj_Employee)
        Me.Controls.Add(Me.Label1)
        Me.Name = "uiRptEmployeeMutation"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.obj_Employee, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.obj_Department, 0)
        Me.Controls.SetChildIndex(Me.obj_Unit, 0)
        Me.Controls.SetChildIndex(Me.label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.obj_bulan, 0)
        Me.Controls.SetChildIndex(Me.obj_tahun, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents obj_Employee As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents obj_Department As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents obj_bulan As System.Windows.Forms.ComboBox
    Friend WithEvents obj_tahun As System.Windows.Forms.ComboBox
End Class
