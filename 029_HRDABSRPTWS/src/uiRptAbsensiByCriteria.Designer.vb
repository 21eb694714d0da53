<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiRptAbsensiByCriteria
    Inherits HRDABSRPTWS.uiRptBase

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
        Me.obj_dateto = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.obj_datefrom = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.obj_nik = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.obj_division = New System.Windows.Forms.ComboBox
        Me.obj_department = New System.Windows.Forms.ComboBox
        Me.obj_unit = New System.Windows.Forms.ComboBox
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'obj_dateto
        '
        Me.obj_dateto.CustomFormat = "dd/MM/yyyy"
        Me.obj_dateto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_dateto.Location = New System.Drawing.Point(96, 90)
        Me.obj_dateto.Name = "obj_dateto"
        Me.obj_dateto.Size = New System.Drawing.Size(121, 20)
        Me.obj_dateto.TabIndex = 34
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Date To"
        '
        'obj_datefrom
        '
        Me.obj_datefrom.CustomFormat = "dd/MM/yyyy"
        Me.obj_datefrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_datefrom.Location = New System.Drawing.Point(96, 58)
        Me.obj_datefrom.Name = "obj_datefrom"
        Me.obj_datefrom.Size = New System.Drawing.Size(121, 20)
        Me.obj_datefrom.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Date From"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(52, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "NIK"
        '
        'obj_nik
        '
        Me.obj_nik.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.obj_nik.Location = New System.Drawing.Point(96, 120)
        Me.obj_nik.Name = "obj_nik"
        Me.obj_nik.Size = New System.Drawing.Size(121, 20)
        Me.obj_nik.TabIndex = 36
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(397, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Divisi"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(364, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Departemen"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(403, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Unit"
        '
        'obj_division
        '
        Me.obj_division.FormattingEnabled = True
        Me.obj_division.Location = New System.Drawing.Point(453, 54)
        Me.obj_division.Name = "obj_division"
        Me.obj_division.Size = New System.Drawing.Size(137, 21)
        Me.obj_division.TabIndex = 40
        '
        'obj_department
        '
        Me.obj_department.FormattingEnabled = True
        Me.obj_department.Location = New System.Drawing.Point(453, 82)
        Me.obj_department.Name = "obj_department"
        Me.obj_department.Size = New System.Drawing.Size(137, 21)
        Me.obj_department.TabIndex = 41
        '
        'obj_unit
        '
        Me.obj_unit.FormattingEnabled = True
        Me.obj_unit.Location = New System.Drawing.Point(453, 109)
        Me.obj_unit.Name = "obj_unit"
        Me.obj_unit.Size = New System.Drawing.Size(137, 21)
        Me.obj_unit.TabIndex = 42
        '
        'uiRptAbsensiByCriteria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.obj_unit)
        Me.Controls.Add(Me.obj_department)
        Me.Controls.Add(Me.obj_division)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.obj_nik)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.obj_dateto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.obj_datefrom)
        Me.Controls.Add(Me.Label1)
        Me.Name = "uiRptAbsensiByCriteria"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.obj_datefrom, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.obj_dateto, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.obj_nik, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.obj_division, 0)
        Me.Controls.SetChildIndex(Me.obj_department, 0)
        Me.Controls.SetChildIndex(Me.obj_unit, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents obj_dateto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents obj_datefrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents obj_nik As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents obj_division As System.Windows.Forms.ComboBox
    Friend WithEvents obj_department As System.Windows.Forms.ComboBox
    Friend WithEvents obj_unit As System.Windows.Forms.ComboBox
End Class
