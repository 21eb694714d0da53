<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgRequirement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgRequirement))
        Me.btnclose = New System.Windows.Forms.Button
        Me.btncancel = New System.Windows.Forms.Button
        Me.DgvMstProject = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.DgvMstProject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(774, 364)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(77, 23)
        Me.btnclose.TabIndex = 45
        Me.btnclose.Text = "Ok"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(691, 364)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(77, 23)
        Me.btncancel.TabIndex = 46
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'DgvMstProject
        '
        Me.DgvMstProject.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DgvMstProject.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.DgvMstProject.ColumnInfo = "6,0,0,0,0,85,Columns:0{Width:54;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.DgvMstProject.Cursor = System.Windows.Forms.Cursors.Default
        Me.DgvMstProject.Location = New System.Drawing.Point(-1, 0)
        Me.DgvMstProject.Name = "DgvMstProject"
        Me.DgvMstProject.Rows.Count = 6
        Me.DgvMstProject.Rows.DefaultSize = 17
        Me.DgvMstProject.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.DgvMstProject.Size = New System.Drawing.Size(852, 361)
        Me.DgvMstProject.StyleInfo = resources.GetString("DgvMstProject.StyleInfo")
        Me.DgvMstProject.TabIndex = 47
        '
        'dlgRequirement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 388)
        Me.ControlBox = False
        Me.Controls.Add(Me.DgvMstProject)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "dlgRequirement"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Requirement"
        CType(Me.DgvMstProject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents DgvMstProject As C1.Win.C1FlexGrid.C1FlexGrid
End Class
