Partial Class uiTrnAbsenceSearch
    Inherits uiBase

#Region " Windows Form Designer generated code "


    Friend WithEvents obj_Ptkp_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Office_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_jamsostekflag As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_jamsostekflag As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_createby As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalRecord As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BukaFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents button3 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents obj_Absence_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Absence_id As System.Windows.Forms.Label
    Friend WithEvents obj_Absence_date As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Absence_date As System.Windows.Forms.Label
    Friend WithEvents obj_Absence_tin As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Absence_tin As System.Windows.Forms.Label
    Friend WithEvents obj_Absence_tout As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Absence_tout As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowseFile As System.Windows.Forms.Button
    Friend WithEvents txtexcelPath As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_company_id As System.Windows.Forms.Label
    Friend WithEvents obj_company_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_company_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_office_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_office_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_division_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_division_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_position_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_position_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_grade_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_grade_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_unit_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_unit_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_department_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_department_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_finger_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_finger_name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents obj_total_Record As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalRecord As System.Windows.Forms.Label
    Friend WithEvents cboSearchUnit As System.Windows.Forms.ComboBox
    Friend WithEvents chkSearchUnit As System.Windows.Forms.CheckBox
    Friend WithEvents chkSearchDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchDivision As System.Windows.Forms.ComboBox
    Friend WithEvents chkSearchDivision As System.Windows.Forms.CheckBox
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents cmbFilter As System.Windows.Forms.ComboBox
    Friend WithEvents chkID As System.Windows.Forms.CheckBox
    Friend WithEvents chkSearchOffice As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchOffice As System.Windows.Forms.ComboBox
    Friend WithEvents chkStartDate As System.Windows.Forms.CheckBox
    Friend WithEvents obj_end_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkEndDate As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Start_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvMstAbsence As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
#End Region

End Class
