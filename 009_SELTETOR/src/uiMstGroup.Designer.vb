<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstGroup

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region " Components Designer Generated Code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents fTabMain As FlatTabControl.FlatTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PnlDfMain As System.Windows.Forms.Panel
    Friend WithEvents DgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents PnlDfSearch As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ftabDetil As FlatTabControl.FlatTabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DgvGroupUser As System.Windows.Forms.DataGridView
    Friend WithEvents DgvGroupProgram As System.Windows.Forms.DataGridView
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents chkDisabled As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fTabMain = New FlatTabControl.FlatTabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMain = New System.Windows.Forms.DataGridView
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ftabDetil = New FlatTabControl.FlatTabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.DgvGroupUser = New System.Windows.Forms.DataGridView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.DgvGroupProgram = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkDisabled = New System.Windows.Forms.CheckBox
        Me.txtDescr = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.fTabMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.ftabDetil.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DgvGroupUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.DgvGroupProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fTabMain
        '
        Me.fTabMain.Controls.Add(Me.TabPage1)
        Me.fTabMain.Controls.Add(Me.TabPage2)
        Me.fTabMain.Location = New System.Drawing.Point(3, 29)
        Me.fTabMain.myBackColor = System.Drawing.Color.White
        Me.fTabMain.Name = "fTabMain"
        Me.fTabMain.SelectedIndex = 0
        Me.fTabMain.Size = New System.Drawing.Size(747, 517)
        Me.fTabMain.TabIndex = 2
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
        Me.TabPage2.Text = "Group"
        '
        'ftabDetil
        '
        Me.ftabDetil.Controls.Add(Me.TabPage3)
        Me.ftabDetil.Controls.Add(Me.TabPage4)
        Me.ftabDetil.Location = New System.Drawing.Point(6, 153)
        Me.ftabDetil.myBackColor = System.Drawing.Color.White
        Me.ftabDetil.Name = "ftabDetil"
        Me.ftabDetil.SelectedIndex = 0
        Me.ftabDetil.Size = New System.Drawing.Size(727, 329)
        Me.ftabDetil.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.DgvGroupUser)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(719, 300)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "User"
        '
        'DgvGroupUser
        '
        Me.DgvGroupUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvGroupUser.Location = New System.Drawing.Point(73, 41)
        Me.DgvGroupUser.Name = "DgvGroupUser"
        Me.DgvGroupUser.Size = New System.Drawing.Size(240, 150)
        Me.DgvGroupUser.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightYellow
        Me.TabPage4.Controls.Add(Me.DgvGroupProgram)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(719, 300)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Program"
        '
        'DgvGroupProgram
        '
        Me.DgvGroupProgram.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvGroupProgram.Location = New System.Drawing.Point(58, 47)
        Me.DgvGroupProgram.Name = "DgvGroupProgram"
        Me.DgvGroupProgram.Size = New System.Drawing.Size(240, 150)
        Me.DgvGroupProgram.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chkDisabled)
        Me.Panel1.Controls.Add(Me.txtDescr)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.txtID)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(733, 144)
        Me.Panel1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "&Descr"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Group &Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&ID"
        '
        'chkDisabled
        '
        Me.chkDisabled.AutoSize = True
        Me.chkDisabled.Location = New System.Drawing.Point(447, 22)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.Size = New System.Drawing.Size(67, 17)
        Me.chkDisabled.TabIndex = 6
        Me.chkDisabled.Text = "Disabled"
        Me.chkDisabled.UseVisualStyleBackColor = True
        '
        'txtDescr
        '
        Me.txtDescr.BackColor = System.Drawing.SystemColors.Info
        Me.txtDescr.Location = New System.Drawing.Point(94, 72)
        Me.txtDescr.Multiline = True
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(420, 53)
        Me.txtDescr.TabIndex = 5
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(94, 46)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(420, 20)
        Me.txtName.TabIndex = 3
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(94, 20)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(77, 20)
        Me.txtID.TabIndex = 1
        '
        'uiMstGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fTabMain)
        Me.Name = "uiGroup"
        Me.Controls.SetChildIndex(Me.fTabMain, 0)
        Me.fTabMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.ftabDetil.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DgvGroupUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DgvGroupProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
