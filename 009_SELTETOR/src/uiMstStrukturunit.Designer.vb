<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstStrukturunit
    Inherits SELTETOR.uiBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstStrukturunit = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDetil = New FlatTabControl.FlatTabControl
        Me.tabApproval = New System.Windows.Forms.TabPage
        Me.DgvStrukturunitApproval = New System.Windows.Forms.DataGridView
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.lbl_Costcenter_pic = New System.Windows.Forms.Label
        Me.obj_Strukturunit_pic = New System.Windows.Forms.ComboBox
        Me.obj_Strukturunit_parent = New System.Windows.Forms.ComboBox
        Me.obj_Costcenter_id = New System.Windows.Forms.ComboBox
        Me.obj_Strukturlevel_id = New System.Windows.Forms.ComboBox
        Me.obj_Strukturunit_id = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_id = New System.Windows.Forms.Label
        Me.obj_Strukturunit_name = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_name = New System.Windows.Forms.Label
        Me.obj_Strukturunit_nameshort = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_nameshort = New System.Windows.Forms.Label
        Me.obj_Strukturunit_namereport = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_namereport = New System.Windows.Forms.Label
        Me.lbl_Strukturunit_parent = New System.Windows.Forms.Label
        Me.obj_Strukturunit_path = New System.Windows.Forms.TextBox
        Me.lbl_Strukturunit_path = New System.Windows.Forms.Label
        Me.obj_Strukturunit_isgroup = New System.Windows.Forms.CheckBox
        Me.obj_Strukturunit_isdisabled = New System.Windows.Forms.CheckBox
        Me.lbl_Strukturlevel_id = New System.Windows.Forms.Label
        Me.lbl_Costcenter_id = New System.Windows.Forms.Label
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstStrukturunit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDetil.SuspendLayout()
        Me.tabApproval.SuspendLayout()
        CType(Me.DgvStrukturunitApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDataMaster.SuspendLayout()
        Me.SuspendLayout()
        '
        'ftabMain
        '
        Me.ftabMain.Controls.Add(Me.ftabMain_List)
        Me.ftabMain.Controls.Add(Me.ftabMain_Data)
        Me.ftabMain.Location = New System.Drawing.Point(3, 28)
        Me.ftabMain.myBackColor = System.Drawing.Color.White
        Me.ftabMain.Name = "ftabMain"
        Me.ftabMain.SelectedIndex = 0
        Me.ftabMain.Size = New System.Drawing.Size(747, 517)
        Me.ftabMain.TabIndex = 1
        '
        'ftabMain_List
        '
        Me.ftabMain_List.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain_List.Controls.Add(Me.PnlDfMain)
        Me.ftabMain_List.Controls.Add(Me.PnlDfFooter)
        Me.ftabMain_List.Controls.Add(Me.PnlDfSearch)
        Me.ftabMain_List.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_List.Name = "ftabMain_List"
        Me.ftabMain_List.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_List.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_List.TabIndex = 0
        Me.ftabMain_List.Text = "List"
        '
        'PnlDfMain
        '
        Me.PnlDfMain.Controls.Add(Me.DgvMstStrukturunit)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstStrukturunit
        '
        Me.DgvMstStrukturunit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstStrukturunit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstStrukturunit.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstStrukturunit.Name = "DgvMstStrukturunit"
        Me.DgvMstStrukturunit.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstStrukturunit.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 446)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(733, 39)
        Me.PnlDfFooter.TabIndex = 2
        '
        'PnlDfSearch
        '
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 111)
        Me.PnlDfSearch.TabIndex = 0
        '
        'ftabMain_Data
        '
        Me.ftabMain_Data.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabMain_Data.Controls.Add(Me.ftabDetil)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataMaster)
        Me.ftabMain_Data.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Data.Name = "ftabMain_Data"
        Me.ftabMain_Data.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'ftabDetil
        '
        Me.ftabDetil.Controls.Add(Me.tabApproval)
        Me.ftabDetil.Location = New System.Drawing.Point(6, 192)
        Me.ftabDetil.myBackColor = System.Drawing.Color.White
        Me.ftabDetil.Name = "ftabDetil"
        Me.ftabDetil.SelectedIndex = 0
        Me.ftabDetil.Size = New System.Drawing.Size(727, 290)
        Me.ftabDetil.TabIndex = 7
        '
        'tabApproval
        '
        Me.tabApproval.BackColor = System.Drawing.Color.MistyRose
        Me.tabApproval.Controls.Add(Me.DgvStrukturunitApproval)
        Me.tabApproval.Location = New System.Drawing.Point(4, 25)
        Me.tabApproval.Name = "tabApproval"
        Me.tabApproval.Padding = New System.Windows.Forms.Padding(3)
        Me.tabApproval.Size = New System.Drawing.Size(719, 261)
        Me.tabApproval.TabIndex = 0
        Me.tabApproval.Text = "Approval"
        '
        'DgvStrukturunitApproval
        '
        Me.DgvStrukturunitApproval.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvStrukturunitApproval.DefaultCellStyle = DataGridViewCellStyle1
        Me.DgvStrukturunitApproval.Location = New System.Drawing.Point(6, 6)
        Me.DgvStrukturunitApproval.Name = "DgvStrukturunitApproval"
        Me.DgvStrukturunitApproval.Size = New System.Drawing.Size(707, 249)
        Me.DgvStrukturunitApproval.TabIndex = 0
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.lbl_Costcenter_pic)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_pic)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Costcenter_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturlevel_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_nameshort)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_nameshort)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_namereport)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_namereport)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_parent)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_path)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturunit_path)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_isgroup)
        Me.PnlDataMaster.Controls.Add(Me.obj_Strukturunit_isdisabled)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Strukturlevel_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Costcenter_id)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 186)
        Me.PnlDataMaster.TabIndex = 0
        '
        'lbl_Costcenter_pic
        '
        Me.lbl_Costcenter_pic.Location = New System.Drawing.Point(438, 104)
        Me.lbl_Costcenter_pic.Name = "lbl_Costcenter_pic"
        Me.lbl_Costcenter_pic.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Costcenter_pic.TabIndex = 7
        Me.lbl_Costcenter_pic.Text = "PIC"
        Me.lbl_Costcenter_pic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_pic
        '
        Me.obj_Strukturunit_pic.FormattingEnabled = True
        Me.obj_Strukturunit_pic.Location = New System.Drawing.Point(551, 101)
        Me.obj_Strukturunit_pic.Name = "obj_Strukturunit_pic"
        Me.obj_Strukturunit_pic.Size = New System.Drawing.Size(146, 21)
        Me.obj_Strukturunit_pic.TabIndex = 6
        '
        'obj_Strukturunit_parent
        '
        Me.obj_Strukturunit_parent.FormattingEnabled = True
        Me.obj_Strukturunit_parent.Location = New System.Drawing.Point(119, 124)
        Me.obj_Strukturunit_parent.Name = "obj_Strukturunit_parent"
        Me.obj_Strukturunit_parent.Size = New System.Drawing.Size(258, 21)
        Me.obj_Strukturunit_parent.TabIndex = 5
        '
        'obj_Costcenter_id
        '
        Me.obj_Costcenter_id.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.obj_Costcenter_id.FormattingEnabled = True
        Me.obj_Costcenter_id.Location = New System.Drawing.Point(551, 72)
        Me.obj_Costcenter_id.Name = "obj_Costcenter_id"
        Me.obj_Costcenter_id.Size = New System.Drawing.Size(146, 21)
        Me.obj_Costcenter_id.TabIndex = 4
        '
        'obj_Strukturlevel_id
        '
        Me.obj_Strukturlevel_id.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.obj_Strukturlevel_id.FormattingEnabled = True
        Me.obj_Strukturlevel_id.Location = New System.Drawing.Point(551, 46)
        Me.obj_Strukturlevel_id.Name = "obj_Strukturlevel_id"
        Me.obj_Strukturlevel_id.Size = New System.Drawing.Size(146, 21)
        Me.obj_Strukturlevel_id.TabIndex = 3
        '
        'obj_Strukturunit_id
        '
        Me.obj_Strukturunit_id.Location = New System.Drawing.Point(120, 20)
        Me.obj_Strukturunit_id.MaxLength = 7
        Me.obj_Strukturunit_id.Name = "obj_Strukturunit_id"
        Me.obj_Strukturunit_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Strukturunit_id.TabIndex = 1
        '
        'lbl_Strukturunit_id
        '
        Me.lbl_Strukturunit_id.Location = New System.Drawing.Point(6, 23)
        Me.lbl_Strukturunit_id.Name = "lbl_Strukturunit_id"
        Me.lbl_Strukturunit_id.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Strukturunit_id.TabIndex = 0
        Me.lbl_Strukturunit_id.Text = "ID"
        Me.lbl_Strukturunit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_name
        '
        Me.obj_Strukturunit_name.Location = New System.Drawing.Point(120, 46)
        Me.obj_Strukturunit_name.Name = "obj_Strukturunit_name"
        Me.obj_Strukturunit_name.Size = New System.Drawing.Size(258, 20)
        Me.obj_Strukturunit_name.TabIndex = 1
        '
        'lbl_Strukturunit_name
        '
        Me.lbl_Strukturunit_name.Location = New System.Drawing.Point(6, 49)
        Me.lbl_Strukturunit_name.Name = "lbl_Strukturunit_name"
        Me.lbl_Strukturunit_name.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Strukturunit_name.TabIndex = 0
        Me.lbl_Strukturunit_name.Text = "Nama"
        Me.lbl_Strukturunit_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_nameshort
        '
        Me.obj_Strukturunit_nameshort.Location = New System.Drawing.Point(120, 72)
        Me.obj_Strukturunit_nameshort.Name = "obj_Strukturunit_nameshort"
        Me.obj_Strukturunit_nameshort.Size = New System.Drawing.Size(258, 20)
        Me.obj_Strukturunit_nameshort.TabIndex = 1
        '
        'lbl_Strukturunit_nameshort
        '
        Me.lbl_Strukturunit_nameshort.Location = New System.Drawing.Point(6, 75)
        Me.lbl_Strukturunit_nameshort.Name = "lbl_Strukturunit_nameshort"
        Me.lbl_Strukturunit_nameshort.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Strukturunit_nameshort.TabIndex = 0
        Me.lbl_Strukturunit_nameshort.Text = "Nama Singkat"
        Me.lbl_Strukturunit_nameshort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_namereport
        '
        Me.obj_Strukturunit_namereport.Location = New System.Drawing.Point(120, 98)
        Me.obj_Strukturunit_namereport.Name = "obj_Strukturunit_namereport"
        Me.obj_Strukturunit_namereport.Size = New System.Drawing.Size(258, 20)
        Me.obj_Strukturunit_namereport.TabIndex = 1
        '
        'lbl_Strukturunit_namereport
        '
        Me.lbl_Strukturunit_namereport.Location = New System.Drawing.Point(6, 101)
        Me.lbl_Strukturunit_namereport.Name = "lbl_Strukturunit_namereport"
        Me.lbl_Strukturunit_namereport.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Strukturunit_namereport.TabIndex = 0
        Me.lbl_Strukturunit_namereport.Text = "Nama di Laporan"
        Me.lbl_Strukturunit_namereport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Strukturunit_parent
        '
        Me.lbl_Strukturunit_parent.Location = New System.Drawing.Point(6, 127)
        Me.lbl_Strukturunit_parent.Name = "lbl_Strukturunit_parent"
        Me.lbl_Strukturunit_parent.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Strukturunit_parent.TabIndex = 0
        Me.lbl_Strukturunit_parent.Text = "Parent"
        Me.lbl_Strukturunit_parent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_path
        '
        Me.obj_Strukturunit_path.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Strukturunit_path.Enabled = False
        Me.obj_Strukturunit_path.Location = New System.Drawing.Point(120, 150)
        Me.obj_Strukturunit_path.Name = "obj_Strukturunit_path"
        Me.obj_Strukturunit_path.Size = New System.Drawing.Size(257, 20)
        Me.obj_Strukturunit_path.TabIndex = 1
        '
        'lbl_Strukturunit_path
        '
        Me.lbl_Strukturunit_path.Location = New System.Drawing.Point(6, 153)
        Me.lbl_Strukturunit_path.Name = "lbl_Strukturunit_path"
        Me.lbl_Strukturunit_path.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Strukturunit_path.TabIndex = 0
        Me.lbl_Strukturunit_path.Text = "Path"
        Me.lbl_Strukturunit_path.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Strukturunit_isgroup
        '
        Me.obj_Strukturunit_isgroup.AutoSize = True
        Me.obj_Strukturunit_isgroup.Location = New System.Drawing.Point(237, 20)
        Me.obj_Strukturunit_isgroup.Name = "obj_Strukturunit_isgroup"
        Me.obj_Strukturunit_isgroup.Size = New System.Drawing.Size(62, 17)
        Me.obj_Strukturunit_isgroup.TabIndex = 2
        Me.obj_Strukturunit_isgroup.Text = "isGroup"
        Me.obj_Strukturunit_isgroup.UseVisualStyleBackColor = True
        '
        'obj_Strukturunit_isdisabled
        '
        Me.obj_Strukturunit_isdisabled.AutoSize = True
        Me.obj_Strukturunit_isdisabled.Location = New System.Drawing.Point(311, 19)
        Me.obj_Strukturunit_isdisabled.Name = "obj_Strukturunit_isdisabled"
        Me.obj_Strukturunit_isdisabled.Size = New System.Drawing.Size(67, 17)
        Me.obj_Strukturunit_isdisabled.TabIndex = 2
        Me.obj_Strukturunit_isdisabled.Text = "Disabled"
        Me.obj_Strukturunit_isdisabled.UseVisualStyleBackColor = True
        '
        'lbl_Strukturlevel_id
        '
        Me.lbl_Strukturlevel_id.Location = New System.Drawing.Point(438, 49)
        Me.lbl_Strukturlevel_id.Name = "lbl_Strukturlevel_id"
        Me.lbl_Strukturlevel_id.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Strukturlevel_id.TabIndex = 0
        Me.lbl_Strukturlevel_id.Text = "Struktur Level ID"
        Me.lbl_Strukturlevel_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Costcenter_id
        '
        Me.lbl_Costcenter_id.Location = New System.Drawing.Point(438, 75)
        Me.lbl_Costcenter_id.Name = "lbl_Costcenter_id"
        Me.lbl_Costcenter_id.Size = New System.Drawing.Size(105, 13)
        Me.lbl_Costcenter_id.TabIndex = 0
        Me.lbl_Costcenter_id.Text = "Costcenter ID"
        Me.lbl_Costcenter_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uiMstStrukturunit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstStrukturunit"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstStrukturunit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDetil.ResumeLayout(False)
        Me.tabApproval.ResumeLayout(False)
        CType(Me.DgvStrukturunitApproval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents ftabMain_List As System.Windows.Forms.TabPage
    Friend WithEvents ftabMain_Data As System.Windows.Forms.TabPage
    Friend WithEvents PnlDfSearch As System.Windows.Forms.Panel
    Friend WithEvents PnlDfMain As System.Windows.Forms.Panel
    Friend WithEvents PnlDfFooter As System.Windows.Forms.Panel
    Friend WithEvents PnlDataMaster As System.Windows.Forms.Panel
    Friend WithEvents DgvMstStrukturunit As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Strukturunit_id As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_name As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_nameshort As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_nameshort As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_namereport As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_namereport As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Strukturunit_parent As System.Windows.Forms.Label
    Friend WithEvents lbl_Strukturunit_path As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_path As System.Windows.Forms.TextBox
    Friend WithEvents obj_Strukturunit_isgroup As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Strukturunit_isdisabled As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Strukturlevel_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Costcenter_id As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturlevel_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Costcenter_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Strukturunit_parent As System.Windows.Forms.ComboBox
    Friend WithEvents ftabDetil As FlatTabControl.FlatTabControl
    Friend WithEvents tabApproval As System.Windows.Forms.TabPage
    Friend WithEvents DgvStrukturunitApproval As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Costcenter_pic As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_pic As System.Windows.Forms.ComboBox

End Class
