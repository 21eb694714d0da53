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
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkCheckdetil = New System.Windows.Forms.LinkLabel
        Me.LinkCleardetil = New System.Windows.Forms.LinkLabel
        Me.cboSearchCompany = New System.Windows.Forms.ComboBox
        Me.txtdept_id = New System.Windows.Forms.TextBox
        Me.txtdept_name = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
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
        Me.DgvEmployee.Location = New System.Drawing.Point(12, 81)
        Me.DgvEmployee.Name = "DgvEmployee"
        Me.DgvEmployee.Size = New System.Drawing.Size(742, 299)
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
        Me.chkName.Location = New System.Drawing.Point(119, 12)
        Me.chkName.Name = "chkName"
        Me.chkName.Size = New System.Drawing.Size(103, 17)
        Me.chkName.TabIndex = 3
        Me.chkName.Text = "Employee Name"
        Me.chkName.UseVisualStyleBackColor = True
        '
        'chkNIK
        '
        Me.chkNIK.AutoSize = True
        Me.chkNIK.Location = New System.Drawing.Point(119, 44)
        Me.chkNIK.Name = "chkNIK"
        Me.chkNIK.Size = New System.Drawing.Size(44, 17)
        Me.chkNIK.TabIndex = 4
        Me.chkNIK.Text = "NIK"
        Me.chkNIK.UseVisualStyleBackColor = True
        '
        'txtEmloyeeName
        '
        Me.txtEmloyeeName.Location = New System.Drawing.Point(226, 10)
        Me.txtEmloyeeName.Name = "txtEmloyeeName"
        Me.txtEmloyeeName.Size = New System.Drawing.Size(117, 20)
        Me.txtEmloyeeName.TabIndex = 5
        '
        'txtEmloyeeNIK
        '
        Me.txtEmloyeeNIK.Location = New System.Drawing.Point(226, 41)
        Me.txtEmloyeeNIK.Name = "txtEmloyeeNIK"
        Me.txtEmloyeeNIK.Size = New System.Drawing.Size(117, 20)
        Me.txtEmloyeeNIK.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(365, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Dept Name"
        '
        'LinkCheckdetil
        '
        Me.LinkCheckdetil.AutoSize = True
        Me.LinkCheckdetil.Location = New System.Drawing.Point(11, 391)
        Me.LinkCheckdetil.Name = "LinkCheckdetil"
        Me.LinkCheckdetil.Size = New System.Drawing.Size(52, 13)
        Me.LinkCheckdetil.TabIndex = 62
        Me.LinkCheckdetil.TabStop = True
        Me.LinkCheckdetil.Text = "Check All"
        '
        'LinkCleardetil
        '
        Me.LinkCleardetil.AutoSize = True
        Me.LinkCleardetil.Location = New System.Drawing.Point(77, 391)
        Me.LinkCleardetil.Name = "LinkCleardetil"
        Me.LinkCleardetil.Size = New System.Drawing.Size(77, 13)
        Me.LinkCleardetil.TabIndex = 61
        Me.LinkCleardetil.TabStop = True
        Me.LinkCleardetil.Text = "Clear Checked"
        '
        'cboSearchCompany
        '
        Me.cboSearchCompany.FormattingEnabled = True
        Me.cboSearchCompany.Location = New System.Drawing.Point(462, 38)
        Me.cboSearchCompany.Name = "cboSearchCompany"
        Me.cboSearchCompany.Size = New System.Drawing.Size(121, 21)
        Me.cboSearchCompany.TabIndex = 63
        Me.cboSearchCompany.Visible = False
        '
        'txtdept_id
        '
        Me.txtdept_id.Enabled = False
        Me.txtdept_id.Location = New System.Drawing.Point(462, 12)
        Me.txtdept_id.Name = "txtdept_id"
        Me.txtdept_id.Size = New System.Drawing.Size(165, 20)
        Me.txtdept_id.TabIndex = 7
        '
        'txtdept_name
        '
        Me.txtdept_name.Enabled = False
        Me.txtdept_name.Location = New System.Drawing.Point(462, 38)
        Me.txtdept_name.Name = "txtdept_name"
        Me.txtdept_name.Size = New System.Drawing.Size(165, 20)
        Me.txtdept_name.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(360, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Dept ID"
        '
        'dlgSelect_Employee
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(769, 438)
        Me.Controls.Add(Me.cboSearchCompany)
        Me.Controls.Add(Me.LinkCheckdetil)
        Me.Controls.Add(Me.LinkCleardetil)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtdept_id)
        Me.Controls.Add(Me.txtdept_name)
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkCheckdetil As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkCleardetil As System.Windows.Forms.LinkLabel
    Friend WithEvents cboSearchCompany As System.Windows.Forms.ComboBox
    Friend WithEvents txtdept_id As System.Windows.Forms.TextBox
    Friend WithEvents txtdept_name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
