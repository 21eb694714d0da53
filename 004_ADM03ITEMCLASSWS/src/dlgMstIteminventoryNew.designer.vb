<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMstIteminventoryNew
    Inherits ADM03ITEMCLASSWS.dlgBase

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
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.obj_Iteminventorytype_id = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DgvMstIteminventorysubgroup = New System.Windows.Forms.DataGridView
        Me.btnLoad = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.obj_Iteminventorysubtype_id = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.obj_Iteminventorygroup_id = New System.Windows.Forms.ComboBox
        Me.obj_Channel_id = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DgvMstIteminventorysubgroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(145, 342)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Location = New System.Drawing.Point(3, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(76, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'obj_Iteminventorytype_id
        '
        Me.obj_Iteminventorytype_id.Enabled = False
        Me.obj_Iteminventorytype_id.FormattingEnabled = True
        Me.obj_Iteminventorytype_id.Location = New System.Drawing.Point(87, 32)
        Me.obj_Iteminventorytype_id.Name = "obj_Iteminventorytype_id"
        Me.obj_Iteminventorytype_id.Size = New System.Drawing.Size(225, 21)
        Me.obj_Iteminventorytype_id.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Type"
        '
        'DgvMstIteminventorysubgroup
        '
        Me.DgvMstIteminventorysubgroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstIteminventorysubgroup.Location = New System.Drawing.Point(12, 117)
        Me.DgvMstIteminventorysubgroup.Name = "DgvMstIteminventorysubgroup"
        Me.DgvMstIteminventorysubgroup.Size = New System.Drawing.Size(411, 219)
        Me.DgvMstIteminventorysubgroup.TabIndex = 49
        '
        'btnLoad
        '
        Me.btnLoad.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLoad.Location = New System.Drawing.Point(356, 22)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(67, 23)
        Me.btnLoad.TabIndex = 50
        Me.btnLoad.Text = "Load"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "SubType"
        '
        'obj_Iteminventorysubtype_id
        '
        Me.obj_Iteminventorysubtype_id.FormattingEnabled = True
        Me.obj_Iteminventorysubtype_id.Location = New System.Drawing.Point(87, 59)
        Me.obj_Iteminventorysubtype_id.Name = "obj_Iteminventorysubtype_id"
        Me.obj_Iteminventorysubtype_id.Size = New System.Drawing.Size(225, 21)
        Me.obj_Iteminventorysubtype_id.TabIndex = 51
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(35, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Group"
        '
        'obj_Iteminventorygroup_id
        '
        Me.obj_Iteminventorygroup_id.FormattingEnabled = True
        Me.obj_Iteminventorygroup_id.Location = New System.Drawing.Point(87, 86)
        Me.obj_Iteminventorygroup_id.Name = "obj_Iteminventorygroup_id"
        Me.obj_Iteminventorygroup_id.Size = New System.Drawing.Size(225, 21)
        Me.obj_Iteminventorygroup_id.TabIndex = 53
        '
        'obj_Channel_id
        '
        Me.obj_Channel_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Channel_id.Location = New System.Drawing.Point(87, 6)
        Me.obj_Channel_id.Name = "obj_Channel_id"
        Me.obj_Channel_id.ReadOnly = True
        Me.obj_Channel_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Channel_id.TabIndex = 55
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Channel"
        '
        'dlgMstIteminventoryNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 382)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.obj_Channel_id)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.obj_Iteminventorygroup_id)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.obj_Iteminventorysubtype_id)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.DgvMstIteminventorysubgroup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.obj_Iteminventorytype_id)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgMstIteminventoryNew"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlgIteminventorytype_Select"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DgvMstIteminventorysubgroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents obj_Iteminventorytype_id As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DgvMstIteminventorysubgroup As System.Windows.Forms.DataGridView
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorysubtype_id As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents obj_Iteminventorygroup_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Channel_id As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
