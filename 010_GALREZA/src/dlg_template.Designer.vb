<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_template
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_template))
        Me.btnclose = New System.Windows.Forms.Button
        Me.btncancel = New System.Windows.Forms.Button
        Me.DgvMstProject = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.btnLoad = New System.Windows.Forms.Button
        Me.Dgv = New System.Windows.Forms.DataGridView
        CType(Me.DgvMstProject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.Location = New System.Drawing.Point(584, 507)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(90, 23)
        Me.btnclose.TabIndex = 45
        Me.btnclose.Text = "Add Template"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncancel.Location = New System.Drawing.Point(485, 507)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(93, 23)
        Me.btncancel.TabIndex = 46
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'DgvMstProject
        '
        Me.DgvMstProject.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DgvMstProject.ColumnInfo = "6,0,0,0,0,85,Columns:0{Width:54;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.DgvMstProject.Cursor = System.Windows.Forms.Cursors.Default
        Me.DgvMstProject.Location = New System.Drawing.Point(3, 171)
        Me.DgvMstProject.Name = "DgvMstProject"
        Me.DgvMstProject.Rows.Count = 1
        Me.DgvMstProject.Rows.DefaultSize = 17
        Me.DgvMstProject.Size = New System.Drawing.Size(671, 330)
        Me.DgvMstProject.StyleInfo = resources.GetString("DgvMstProject.StyleInfo")
        Me.DgvMstProject.TabIndex = 47
        '
        'btnLoad
        '
        Me.btnLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoad.Location = New System.Drawing.Point(597, 142)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(77, 23)
        Me.btnLoad.TabIndex = 48
        Me.btnLoad.Text = "Load"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'Dgv
        '
        Me.Dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv.Location = New System.Drawing.Point(3, 6)
        Me.Dgv.Name = "Dgv"
        Me.Dgv.Size = New System.Drawing.Size(663, 130)
        Me.Dgv.TabIndex = 49
        '
        'dlg_template
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(678, 533)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dgv)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.DgvMstProject)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "dlg_template"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Restore Template"
        CType(Me.DgvMstProject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents DgvMstProject As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents Dgv As System.Windows.Forms.DataGridView
End Class
