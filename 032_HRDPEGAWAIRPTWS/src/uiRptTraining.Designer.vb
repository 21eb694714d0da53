<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiRptTraining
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.obj_bulan = New System.Windows.Forms.DateTimePicker
        Me.obj_tahun = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Bulan"
        '
        'obj_bulan
        '
        Me.obj_bulan.CustomFormat = "MMMM"
        Me.obj_bulan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_bulan.Location = New System.Drawing.Point(96, 71)
        Me.obj_bulan.Name = "obj_bulan"
        Me.obj_bulan.ShowUpDown = True
        Me.obj_bulan.Size = New System.Drawing.Size(106, 20)
        Me.obj_bulan.TabIndex = 39
        Me.obj_bulan.Value = New Date(2011, 12, 15, 0, 0, 0, 0)
        '
        'obj_tahun
        '
        Me.obj_tahun.CustomFormat = "yyyy"
        Me.obj_tahun.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_tahun.Location = New System.Drawing.Point(96, 97)
        Me.obj_tahun.Name = "obj_tahun"
        Me.obj_tahun.ShowUpDown = True
        Me.obj_tahun.Size = New System.Drawing.Size(57, 20)
        Me.obj_tahun.TabIndex = 42
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(39, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Tahun"
        '
        'uiRptTraining
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.obj_bulan)
        Me.Controls.Add(Me.obj_tahun)
        Me.Controls.Add(Me.Label2)
        Me.Name = "uiRptTraining"
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.obj_tahun, 0)
        Me.Controls.SetChildIndex(Me.obj_bulan, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents obj_bulan As System.Windows.Forms.DateTimePicker
    Friend WithEvents obj_tahun As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
