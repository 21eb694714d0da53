<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstBranch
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
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_List = New System.Windows.Forms.TabPage
        Me.PnlDfMain = New System.Windows.Forms.Panel
        Me.DgvMstBranch = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Branch_type = New System.Windows.Forms.TextBox
        Me.lbl_Branch_Type = New System.Windows.Forms.Label
        Me.obj_Branch_extid = New System.Windows.Forms.TextBox
        Me.lbl_Branch_extid = New System.Windows.Forms.Label
        Me.obj_Branch_id = New System.Windows.Forms.TextBox
        Me.lbl_Branch_id = New System.Windows.Forms.Label
        Me.obj_Branch_name = New System.Windows.Forms.TextBox
        Me.lbl_Branch_name = New System.Windows.Forms.Label
        Me.obj_Branch_address = New System.Windows.Forms.TextBox
        Me.lbl_Branch_address = New System.Windows.Forms.Label
        Me.obj_Branch_city = New System.Windows.Forms.TextBox
        Me.lbl_Branch_city = New System.Windows.Forms.Label
        Me.obj_Branch_telp = New System.Windows.Forms.TextBox
        Me.lbl_Branch_telp = New System.Windows.Forms.Label
        Me.obj_Branch_isdisabled = New System.Windows.Forms.CheckBox
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstBranch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain_Data.SuspendLayout()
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
        Me.ftabMain_List.BackColor = System.Drawing.Color.White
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstBranch)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstBranch
        '
        Me.DgvMstBranch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstBranch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstBranch.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstBranch.Name = "DgvMstBranch"
        Me.DgvMstBranch.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstBranch.TabIndex = 0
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
        Me.ftabMain_Data.BackColor = System.Drawing.Color.White
        Me.ftabMain_Data.Controls.Add(Me.PnlDataMaster)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataFooter)
        Me.ftabMain_Data.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Data.Name = "ftabMain_Data"
        Me.ftabMain_Data.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_type)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_Type)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_extid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_extid)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_address)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_address)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_city)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_city)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_telp)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Branch_telp)
        Me.PnlDataMaster.Controls.Add(Me.obj_Branch_isdisabled)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 401)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Branch_type
        '
        Me.obj_Branch_type.Location = New System.Drawing.Point(463, 21)
        Me.obj_Branch_type.Name = "obj_Branch_type"
        Me.obj_Branch_type.Size = New System.Drawing.Size(100, 20)
        Me.obj_Branch_type.TabIndex = 5
        '
        'lbl_Branch_Type
        '
        Me.lbl_Branch_Type.AutoSize = True
        Me.lbl_Branch_Type.Location = New System.Drawing.Point(422, 23)
        Me.lbl_Branch_Type.Name = "lbl_Branch_Type"
        Me.lbl_Branch_Type.Size = New System.Drawing.Size(31, 13)
        Me.lbl_Branch_Type.TabIndex = 4
        Me.lbl_Branch_Type.Text = "Type"
        '
        'obj_Branch_extid
        '
        Me.obj_Branch_extid.Location = New System.Drawing.Point(463, 47)
        Me.obj_Branch_extid.Name = "obj_Branch_extid"
        Me.obj_Branch_extid.Size = New System.Drawing.Size(100, 20)
        Me.obj_Branch_extid.TabIndex = 6
        '
        'lbl_Branch_extid
        '
        Me.lbl_Branch_extid.AutoSize = True
        Me.lbl_Branch_extid.Location = New System.Drawing.Point(417, 49)
        Me.lbl_Branch_extid.Name = "lbl_Branch_extid"
        Me.lbl_Branch_extid.Size = New System.Drawing.Size(36, 13)
        Me.lbl_Branch_extid.TabIndex = 3
        Me.lbl_Branch_extid.Text = "Ext.ID"
        '
        'obj_Branch_id
        '
        Me.obj_Branch_id.Location = New System.Drawing.Point(103, 21)
        Me.obj_Branch_id.MaxLength = 7
        Me.obj_Branch_id.Name = "obj_Branch_id"
        Me.obj_Branch_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Branch_id.TabIndex = 1
        '
        'lbl_Branch_id
        '
        Me.lbl_Branch_id.AutoSize = True
        Me.lbl_Branch_id.Location = New System.Drawing.Point(76, 23)
        Me.lbl_Branch_id.Name = "lbl_Branch_id"
        Me.lbl_Branch_id.Size = New System.Drawing.Size(18, 13)
        Me.lbl_Branch_id.TabIndex = 0
        Me.lbl_Branch_id.Text = "ID"
        '
        'obj_Branch_name
        '
        Me.obj_Branch_name.Location = New System.Drawing.Point(103, 47)
        Me.obj_Branch_name.Name = "obj_Branch_name"
        Me.obj_Branch_name.Size = New System.Drawing.Size(250, 20)
        Me.obj_Branch_name.TabIndex = 1
        '
        'lbl_Branch_name
        '
        Me.lbl_Branch_name.AutoSize = True
        Me.lbl_Branch_name.Location = New System.Drawing.Point(59, 49)
        Me.lbl_Branch_name.Name = "lbl_Branch_name"
        Me.lbl_Branch_name.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Branch_name.TabIndex = 0
        Me.lbl_Branch_name.Text = "Nama"
        '
        'obj_Branch_address
        '
        Me.obj_Branch_address.Location = New System.Drawing.Point(103, 73)
        Me.obj_Branch_address.Multiline = True
        Me.obj_Branch_address.Name = "obj_Branch_address"
        Me.obj_Branch_address.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.obj_Branch_address.Size = New System.Drawing.Size(250, 47)
        Me.obj_Branch_address.TabIndex = 1
        '
        'lbl_Branch_address
        '
        Me.lbl_Branch_address.AutoSize = True
        Me.lbl_Branch_address.Location = New System.Drawing.Point(55, 75)
        Me.lbl_Branch_address.Name = "lbl_Branch_address"
        Me.lbl_Branch_address.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Branch_address.TabIndex = 0
        Me.lbl_Branch_address.Text = "Alamat"
        '
        'obj_Branch_city
        '
        Me.obj_Branch_city.Location = New System.Drawing.Point(103, 126)
        Me.obj_Branch_city.Name = "obj_Branch_city"
        Me.obj_Branch_city.Size = New System.Drawing.Size(200, 20)
        Me.obj_Branch_city.TabIndex = 1
        '
        'lbl_Branch_city
        '
        Me.lbl_Branch_city.AutoSize = True
        Me.lbl_Branch_city.Location = New System.Drawing.Point(65, 128)
        Me.lbl_Branch_city.Name = "lbl_Branch_city"
        Me.lbl_Branch_city.Size = New System.Drawing.Size(29, 13)
        Me.lbl_Branch_city.TabIndex = 0
        Me.lbl_Branch_city.Text = "Kota"
        '
        'obj_Branch_telp
        '
        Me.obj_Branch_telp.Location = New System.Drawing.Point(103, 152)
        Me.obj_Branch_telp.Name = "obj_Branch_telp"
        Me.obj_Branch_telp.Size = New System.Drawing.Size(100, 20)
        Me.obj_Branch_telp.TabIndex = 1
        '
        'lbl_Branch_telp
        '
        Me.lbl_Branch_telp.AutoSize = True
        Me.lbl_Branch_telp.Location = New System.Drawing.Point(66, 154)
        Me.lbl_Branch_telp.Name = "lbl_Branch_telp"
        Me.lbl_Branch_telp.Size = New System.Drawing.Size(28, 13)
        Me.lbl_Branch_telp.TabIndex = 0
        Me.lbl_Branch_telp.Text = "Telp"
        '
        'obj_Branch_isdisabled
        '
        Me.obj_Branch_isdisabled.AutoSize = True
        Me.obj_Branch_isdisabled.Location = New System.Drawing.Point(283, 21)
        Me.obj_Branch_isdisabled.Name = "obj_Branch_isdisabled"
        Me.obj_Branch_isdisabled.Size = New System.Drawing.Size(67, 17)
        Me.obj_Branch_isdisabled.TabIndex = 2
        Me.obj_Branch_isdisabled.Text = "Disabled"
        Me.obj_Branch_isdisabled.UseVisualStyleBackColor = True
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstBranch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstBranch"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstBranch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents ftabMain_List As System.Windows.Forms.TabPage
    Friend WithEvents ftabMain_Data As System.Windows.Forms.TabPage
    ' ---------------------------------------------------------------------------------
    ' Panel Data Form
    ' ---------------------------------------------------------------------------------
    Friend WithEvents PnlDfSearch As System.Windows.Forms.Panel
    Friend WithEvents PnlDfMain As System.Windows.Forms.Panel
    Friend WithEvents PnlDfFooter As System.Windows.Forms.Panel
    '---------------------------------------------------------------------------------
    'Panel Data Data
    '---------------------------------------------------------------------------------
    Friend WithEvents PnlDataMaster As System.Windows.Forms.Panel
    Friend WithEvents PnlDataFooter As System.Windows.Forms.Panel
    '---------------------------------------------------------------------------------
    'Panel Data Form
    '---------------------------------------------------------------------------------
    Friend WithEvents DgvMstBranch As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Branch_id As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_name As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_address As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_address As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_city As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_city As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_telp As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_telp As System.Windows.Forms.TextBox
    Friend WithEvents obj_Branch_isdisabled As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Branch_type As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_Type As System.Windows.Forms.Label
    Friend WithEvents obj_Branch_extid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Branch_extid As System.Windows.Forms.Label

End Class
