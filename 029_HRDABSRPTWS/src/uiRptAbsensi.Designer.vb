<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiRptAbsensi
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
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'obj_dateto
        '
        Me.obj_dateto.CustomFormat = "dd/MM/yyyy"
        Me.obj_dateto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_dateto.Location = New System.Drawing.Point(96, 111)
        Me.obj_dateto.Name = "obj_dateto"
        Me.obj_dateto.Size = New System.Drawing.Size(121, 20)
        Me.obj_dateto.TabIndex = 34
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Date To"
        '
        'obj_datefrom
        '
        Me.obj_datefrom.CustomFormat = "dd/MM/yyyy"
        Me.obj_datefrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.obj_datefrom.Location = New System.Drawing.Point(96, 79)
        Me.obj_datefrom.Name = "obj_datefrom"
        Me.obj_datefrom.Size = New System.Drawing.Size(121, 20)
        Me.obj_datefrom.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Date From"
        '
        'uiRptAbsensi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.obj_dateto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.obj_datefrom)
        Me.Controls.Add(Me.Label1)
        Me.Name = "uiRptAbsensi"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.obj_datefrom, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.obj_dateto, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents obj_dateto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents obj_datefrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
