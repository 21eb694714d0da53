<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstUserProgram
    Inherits SELTETOR.uiBase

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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.fTabMain = New FlatTabControl.FlatTabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMain = New System.Windows.Forms.DataGridView
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ftabDetil = New FlatTabControl.FlatTabControl
        Me.tabProgram = New System.Windows.Forms.TabPage
        Me.DgvUserProgram = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboGroup = New System.Windows.Forms.ComboBox
        Me.chkDisabled = New System.Windows.Forms.CheckBox
        Me.txtFullname = New System.Windows.Forms.TextBox
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.fTabMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.ftabDetil.SuspendLayout()
        Me.tabProgram.SuspendLayout()
        CType(Me.DgvUserProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fTabMain
        '
        Me.fTabMain.Controls.Add(Me.TabPage1)
        Me.fTabMain.Controls.Add(Me.TabPage2)
        Me.fTabMain.Location = New System.Drawing.Point(3, 28)
        Me.fTabMain.myBackColor = System.Drawing.Color.White
        Me.fTabMain.Name = "fTabMain"
        Me.fTabMain.SelectedIndex = 0
        Me.fTabMain.Size = New System.Drawing.Size(747, 517)
        Me.fTabMain.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PnlDfMain)
        Me.TabPage1.Controls.Add(Me.PnlDfSearch)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(739, 488)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Daftar"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvMain)
        Me.PnlDfMain.Location = New System.Drawing.Point(101, 185)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(470, 167)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMain
        '
        Me.DgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMain.Location = New System.Drawing.Point(0, 0)
        Me.DgvMain.Name = "DgvMain"
        Me.DgvMain.Size = New System.Drawing.Size(470, 167)
        Me.DgvMain.TabIndex = 0
        '
        'PnlDfSearch
        '
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 136)
        Me.PnlDfSearch.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.ftabDetil)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(739, 488)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "User"
        '
        'ftabDetil
        '
        Me.ftabDetil.Controls.Add(Me.tabProgram)
        Me.ftabDetil.Location = New System.Drawing.Point(3, 124)
        Me.ftabDetil.myBackColor = System.Drawing.Color.White
        Me.ftabDetil.Name = "ftabDetil"
        Me.ftabDetil.SelectedIndex = 0
        Me.ftabDetil.Size = New System.Drawing.Size(733, 361)
        Me.ftabDetil.TabIndex = 1
        '
        'tabProgram
        '
        Me.tabProgram.BackColor = System.Drawing.Color.LemonChiffon
        Me.tabProgram.Controls.Add(Me.DgvUserProgram)
        Me.tabProgram.Location = New System.Drawing.Point(4, 25)
        Me.tabProgram.Name = "tabProgram"
        Me.tabProgram.Padding = New System.Windows.Forms.Padding(3)
        Me.tabProgram.Size = New System.Drawing.Size(725, 332)
        Me.tabProgram.TabIndex = 0
        Me.tabProgram.Text = "Programs"
        '
        'DgvUserProgram
        '
        Me.DgvUserProgram.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvUserProgram.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvUserProgram.Location = New System.Drawing.Point(3, 3)
        Me.DgvUserProgram.Name = "DgvUserProgram"
        Me.DgvUserProgram.Size = New System.Drawing.Size(672, 180)
        Me.DgvUserProgram.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboGroup)
        Me.Panel1.Controls.Add(Me.chkDisabled)
        Me.Panel1.Controls.Add(Me.txtFullname)
        Me.Panel1.Controls.Add(Me.txtUsername)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(733, 115)
        Me.Panel1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Group"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Fullname"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Username"
        '
        'cboGroup
        '
        Me.cboGroup.FormattingEnabled = True
        Me.cboGroup.Location = New System.Drawing.Point(135, 72)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(302, 21)
        Me.cboGroup.TabIndex = 4
        '
        'chkDisabled
        '
        Me.chkDisabled.AutoSize = True
        Me.chkDisabled.Location = New System.Drawing.Point(435, 22)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.Size = New System.Drawing.Size(67, 17)
        Me.chkDisabled.TabIndex = 3
        Me.chkDisabled.Text = "Disabled"
        Me.chkDisabled.UseVisualStyleBackColor = True
        '
        'txtFullname
        '
        Me.txtFullname.Location = New System.Drawing.Point(135, 46)
        Me.txtFullname.Name = "txtFullname"
        Me.txtFullname.ReadOnly = True
        Me.txtFullname.Size = New System.Drawing.Size(367, 20)
        Me.txtFullname.TabIndex = 1
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(135, 20)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.ReadOnly = True
        Me.txtUsername.Size = New System.Drawing.Size(140, 20)
        Me.txtUsername.TabIndex = 0
        '
        'uiMstUserProgram
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fTabMain)
        Me.Name = "uiMstUserProgram"
        Me.Controls.SetChildIndex(Me.fTabMain, 0)
        Me.fTabMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.ftabDetil.ResumeLayout(False)
        Me.tabProgram.ResumeLayout(False)
        CType(Me.DgvUserProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fTabMain As FlatTabControl.FlatTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PnlDfSearch As System.Windows.Forms.Panel
    Friend WithEvents PnlDfMain As System.Windows.Forms.Panel
    Friend WithEvents DgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents chkDisabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtFullname As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ftabDetil As FlatTabControl.FlatTabControl
    Friend WithEvents tabProgram As System.Windows.Forms.TabPage
    Friend WithEvents DgvUserProgram As System.Windows.Forms.DataGridView

End Class
