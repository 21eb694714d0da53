Imports FlatTabControl

Partial Class uiEmpInstallment
    Inherits uiBase

    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents ftabDataDetil As FlatTabControl.FlatTabControl
    Friend WithEvents ftabMain_List As System.Windows.Forms.TabPage
    Friend WithEvents ftabMain_Data As System.Windows.Forms.TabPage
    Friend WithEvents PnlDfSearch As System.Windows.Forms.Panel
    Friend WithEvents PnlDfMain As System.Windows.Forms.Panel
    Friend WithEvents PnlDfFooter As System.Windows.Forms.Panel
    Friend WithEvents PnlDataMaster As System.Windows.Forms.Panel
    Friend WithEvents PnlDataFooter As System.Windows.Forms.Panel
    Friend WithEvents DgvMstInstallment As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstAssetdetail As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Employeeexit_id As System.Windows.Forms.Label
    Friend WithEvents obj_payment_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_outdate As System.Windows.Forms.Label
    Friend WithEvents obj_Transaction_installmentdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Employeeexit_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_createby As System.Windows.Forms.TextBox
    Friend WithEvents ftabDataDetil_Detil As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents cmbFilter As System.Windows.Forms.ComboBox
    Friend WithEvents chkID As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSearchDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents cboCompany As System.Windows.Forms.ComboBox
    Friend WithEvents chkSearchCompany As System.Windows.Forms.CheckBox
    Friend WithEvents chkSearchDivision As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchDivision As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents obj_total_Record As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalRecord As System.Windows.Forms.Label
    Friend WithEvents bnList As System.Windows.Forms.BindingNavigator
    Friend WithEvents bntotalPages As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnpage As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lbof As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbrow As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnrow As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ftabMain_Disabled As System.Windows.Forms.TabPage

End Class
