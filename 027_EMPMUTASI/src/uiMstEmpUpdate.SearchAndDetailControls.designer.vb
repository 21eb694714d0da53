Partial Class uiMstEmpUpdate
    Inherits EMPMUTASI.uiBase

#Region " Windows Form Designer generated code "
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkDivision As System.Windows.Forms.CheckBox
    Friend WithEvents chkOffice As System.Windows.Forms.CheckBox
    Friend WithEvents cboUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboDivision As System.Windows.Forms.ComboBox
    Friend WithEvents cboOffice As System.Windows.Forms.ComboBox
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents obj_employee_fingerid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_employee_fingerid As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_Idno As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_Idno As System.Windows.Forms.TextBox
    Friend WithEvents txtAdvSearch As System.Windows.Forms.TextBox
    Friend WithEvents chkAdvSearch As System.Windows.Forms.CheckBox
    Friend WithEvents lnkBuilder As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkClear As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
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
    Friend WithEvents lbl_costcenter As System.Windows.Forms.Label
    Friend WithEvents obj_employee_CostCenter As System.Windows.Forms.TextBox
    Friend WithEvents obj_email As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents obj_definitif As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents obj_serviceno As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_bpjsflag As System.Windows.Forms.CheckBox
    Friend WithEvents DgvMstmutation As System.Windows.Forms.DataGridView
    Friend WithEvents obj_bpjskesehatan_no As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents obj_sk_no As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents obj_struktur_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnPhoto As System.Windows.Forms.Button
    Friend WithEvents obj_Employee_photo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_photo As System.Windows.Forms.Label
    Friend WithEvents ftabDataDetil_Contract As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstEmployeecontract As System.Windows.Forms.DataGridView
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Obj_KK As System.Windows.Forms.TextBox


#End Region

    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Private Event FormBeforeSave As FormBeforeSaveEventHandler
    Private Event FormAfterSave As FormAfterSaveEventHandler
    Private Event FormBeforeNew As FormBeforeNewEventHandler
End Class
