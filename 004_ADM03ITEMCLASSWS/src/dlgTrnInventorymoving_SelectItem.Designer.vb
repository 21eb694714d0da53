<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTrnInventorymoving_SelectItem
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
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.obj_iteminventorytype_id = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.obj_iteminventorygroup_id = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.obj_iteminventorysubgroup_id = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.obj_iteminventory_id = New System.Windows.Forms.ComboBox
        Me.obj_iteminventorysubtype_id = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(180, 174)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(59, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(99, 174)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(59, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(49, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Type "
        '
        'obj_iteminventorytype_id
        '
        Me.obj_iteminventorytype_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_iteminventorytype_id.Location = New System.Drawing.Point(100, 19)
        Me.obj_iteminventorytype_id.Name = "obj_iteminventorytype_id"
        Me.obj_iteminventorytype_id.ReadOnly = True
        Me.obj_iteminventorytype_id.Size = New System.Drawing.Size(67, 20)
        Me.obj_iteminventorytype_id.TabIndex = 96
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "Sub Type "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "Group"
        '
        'obj_iteminventorygroup_id
        '
        Me.obj_iteminventorygroup_id.BackColor = System.Drawing.Color.White
        Me.obj_iteminventorygroup_id.FormattingEnabled = True
        Me.obj_iteminventorygroup_id.Location = New System.Drawing.Point(100, 72)
        Me.obj_iteminventorygroup_id.Name = "obj_iteminventorygroup_id"
        Me.obj_iteminventorygroup_id.Size = New System.Drawing.Size(163, 21)
        Me.obj_iteminventorygroup_id.TabIndex = 109
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 112
        Me.Label4.Text = "Sub Group"
        '
        'obj_iteminventorysubgroup_id
        '
        Me.obj_iteminventorysubgroup_id.BackColor = System.Drawing.Color.White
        Me.obj_iteminventorysubgroup_id.FormattingEnabled = True
        Me.obj_iteminventorysubgroup_id.Location = New System.Drawing.Point(100, 99)
        Me.obj_iteminventorysubgroup_id.Name = "obj_iteminventorysubgroup_id"
        Me.obj_iteminventorysubgroup_id.Size = New System.Drawing.Size(163, 21)
        Me.obj_iteminventorysubgroup_id.TabIndex = 111
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(48, 129)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 122
        Me.Label9.Text = "Item"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_iteminventory_id
        '
        Me.obj_iteminventory_id.BackColor = System.Drawing.Color.White
        Me.obj_iteminventory_id.FormattingEnabled = True
        Me.obj_iteminventory_id.Location = New System.Drawing.Point(100, 126)
        Me.obj_iteminventory_id.Name = "obj_iteminventory_id"
        Me.obj_iteminventory_id.Size = New System.Drawing.Size(163, 21)
        Me.obj_iteminventory_id.TabIndex = 121
        '
        'obj_iteminventorysubtype_id
        '
        Me.obj_iteminventorysubtype_id.BackColor = System.Drawing.Color.White
        Me.obj_iteminventorysubtype_id.FormattingEnabled = True
        Me.obj_iteminventorysubtype_id.Location = New System.Drawing.Point(100, 45)
        Me.obj_iteminventorysubtype_id.Name = "obj_iteminventorysubtype_id"
        Me.obj_iteminventorysubtype_id.Size = New System.Drawing.Size(163, 21)
        Me.obj_iteminventorysubtype_id.TabIndex = 123
        '
        'dlgTrnInventorymoving_SelectItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(297, 219)
        Me.ControlBox = False
        Me.Controls.Add(Me.obj_iteminventorysubtype_id)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.obj_iteminventory_id)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.obj_iteminventorysubgroup_id)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.obj_iteminventorygroup_id)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.obj_iteminventorytype_id)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Name = mUiName
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Inventory"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents obj_iteminventorytype_id As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents obj_iteminventorygroup_id As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents obj_iteminventorysubgroup_id As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents obj_iteminventory_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_iteminventorysubtype_id As System.Windows.Forms.ComboBox

End Class
