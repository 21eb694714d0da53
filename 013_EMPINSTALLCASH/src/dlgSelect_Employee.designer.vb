<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSelect_Employee
    Inherits dlgBase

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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.DgvEmployee = New System.Windows.Forms.DataGridView
        Me.btn_load = New System.Windows.Forms.Button
        Me.chkName = New System.Windows.Forms.CheckBox
        Me.chkNIK = New System.Windows.Forms.CheckBox
        Me.txtEmloyeeName = New System.Windows.Forms.TextBox
        Me.txtEmloyeeNIK = New System.Windows.Forms.TextBox
        Me.chkcompany = New System.Windows.Forms.CheckBox
        Me.cbocompany = New System.Windows.Forms.ComboBox
        Me.chkdepartment = New System.Windows.Forms.CheckBox
        Me.chkDivision = New System.Windows.Forms.CheckBox
        Me.chkOfficedetil = New System.Windows.Forms.CheckBox
        Me.chkdirectorat = New System.Windows.Forms.CheckBox
        Me.cbodepartment = New System.Windows.Forms.ComboBox
        Me.cboDivision = New System.Windows.Forms.ComboBox
        Me.cboOffice = New System.Windows.Forms.ComboBox
        Me.cboDirectorat = New System.Windows.Forms.ComboBox
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DgvEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(611, 397)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'DgvEmployee
        '
        Me.DgvEmployee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEmployee.Location = New System.Drawing.Point(12, 137)
        Me.DgvEmployee.Name = "DgvEmployee"
        Me.DgvEmployee.Size = New System.Drawing.Size(742, 243)
        Me.DgvEmployee.TabIndex = 1
        '
        'btn_load
        '
        Me.btn_load.Location = New System.Drawing.Point(656, 27)
        Me.btn_load.Name = "btn_load"
        Me.btn_load.Size = New System.Drawing.Size(75, 23)
        Me.btn_load.TabIndex = 2
        Me.btn_load.Text = "Load"
        Me.btn_load.UseVisualStyleBackColor = True
        '
        'chkName
        '
        Me.chkName.AutoSize = True
        Me.chkName.Location = New System.Drawing.Point(337, 6)
        Me.chkName.Name = "chkName"
        Me.chkName.Size = New System.Drawing.Size(103, 17)
        Me.chkName.TabIndex = 3
        Me.chkName.Text = "Employee Name"
        Me.chkName.UseVisualStyleBackColor = True
        '
        'chkNIK
        '
        Me.chkNIK.AutoSize = True
        Me.chkNIK.Location = New System.Drawing.Point(337, 38)
        Me.chkNIK.Name = "chkNIK"
        Me.chkNIK.Size = New System.Drawing.Size(44, 17)
        Me.chkNIK.TabIndex = 4
        Me.chkNIK.Text = "NIK"
        Me.chkNIK.UseVisualStyleBackColor = True
        '
        'txtEmloyeeName
        '
        Me.txtEmloyeeName.Location = New System.Drawing.Point(444, 4)
        Me.txtEmloyeeName.Name = "txtEmloyeeName"
        Me.txtEmloyeeName.Size = New System.Drawing.Size(117, 20)
        Me.txtEmloyeeName.TabIndex = 5
        '
        'txtEmloyeeNIK
        '
        Me.txtEmloyeeNIK.Location = New System.Drawing.Point(444, 35)
        Me.txtEmloyeeNIK.Name = "txtEmloyeeNIK"
        Me.txtEmloyeeNIK.Size = New System.Drawing.Size(117, 20)
        Me.txtEmloyeeNIK.TabIndex = 6
        '
        'chkcompany
        '
        Me.chkcompany.AutoSize = True
        Me.chkcompany.Location = New System.Drawing.Point(39, 4)
        Me.chkcompany.Name = "chkcompany"
        Me.chkcompany.Size = New System.Drawing.Size(70, 17)
        Me.chkcompany.TabIndex = 88
        Me.chkcompany.Text = "Company"
        Me.chkcompany.UseVisualStyleBackColor = True
        '
        'cbocompany
        '
        Me.cbocompany.BackColor = System.Drawing.Color.Gainsboro
        Me.cbocompany.Enabled = False
        Me.cbocompany.FormattingEnabled = True
        Me.cbocompany.Location = New System.Drawing.Point(117, 2)
        Me.cbocompany.Name = "cbocompany"
        Me.cbocompany.Size = New System.Drawing.Size(159, 21)
        Me.cbocompany.TabIndex = 87
        '
        'chkdepartment
        '
        Me.chkdepartment.AutoSize = True
        Me.chkdepartment.Location = New System.Drawing.Point(39, 103)
        Me.chkdepartment.Name = "chkdepartment"
        Me.chkdepartment.Size = New System.Drawing.Size(81, 17)
        Me.chkdepartment.TabIndex = 86
        Me.chkdepartment.Text = "Department"
        Me.chkdepartment.UseVisualStyleBackColor = True
        '
        'chkDivision
        '
        Me.chkDivision.AutoSize = True
        Me.chkDivision.Location = New System.Drawing.Point(39, 78)
        Me.chkDivision.Name = "chkDivision"
        Me.chkDivision.Size = New System.Drawing.Size(63, 17)
        Me.chkDivision.TabIndex = 85
        Me.chkDivision.Text = "Division"
        Me.chkDivision.UseVisualStyleBackColor = True
        '
        'chkOfficedetil
        '
        Me.chkOfficedetil.AutoSize = True
        Me.chkOfficedetil.Location = New System.Drawing.Point(39, 54)
        Me.chkOfficedetil.Name = "chkOfficedetil"
        Me.chkOfficedetil.Size = New System.Drawing.Size(54, 17)
        Me.chkOfficedetil.TabIndex = 84
        Me.chkOfficedetil.Text = "Office"
        Me.chkOfficedetil.UseVisualStyleBackColor = True
        '
        'chkdirectorat
        '
        Me.chkdirectorat.AutoSize = True
        Me.chkdirectorat.Location = New System.Drawing.Point(39, 29)
        Me.chkdirectorat.Name = "chkdirectorat"
        Me.chkdirectorat.Size = New System.Drawing.Size(72, 17)
        Me.chkdirectorat.TabIndex = 83
        Me.chkdirectorat.Text = "Directorat"
        Me.chkdirectorat.UseVisualStyleBackColor = True
        '
        'cbodepartment
        '
        Me.cbodepartment.BackColor = System.Drawing.Color.Gainsboro
        Me.cbodepartment.Enabled = False
        Me.cbodepartment.FormattingEnabled = True
        Me.cbodepartment.Location = New System.Drawing.Point(117, 100)
        Me.cbodepartment.Name = "cbodepartment"
        Me.cbodepartment.Size = New System.Drawing.Size(159, 21)
        Me.cbodepartment.TabIndex = 82
        '
        'cboDivision
        '
        Me.cboDivision.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDivision.Enabled = False
        Me.cboDivision.FormattingEnabled = True
        Me.cboDivision.Location = New System.Drawing.Point(117, 75)
        Me.cboDivision.Name = "cboDivision"
        Me.cboDivision.Size = New System.Drawing.Size(159, 21)
        Me.cboDivision.TabIndex = 81
        '
        'cboOffice
        '
        Me.cboOffice.BackColor = System.Drawing.Color.Gainsboro
        Me.cboOffice.Enabled = False
        Me.cboOffice.FormattingEnabled = True
        Me.cboOffice.Location = New System.Drawing.Point(117, 51)
        Me.cboOffice.Name = "cboOffice"
        Me.cboOffice.Size = New System.Drawing.Size(159, 21)
        Me.cboOffice.TabIndex = 80
        '
        'cboDirectorat
        '
        Me.cboDirectorat.BackColor = System.Drawing.Color.Gainsboro
        Me.cboDirectorat.Enabled = False
        Me.cboDirectorat.FormattingEnabled = True
        Me.cboDirectorat.Location = New System.Drawing.Point(117, 27)
        Me.cboDirectorat.Name = "cboDirectorat"
        Me.cboDirectorat.Size = New System.Drawing.Size(159, 21)
        Me.cboDirectorat.TabIndex = 79
        '
        'dlgSelect_Employee
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(769, 438)
        Me.Controls.Add(Me.chkcompany)
        Me.Controls.Add(Me.cbocompany)
        Me.Controls.Add(Me.chkdepartment)
        Me.Controls.Add(Me.chkDivision)
        Me.Controls.Add(Me.chkOfficedetil)
        Me.Controls.Add(Me.chkdirectorat)
        Me.Controls.Add(Me.cbodepartment)
        Me.Controls.Add(Me.cboDivision)
        Me.Controls.Add(Me.cboOffice)
        Me.Controls.Add(Me.cboDirectorat)
        Me.Controls.Add(Me.txtEmloyeeNIK)
        Me.Controls.Add(Me.txtEmloyeeName)
        Me.Controls.Add(Me.chkNIK)
        Me.Controls.Add(Me.chkName)
        Me.Controls.Add(Me.btn_load)
        Me.Controls.Add(Me.DgvEmployee)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSelect_Employee"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Employee List"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DgvEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents DgvEmployee As System.Windows.Forms.DataGridView
    Friend WithEvents btn_load As System.Windows.Forms.Button
    Friend WithEvents chkName As System.Windows.Forms.CheckBox
    Friend WithEvents chkNIK As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmloyeeName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmloyeeNIK As System.Windows.Forms.TextBox
    Friend WithEvents chkcompany As System.Windows.Forms.CheckBox
    Friend WithEvents cbocompany As System.Windows.Forms.ComboBox
    Friend WithEvents chkdepartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkDivision As System.Windows.Forms.CheckBox
    Friend WithEvents chkOfficedetil As System.Windows.Forms.CheckBox
    Friend WithEvents chkdirectorat As System.Windows.Forms.CheckBox
    Friend WithEvents cbodepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboDivision As System.Windows.Forms.ComboBox
    Friend WithEvents cboOffice As System.Windows.Forms.ComboBox
    Friend WithEvents cboDirectorat As System.Windows.Forms.ComboBox
End Class
