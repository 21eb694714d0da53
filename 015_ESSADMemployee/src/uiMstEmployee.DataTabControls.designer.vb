Partial Public Class uiMstEmployee
    Inherits ESSADM_employee.uiBase

    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents ftabMain_Data As System.Windows.Forms.TabPage
    Friend WithEvents PnlDataMaster As System.Windows.Forms.Panel
    Friend WithEvents PnlDataFooter As System.Windows.Forms.Panel
    Friend WithEvents ftabDataDetil As FlatTabControl.FlatTabControl
    Friend WithEvents ftabDataDetil_Detil As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Family As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_WorkExp As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Relation As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Personal As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Address As System.Windows.Forms.TabPage

    Friend WithEvents DgvMstEmployeeeducation As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstEmployeefamily As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstEmployeeworkexp As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstEmployeerelation As System.Windows.Forms.DataGridView

    Friend WithEvents lbl_Employee_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_personalid As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_name As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_entrydate As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_outdate As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_placeofbirthid As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_height As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_weight As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_jamsostek As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_npwp As System.Windows.Forms.Label
    Friend WithEvents lbl_Division_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Department_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Unit_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Grade_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Race_id As System.Windows.Forms.Label
    Friend WithEvents obj_Race_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_photo As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_photo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Position_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_deleted As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_employeetype_id As System.Windows.Forms.Label
    Friend WithEvents lbl_employeetypedetail_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Ptkp_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Office_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Company_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_jamsostekflag As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_employee_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_employee_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_employee_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_employee_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_employee_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_employee_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_employee_createby As System.Windows.Forms.Label
    Friend WithEvents obj_employee_createby As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_address1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_notelp1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_address2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_notelp2 As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_address2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_address1 As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_placeofbirthid As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_bloodtype As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_maritalstatus As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_religion As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_gender As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_dateofbirth As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_citizenship As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnPhoto As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_placeofbirth As System.Windows.Forms.Button

End Class
