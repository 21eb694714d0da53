<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstEmployeeReminder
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
        Me.ftabMain = New FlatTabControl.FlatTabControl()
        Me.ftabMain_List = New System.Windows.Forms.TabPage()
        Me.PnlDfMain = New System.Windows.Forms.Panel()
        Me.DgvMstEmployeereminder = New System.Windows.Forms.DataGridView()
        Me.PnlDfFooter = New System.Windows.Forms.Panel()
        Me.PnlDfSearch = New System.Windows.Forms.Panel()
        Me.ftabMain_Data = New System.Windows.Forms.TabPage()
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl()
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage()
        Me.PnlDataMaster = New System.Windows.Forms.Panel()
        Me.obj_reminder_enddate = New System.Windows.Forms.TextBox()
        Me.obj_Employeereminder_id = New System.Windows.Forms.TextBox()
        Me.lbl_Employeereminder_id = New System.Windows.Forms.Label()
        Me.obj_Employee_id = New System.Windows.Forms.TextBox()
        Me.lbl_Employee_id = New System.Windows.Forms.Label()
        Me.obj_Employeereminder_startdate = New System.Windows.Forms.TextBox()
        Me.lbl_Employeereminder_startdate = New System.Windows.Forms.Label()
        Me.obj_Employeereminder_enddate = New System.Windows.Forms.TextBox()
        Me.lbl_Employeereminder_enddate = New System.Windows.Forms.Label()
        Me.obj_Employeetype_id = New System.Windows.Forms.TextBox()
        Me.lbl_Employeetype_id = New System.Windows.Forms.Label()
        Me.obj_Employeetypedetail_id = New System.Windows.Forms.TextBox()
        Me.lbl_Employeetypedetail_id = New System.Windows.Forms.Label()
        Me.obj_Employeereminder_description = New System.Windows.Forms.TextBox()
        Me.lbl_Employeereminder_description = New System.Windows.Forms.Label()
        Me.obj_Employeereminder_no = New System.Windows.Forms.TextBox()
        Me.lbl_Employeereminder_no = New System.Windows.Forms.Label()
        Me.PnlDataFooter = New System.Windows.Forms.Panel()
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstEmployeereminder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstEmployeereminder)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstEmployeereminder
        '
        Me.DgvMstEmployeereminder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstEmployeereminder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstEmployeereminder.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstEmployeereminder.Name = "DgvMstEmployeereminder"
        Me.DgvMstEmployeereminder.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstEmployeereminder.TabIndex = 0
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
        Me.ftabMain_Data.Controls.Add(Me.ftabDataDetil)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataMaster)
        Me.ftabMain_Data.Controls.Add(Me.PnlDataFooter)
        Me.ftabMain_Data.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Data.Name = "ftabMain_Data"
        Me.ftabMain_Data.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabMain_Data.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Data.TabIndex = 1
        Me.ftabMain_Data.Text = "Data"
        '
        'ftabDataDetil
        '
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 216)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 182)
        Me.ftabDataDetil.TabIndex = 3
        Me.ftabDataDetil.Visible = False
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_reminder_enddate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employeereminder_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeereminder_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employeereminder_startdate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeereminder_startdate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employeereminder_enddate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeereminder_enddate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employeetype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeetype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employeetypedetail_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeetypedetail_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employeereminder_description)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeereminder_description)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employeereminder_no)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employeereminder_no)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_reminder_enddate
        '
        Me.obj_reminder_enddate.Location = New System.Drawing.Point(457, 23)
        Me.obj_reminder_enddate.Name = "obj_reminder_enddate"
        Me.obj_reminder_enddate.Size = New System.Drawing.Size(100, 20)
        Me.obj_reminder_enddate.TabIndex = 2
        '
        'obj_Employeereminder_id
        '
        Me.obj_Employeereminder_id.Location = New System.Drawing.Point(160, 23)
        Me.obj_Employeereminder_id.Name = "obj_Employeereminder_id"
        Me.obj_Employeereminder_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeereminder_id.TabIndex = 1
        '
        'lbl_Employeereminder_id
        '
        Me.lbl_Employeereminder_id.Location = New System.Drawing.Point(23, 23)
        Me.lbl_Employeereminder_id.Name = "lbl_Employeereminder_id"
        Me.lbl_Employeereminder_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeereminder_id.TabIndex = 0
        Me.lbl_Employeereminder_id.Text = "Employeereminder_id"
        Me.lbl_Employeereminder_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_id
        '
        Me.obj_Employee_id.Location = New System.Drawing.Point(160, 49)
        Me.obj_Employee_id.Name = "obj_Employee_id"
        Me.obj_Employee_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employee_id.TabIndex = 1
        '
        'lbl_Employee_id
        '
        Me.lbl_Employee_id.Location = New System.Drawing.Point(23, 49)
        Me.lbl_Employee_id.Name = "lbl_Employee_id"
        Me.lbl_Employee_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_id.TabIndex = 0
        Me.lbl_Employee_id.Text = "Employee_id"
        Me.lbl_Employee_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employeereminder_startdate
        '
        Me.obj_Employeereminder_startdate.Location = New System.Drawing.Point(160, 75)
        Me.obj_Employeereminder_startdate.Name = "obj_Employeereminder_startdate"
        Me.obj_Employeereminder_startdate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeereminder_startdate.TabIndex = 1
        '
        'lbl_Employeereminder_startdate
        '
        Me.lbl_Employeereminder_startdate.Location = New System.Drawing.Point(23, 75)
        Me.lbl_Employeereminder_startdate.Name = "lbl_Employeereminder_startdate"
        Me.lbl_Employeereminder_startdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeereminder_startdate.TabIndex = 0
        Me.lbl_Employeereminder_startdate.Text = "Employeereminder_startdate"
        Me.lbl_Employeereminder_startdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employeereminder_enddate
        '
        Me.obj_Employeereminder_enddate.Location = New System.Drawing.Point(160, 101)
        Me.obj_Employeereminder_enddate.Name = "obj_Employeereminder_enddate"
        Me.obj_Employeereminder_enddate.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeereminder_enddate.TabIndex = 1
        '
        'lbl_Employeereminder_enddate
        '
        Me.lbl_Employeereminder_enddate.Location = New System.Drawing.Point(23, 101)
        Me.lbl_Employeereminder_enddate.Name = "lbl_Employeereminder_enddate"
        Me.lbl_Employeereminder_enddate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeereminder_enddate.TabIndex = 0
        Me.lbl_Employeereminder_enddate.Text = "Employeereminder_enddate"
        Me.lbl_Employeereminder_enddate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employeetype_id
        '
        Me.obj_Employeetype_id.Location = New System.Drawing.Point(160, 127)
        Me.obj_Employeetype_id.Name = "obj_Employeetype_id"
        Me.obj_Employeetype_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeetype_id.TabIndex = 1
        '
        'lbl_Employeetype_id
        '
        Me.lbl_Employeetype_id.Location = New System.Drawing.Point(23, 127)
        Me.lbl_Employeetype_id.Name = "lbl_Employeetype_id"
        Me.lbl_Employeetype_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeetype_id.TabIndex = 0
        Me.lbl_Employeetype_id.Text = "Employeetype_id"
        Me.lbl_Employeetype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employeetypedetail_id
        '
        Me.obj_Employeetypedetail_id.Location = New System.Drawing.Point(463, 54)
        Me.obj_Employeetypedetail_id.Name = "obj_Employeetypedetail_id"
        Me.obj_Employeetypedetail_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeetypedetail_id.TabIndex = 1
        '
        'lbl_Employeetypedetail_id
        '
        Me.lbl_Employeetypedetail_id.Location = New System.Drawing.Point(326, 54)
        Me.lbl_Employeetypedetail_id.Name = "lbl_Employeetypedetail_id"
        Me.lbl_Employeetypedetail_id.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeetypedetail_id.TabIndex = 0
        Me.lbl_Employeetypedetail_id.Text = "Employeetypedetail_id"
        Me.lbl_Employeetypedetail_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employeereminder_description
        '
        Me.obj_Employeereminder_description.Location = New System.Drawing.Point(463, 80)
        Me.obj_Employeereminder_description.Name = "obj_Employeereminder_description"
        Me.obj_Employeereminder_description.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeereminder_description.TabIndex = 1
        '
        'lbl_Employeereminder_description
        '
        Me.lbl_Employeereminder_description.Location = New System.Drawing.Point(326, 80)
        Me.lbl_Employeereminder_description.Name = "lbl_Employeereminder_description"
        Me.lbl_Employeereminder_description.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeereminder_description.TabIndex = 0
        Me.lbl_Employeereminder_description.Text = "Employeereminder_description"
        Me.lbl_Employeereminder_description.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employeereminder_no
        '
        Me.obj_Employeereminder_no.Location = New System.Drawing.Point(463, 106)
        Me.obj_Employeereminder_no.Name = "obj_Employeereminder_no"
        Me.obj_Employeereminder_no.Size = New System.Drawing.Size(100, 20)
        Me.obj_Employeereminder_no.TabIndex = 1
        '
        'lbl_Employeereminder_no
        '
        Me.lbl_Employeereminder_no.Location = New System.Drawing.Point(326, 106)
        Me.lbl_Employeereminder_no.Name = "lbl_Employeereminder_no"
        Me.lbl_Employeereminder_no.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employeereminder_no.TabIndex = 0
        Me.lbl_Employeereminder_no.Text = "Employeereminder_no"
        Me.lbl_Employeereminder_no.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstEmployeeReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstEmployeeReminder"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstEmployeereminder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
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
    Friend WithEvents ftabDataDetil As FlatTabControl.FlatTabControl
    Friend WithEvents ftabDataDetil_Detil As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstEmployeereminder As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Employeereminder_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employeereminder_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeereminder_startdate As System.Windows.Forms.Label
    Friend WithEvents obj_Employeereminder_startdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeereminder_enddate As System.Windows.Forms.Label
    Friend WithEvents obj_Employeereminder_enddate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeetype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employeetype_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeetypedetail_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employeetypedetail_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeereminder_description As System.Windows.Forms.Label
    Friend WithEvents obj_Employeereminder_description As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeereminder_no As System.Windows.Forms.Label
    Friend WithEvents obj_Employeereminder_no As System.Windows.Forms.TextBox
    Friend WithEvents obj_reminder_enddate As System.Windows.Forms.TextBox

End Class
