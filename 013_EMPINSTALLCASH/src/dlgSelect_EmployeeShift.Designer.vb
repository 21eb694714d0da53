<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSelect_EmployeeShift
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
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.obj_Department_id = New System.Windows.Forms.ComboBox
        Me.lbl_Department_id = New System.Windows.Forms.Label
        Me.obj_Unit_id = New System.Windows.Forms.ComboBox
        Me.lbl_Unit_id = New System.Windows.Forms.Label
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(611, 436)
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
        Me.DgvEmployee.Location = New System.Drawing.Point(12, 34)
        Me.DgvEmployee.Name = "DgvEmployee"
        Me.DgvEmployee.Size = New System.Drawing.Size(742, 396)
        Me.DgvEmployee.TabIndex = 1
        '
        'btn_load
        '
        Me.btn_load.Location = New System.Drawing.Point(662, 3)
        Me.btn_load.Name = "btn_load"
        Me.btn_load.Size = New System.Drawing.Size(75, 23)
        Me.btn_load.TabIndex = 2
        Me.btn_load.Text = "Load"
        Me.btn_load.UseVisualStyleBackColor = True
        '
        'chkName
        '
        Me.chkName.AutoSize = True
        Me.chkName.Location = New System.Drawing.Point(98, 388)
        Me.chkName.Name = "chkName"
        Me.chkName.Size = New System.Drawing.Size(103, 17)
        Me.chkName.TabIndex = 3
        Me.chkName.Text = "Employee Name"
        Me.chkName.UseVisualStyleBackColor = True
        Me.chkName.Visible = False
        '
        'chkNIK
        '
        Me.chkNIK.AutoSize = True
        Me.chkNIK.Location = New System.Drawing.Point(98, 420)
        Me.chkNIK.Name = "chkNIK"
        Me.chkNIK.Size = New System.Drawing.Size(44, 17)
        Me.chkNIK.TabIndex = 4
        Me.chkNIK.Text = "NIK"
        Me.chkNIK.UseVisualStyleBackColor = True
        Me.chkNIK.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(205, 386)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(117, 20)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(205, 417)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(117, 20)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.Visible = False
        '
        'obj_Department_id
        '
        Me.obj_Department_id.Location = New System.Drawing.Point(109, 7)
        Me.obj_Department_id.Name = "obj_Department_id"
        Me.obj_Department_id.Size = New System.Drawing.Size(177, 21)
        Me.obj_Department_id.TabIndex = 19
        '
        'lbl_Department_id
        '
        Me.lbl_Department_id.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Department_id.Name = "lbl_Department_id"
        Me.lbl_Department_id.Size = New System.Drawing.Size(72, 19)
        Me.lbl_Department_id.TabIndex = 18
        Me.lbl_Department_id.Text = "Department"
        Me.lbl_Department_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Unit_id
        '
        Me.obj_Unit_id.Location = New System.Drawing.Point(379, 7)
        Me.obj_Unit_id.Name = "obj_Unit_id"
        Me.obj_Unit_id.Size = New System.Drawing.Size(177, 21)
        Me.obj_Unit_id.TabIndex = 20
        '
        'lbl_Unit_id
        '
        Me.lbl_Unit_id.Location = New System.Drawing.Point(319, 7)
        Me.lbl_Unit_id.Name = "lbl_Unit_id"
        Me.lbl_Unit_id.Size = New System.Drawing.Size(54, 19)
        Me.lbl_Unit_id.TabIndex = 17
        Me.lbl_Unit_id.Text = "Unit"
        Me.lbl_Unit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dlgSelect_EmployeeShift
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(769, 477)
        Me.Controls.Add(Me.obj_Department_id)
        Me.Controls.Add(Me.lbl_Department_id)
        Me.Controls.Add(Me.obj_Unit_id)
        Me.Controls.Add(Me.lbl_Unit_id)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.chkNIK)
        Me.Controls.Add(Me.chkName)
        Me.Controls.Add(Me.btn_load)
        Me.Controls.Add(Me.DgvEmployee)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSelect_EmployeeShift"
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
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents obj_Department_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Department_id As System.Windows.Forms.Label
    Friend WithEvents obj_Unit_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Unit_id As System.Windows.Forms.Label

End Class
