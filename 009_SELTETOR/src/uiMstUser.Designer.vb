<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstUser
    Inherits uiBase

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.fTabMain = New FlatTabControl.FlatTabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMain = New System.Windows.Forms.DataGridView
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ftabDetil = New FlatTabControl.FlatTabControl
        Me.tabGroup = New System.Windows.Forms.TabPage
        Me.DgvUserGroup = New System.Windows.Forms.DataGridView
        Me.tabRegion = New System.Windows.Forms.TabPage
        Me.DgvUserRegion = New System.Windows.Forms.DataGridView
        Me.tabBranch = New System.Windows.Forms.TabPage
        Me.DgvUserBranch = New System.Windows.Forms.DataGridView
        Me.tabStrukturunit = New System.Windows.Forms.TabPage
        Me.DgvUserStrukturunit = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.objStrukturunit_id = New System.Windows.Forms.ComboBox
        Me.lblBranch_id = New System.Windows.Forms.Label
        Me.objBranch_id = New System.Windows.Forms.ComboBox
        Me.lblRegion_id = New System.Windows.Forms.Label
        Me.objRegion_id = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkChange = New System.Windows.Forms.CheckBox
        Me.chkBrowse = New System.Windows.Forms.CheckBox
        Me.cboChannel = New System.Windows.Forms.ComboBox
        Me.chkDisabled = New System.Windows.Forms.CheckBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtFullname = New System.Windows.Forms.TextBox
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.fTabMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.ftabDetil.SuspendLayout()
        Me.tabGroup.SuspendLayout()
        CType(Me.DgvUserGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRegion.SuspendLayout()
        CType(Me.DgvUserRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBranch.SuspendLayout()
        CType(Me.DgvUserBranch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStrukturunit.SuspendLayout()
        CType(Me.DgvUserStrukturunit, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabPage2.Text = mUiName
        '
        'ftabDetil
        '
        Me.ftabDetil.Controls.Add(Me.tabGroup)
        Me.ftabDetil.Controls.Add(Me.tabRegion)
        Me.ftabDetil.Controls.Add(Me.tabBranch)
        Me.ftabDetil.Controls.Add(Me.tabStrukturunit)
        Me.ftabDetil.Location = New System.Drawing.Point(3, 163)
        Me.ftabDetil.myBackColor = System.Drawing.Color.White
        Me.ftabDetil.Name = "ftabDetil"
        Me.ftabDetil.SelectedIndex = 0
        Me.ftabDetil.Size = New System.Drawing.Size(733, 322)
        Me.ftabDetil.TabIndex = 1
        '
        'tabGroup
        '
        Me.tabGroup.BackColor = System.Drawing.Color.White
        Me.tabGroup.Controls.Add(Me.DgvUserGroup)
        Me.tabGroup.Location = New System.Drawing.Point(4, 25)
        Me.tabGroup.Name = "tabGroup"
        Me.tabGroup.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGroup.Size = New System.Drawing.Size(725, 293)
        Me.tabGroup.TabIndex = 0
        Me.tabGroup.Text = "Groups"
        '
        'DgvUserGroup
        '
        Me.DgvUserGroup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvUserGroup.DefaultCellStyle = DataGridViewCellStyle1
        Me.DgvUserGroup.Location = New System.Drawing.Point(3, 3)
        Me.DgvUserGroup.Name = "DgvUserGroup"
        Me.DgvUserGroup.Size = New System.Drawing.Size(672, 180)
        Me.DgvUserGroup.TabIndex = 0
        '
        'tabRegion
        '
        Me.tabRegion.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tabRegion.Controls.Add(Me.DgvUserRegion)
        Me.tabRegion.Location = New System.Drawing.Point(4, 25)
        Me.tabRegion.Name = "tabRegion"
        Me.tabRegion.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRegion.Size = New System.Drawing.Size(725, 293)
        Me.tabRegion.TabIndex = 1
        Me.tabRegion.Text = "Region"
        '
        'DgvUserRegion
        '
        Me.DgvUserRegion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvUserRegion.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvUserRegion.Location = New System.Drawing.Point(3, 3)
        Me.DgvUserRegion.Name = "DgvUserRegion"
        Me.DgvUserRegion.Size = New System.Drawing.Size(672, 180)
        Me.DgvUserRegion.TabIndex = 1
        '
        'tabBranch
        '
        Me.tabBranch.BackColor = System.Drawing.Color.Honeydew
        Me.tabBranch.Controls.Add(Me.DgvUserBranch)
        Me.tabBranch.Location = New System.Drawing.Point(4, 25)
        Me.tabBranch.Name = "tabBranch"
        Me.tabBranch.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBranch.Size = New System.Drawing.Size(725, 293)
        Me.tabBranch.TabIndex = 2
        Me.tabBranch.Text = "Branch"
        '
        'DgvUserBranch
        '
        Me.DgvUserBranch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvUserBranch.DefaultCellStyle = DataGridViewCellStyle3
        Me.DgvUserBranch.Location = New System.Drawing.Point(3, 3)
        Me.DgvUserBranch.Name = "DgvUserBranch"
        Me.DgvUserBranch.Size = New System.Drawing.Size(672, 180)
        Me.DgvUserBranch.TabIndex = 1
        '
        'tabStrukturunit
        '
        Me.tabStrukturunit.BackColor = System.Drawing.Color.MistyRose
        Me.tabStrukturunit.Controls.Add(Me.DgvUserStrukturunit)
        Me.tabStrukturunit.Location = New System.Drawing.Point(4, 25)
        Me.tabStrukturunit.Name = "tabStrukturunit"
        Me.tabStrukturunit.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStrukturunit.Size = New System.Drawing.Size(725, 293)
        Me.tabStrukturunit.TabIndex = 3
        Me.tabStrukturunit.Text = "Strukturunit"
        '
        'DgvUserStrukturunit
        '
        Me.DgvUserStrukturunit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvUserStrukturunit.DefaultCellStyle = DataGridViewCellStyle4
        Me.DgvUserStrukturunit.Location = New System.Drawing.Point(3, 3)
        Me.DgvUserStrukturunit.Name = "DgvUserStrukturunit"
        Me.DgvUserStrukturunit.Size = New System.Drawing.Size(672, 180)
        Me.DgvUserStrukturunit.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.objStrukturunit_id)
        Me.Panel1.Controls.Add(Me.lblBranch_id)
        Me.Panel1.Controls.Add(Me.objBranch_id)
        Me.Panel1.Controls.Add(Me.lblRegion_id)
        Me.Panel1.Controls.Add(Me.objRegion_id)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chkChange)
        Me.Panel1.Controls.Add(Me.chkBrowse)
        Me.Panel1.Controls.Add(Me.cboChannel)
        Me.Panel1.Controls.Add(Me.chkDisabled)
        Me.Panel1.Controls.Add(Me.txtPassword)
        Me.Panel1.Controls.Add(Me.txtFullname)
        Me.Panel1.Controls.Add(Me.txtUsername)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(733, 154)
        Me.Panel1.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(400, 71)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(79, 20)
        Me.TextBox1.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(504, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Strukturunit"
        '
        'objStrukturunit_id
        '
        Me.objStrukturunit_id.FormattingEnabled = True
        Me.objStrukturunit_id.Location = New System.Drawing.Point(584, 98)
        Me.objStrukturunit_id.Name = "objStrukturunit_id"
        Me.objStrukturunit_id.Size = New System.Drawing.Size(121, 21)
        Me.objStrukturunit_id.TabIndex = 15
        '
        'lblBranch_id
        '
        Me.lblBranch_id.AutoSize = True
        Me.lblBranch_id.Location = New System.Drawing.Point(524, 74)
        Me.lblBranch_id.Name = "lblBranch_id"
        Me.lblBranch_id.Size = New System.Drawing.Size(41, 13)
        Me.lblBranch_id.TabIndex = 14
        Me.lblBranch_id.Text = "Branch"
        '
        'objBranch_id
        '
        Me.objBranch_id.FormattingEnabled = True
        Me.objBranch_id.Location = New System.Drawing.Point(584, 71)
        Me.objBranch_id.Name = "objBranch_id"
        Me.objBranch_id.Size = New System.Drawing.Size(121, 21)
        Me.objBranch_id.TabIndex = 13
        '
        'lblRegion_id
        '
        Me.lblRegion_id.AutoSize = True
        Me.lblRegion_id.Location = New System.Drawing.Point(524, 47)
        Me.lblRegion_id.Name = "lblRegion_id"
        Me.lblRegion_id.Size = New System.Drawing.Size(41, 13)
        Me.lblRegion_id.TabIndex = 12
        Me.lblRegion_id.Text = "Region"
        '
        'objRegion_id
        '
        Me.objRegion_id.FormattingEnabled = True
        Me.objRegion_id.Location = New System.Drawing.Point(584, 44)
        Me.objRegion_id.Name = "objRegion_id"
        Me.objRegion_id.Size = New System.Drawing.Size(121, 21)
        Me.objRegion_id.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Channel"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Chipper Password"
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
        'chkChange
        '
        Me.chkChange.AutoSize = True
        Me.chkChange.Location = New System.Drawing.Point(289, 123)
        Me.chkChange.Name = "chkChange"
        Me.chkChange.Size = New System.Drawing.Size(63, 17)
        Me.chkChange.TabIndex = 6
        Me.chkChange.Text = "Change"
        Me.chkChange.UseVisualStyleBackColor = True
        '
        'chkBrowse
        '
        Me.chkBrowse.AutoSize = True
        Me.chkBrowse.Location = New System.Drawing.Point(289, 100)
        Me.chkBrowse.Name = "chkBrowse"
        Me.chkBrowse.Size = New System.Drawing.Size(61, 17)
        Me.chkBrowse.TabIndex = 5
        Me.chkBrowse.Text = "Browse"
        Me.chkBrowse.UseVisualStyleBackColor = True
        '
        'cboChannel
        '
        Me.cboChannel.FormattingEnabled = True
        Me.cboChannel.Location = New System.Drawing.Point(135, 98)
        Me.cboChannel.Name = "cboChannel"
        Me.cboChannel.Size = New System.Drawing.Size(121, 21)
        Me.cboChannel.TabIndex = 4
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
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(135, 71)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(259, 20)
        Me.txtPassword.TabIndex = 2
        '
        'txtFullname
        '
        Me.txtFullname.Location = New System.Drawing.Point(135, 46)
        Me.txtFullname.Name = "txtFullname"
        Me.txtFullname.Size = New System.Drawing.Size(367, 20)
        Me.txtFullname.TabIndex = 1
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(135, 20)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(140, 20)
        Me.txtUsername.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.Location = New System.Drawing.Point(483, 70)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(19, 23)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = ">"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'uiMstUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.fTabMain)
        Me.Name = "uiMstUser"
        Me.Controls.SetChildIndex(Me.fTabMain, 0)
        Me.fTabMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.ftabDetil.ResumeLayout(False)
        Me.tabGroup.ResumeLayout(False)
        CType(Me.DgvUserGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRegion.ResumeLayout(False)
        CType(Me.DgvUserRegion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBranch.ResumeLayout(False)
        CType(Me.DgvUserBranch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStrukturunit.ResumeLayout(False)
        CType(Me.DgvUserStrukturunit, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents chkChange As System.Windows.Forms.CheckBox
    Friend WithEvents chkBrowse As System.Windows.Forms.CheckBox
    Friend WithEvents cboChannel As System.Windows.Forms.ComboBox
    Friend WithEvents chkDisabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtFullname As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ftabDetil As FlatTabControl.FlatTabControl
    Friend WithEvents tabGroup As System.Windows.Forms.TabPage
    Friend WithEvents DgvUserGroup As System.Windows.Forms.DataGridView
    Friend WithEvents tabRegion As System.Windows.Forms.TabPage
    Friend WithEvents tabBranch As System.Windows.Forms.TabPage
    Friend WithEvents tabStrukturunit As System.Windows.Forms.TabPage
    Friend WithEvents DgvUserRegion As System.Windows.Forms.DataGridView
    Friend WithEvents DgvUserBranch As System.Windows.Forms.DataGridView
    Friend WithEvents DgvUserStrukturunit As System.Windows.Forms.DataGridView
    Friend WithEvents lblRegion_id As System.Windows.Forms.Label
    Friend WithEvents objRegion_id As System.Windows.Forms.ComboBox
    Friend WithEvents lblBranch_id As System.Windows.Forms.Label
    Friend WithEvents objBranch_id As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents objStrukturunit_id As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
