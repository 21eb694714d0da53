<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiRptRekapOfficeComplete
    Inherits HRDSLIPRPTWS.uiRptBase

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
        Me.obj_bulan = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.obj_tahun = New System.Windows.Forms.ComboBox
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'obj_bulan
        '
        Me.obj_bulan.FormattingEnabled = True
        Me.obj_bulan.Location = New System.Drawing.Point(143, 81)
        Me.obj_bulan.Name = "obj_bulan"
        Me.obj_bulan.Size = New System.Drawing.Size(87, 21)
        Me.obj_bulan.TabIndex = 58
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(93, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Periode"
        '
        'obj_tahun
        '
        Me.obj_tahun.FormattingEnabled = True
        Me.obj_tahun.Location = New System.Drawing.Point(234, 81)
        Me.obj_tahun.Name = "obj_tahun"
        Me.obj_tahun.Size = New System.Drawing.Size(66, 21)
        Me.obj_tahun.TabIndex = 59
        '
        'uiRptRekapOfficeComplete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.obj_bulan)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.obj_tahun)
        Me.Name = "uiRptRekapOfficeComplete"
        Me.Controls.SetChildIndex(Me.obj_tahun, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.obj_bulan, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents obj_bulan As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents obj_tahun As System.Windows.Forms.ComboBox
End Class
