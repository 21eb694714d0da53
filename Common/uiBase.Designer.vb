<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiBase
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tbtnNew = New System.Windows.Forms.ToolStripButton
        Me.tbtnSave = New System.Windows.Forms.ToolStripButton
        Me.tbtnDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tbtnLoad = New System.Windows.Forms.ToolStripButton
        Me.tbtnQuery = New System.Windows.Forms.ToolStripButton
        Me.tbtnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tbtnPrint = New System.Windows.Forms.ToolStripButton
        Me.tbtnPrintPreview = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tbtnRowAdd = New System.Windows.Forms.ToolStripButton
        Me.tbtnRowDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tbtnFirst = New System.Windows.Forms.ToolStripButton
        Me.tbtnPrev = New System.Windows.Forms.ToolStripButton
        Me.tbtnNext = New System.Windows.Forms.ToolStripButton
        Me.tbtnLast = New System.Windows.Forms.ToolStripButton
        Me.tbl_MstSetting = New System.Data.DataTable("tbl_MstSetting")
        Me.tbl_MstSettingProgram = New System.Data.DataTable("tbl_MstSettingProgram")
        Me.tbl_MstUser = New System.Data.DataTable("tbl_MstUser")
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbtnNew, Me.tbtnSave, Me.tbtnDel, Me.ToolStripSeparator1, Me.tbtnLoad, Me.tbtnQuery, Me.tbtnRefresh, Me.ToolStripSeparator2, Me.tbtnPrint, Me.tbtnPrintPreview, Me.ToolStripSeparator3, Me.tbtnRowAdd, Me.tbtnRowDel, Me.ToolStripSeparator4, Me.tbtnFirst, Me.tbtnPrev, Me.tbtnNext, Me.tbtnLast})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.tbtnNew.Name = "tbtnNew"
        Me.tbtnNew.Text = "New"
        Me.tbtnSave.Name = "tbtnSave"
        Me.tbtnSave.Text = "Save"
        Me.tbtnDel.Name = "tbtnDel"
        Me.tbtnDel.Text = "Delete"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.tbtnLoad.Name = "tbtnLoad"
        Me.tbtnLoad.Text = "Load"
        Me.tbtnQuery.Name = "tbtnQuery"
        Me.tbtnQuery.Text = "Query"
        Me.tbtnRefresh.Name = "tbtnRefresh"
        Me.tbtnRefresh.Text = "Refresh"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.tbtnPrint.Name = "tbtnPrint"
        Me.tbtnPrint.Text = "Print"
        Me.tbtnPrintPreview.Name = "tbtnPrintPreview"
        Me.tbtnPrintPreview.Text = "Preview"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.tbtnRowAdd.Name = "tbtnRowAdd"
        Me.tbtnRowAdd.Text = "Add Row"
        Me.tbtnRowDel.Name = "tbtnRowDel"
        Me.tbtnRowDel.Text = "Delete Row"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.tbtnFirst.Name = "tbtnFirst"
        Me.tbtnFirst.Text = "|<"
        Me.tbtnPrev.Name = "tbtnPrev"
        Me.tbtnPrev.Text = "<"
        Me.tbtnNext.Name = "tbtnNext"
        Me.tbtnNext.Text = ">"
        Me.tbtnLast.Name = "tbtnLast"
        Me.tbtnLast.Text = ">|"
        '
        'tbl_MstSetting
        '
        Me.tbl_MstSetting.Columns.Add("setting_id", GetType(String))
        Me.tbl_MstSetting.Columns.Add("setting_value", GetType(String))
        Me.tbl_MstSettingProgram.Columns.Add("setting_id", GetType(String))
        Me.tbl_MstSettingProgram.Columns.Add("setting_value", GetType(String))
        '
        'uiBase
        '
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "uiBase"
        Me.Text = "uiBase"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbtnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbtnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbtnDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbtnLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbtnQuery As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbtnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbtnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbtnPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbtnRowAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbtnRowDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbtnFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbtnPrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbtnNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbtnLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbl_MstSetting As System.Data.DataTable
    Friend WithEvents tbl_MstSettingProgram As System.Data.DataTable
    Friend WithEvents tbl_MstUser As System.Data.DataTable
End Class
