<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstRekanantype
    Inherits SELTETOR.uiBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.DgvMstRekanantype = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Rekanantype_id = New System.Windows.Forms.TextBox
        Me.lbl_Rekanantype_id = New System.Windows.Forms.Label
        Me.obj_Rekanantype_name = New System.Windows.Forms.TextBox
        Me.lbl_Rekanantype_name = New System.Windows.Forms.Label
        Me.obj_Rekanantype_descr = New System.Windows.Forms.TextBox
        Me.lbl_Rekanantype_descr = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstRekanantype, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstRekanantype)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstRekanantype
        '
        Me.DgvMstRekanantype.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRekanantype.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstRekanantype.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstRekanantype.Name = "DgvMstRekanantype"
        Me.DgvMstRekanantype.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstRekanantype.TabIndex = 0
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
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanantype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanantype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanantype_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanantype_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanantype_descr)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanantype_descr)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 401)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Rekanantype_id
        '
        Me.obj_Rekanantype_id.Location = New System.Drawing.Point(160, 23)
        Me.obj_Rekanantype_id.Name = "obj_Rekanantype_id"
        Me.obj_Rekanantype_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanantype_id.TabIndex = 1
        '
        'lbl_Rekanantype_id
        '
        Me.lbl_Rekanantype_id.AutoSize = True
        Me.lbl_Rekanantype_id.Location = New System.Drawing.Point(23, 23)
        Me.lbl_Rekanantype_id.Name = "lbl_Rekanantype_id"
        Me.lbl_Rekanantype_id.Size = New System.Drawing.Size(18, 13)
        Me.lbl_Rekanantype_id.TabIndex = 0
        Me.lbl_Rekanantype_id.Text = "ID"
        '
        'obj_Rekanantype_name
        '
        Me.obj_Rekanantype_name.Location = New System.Drawing.Point(160, 49)
        Me.obj_Rekanantype_name.Name = "obj_Rekanantype_name"
        Me.obj_Rekanantype_name.Size = New System.Drawing.Size(250, 20)
        Me.obj_Rekanantype_name.TabIndex = 1
        '
        'lbl_Rekanantype_name
        '
        Me.lbl_Rekanantype_name.AutoSize = True
        Me.lbl_Rekanantype_name.Location = New System.Drawing.Point(23, 49)
        Me.lbl_Rekanantype_name.Name = "lbl_Rekanantype_name"
        Me.lbl_Rekanantype_name.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Rekanantype_name.TabIndex = 0
        Me.lbl_Rekanantype_name.Text = "Nama"
        '
        'obj_Rekanantype_descr
        '
        Me.obj_Rekanantype_descr.Location = New System.Drawing.Point(160, 75)
        Me.obj_Rekanantype_descr.Multiline = True
        Me.obj_Rekanantype_descr.Name = "obj_Rekanantype_descr"
        Me.obj_Rekanantype_descr.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.obj_Rekanantype_descr.Size = New System.Drawing.Size(250, 75)
        Me.obj_Rekanantype_descr.TabIndex = 1
        '
        'lbl_Rekanantype_descr
        '
        Me.lbl_Rekanantype_descr.AutoSize = True
        Me.lbl_Rekanantype_descr.Location = New System.Drawing.Point(23, 75)
        Me.lbl_Rekanantype_descr.Name = "lbl_Rekanantype_descr"
        Me.lbl_Rekanantype_descr.Size = New System.Drawing.Size(60, 13)
        Me.lbl_Rekanantype_descr.TabIndex = 0
        Me.lbl_Rekanantype_descr.Text = "Description"
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstRekanantype
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstRekanantype"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstRekanantype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain_Data.ResumeLayout(False)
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
    Friend WithEvents PnlDataFooter As System.Windows.Forms.Panel
    Friend WithEvents DgvMstRekanantype As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Rekanantype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanantype_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanantype_name As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanantype_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanantype_descr As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanantype_descr As System.Windows.Forms.TextBox

End Class
