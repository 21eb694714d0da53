Partial Class uiMstRecruitment
    Inherits REC01HR.uiBase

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
    Friend WithEvents ftabDataDetil_TrainingExp As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Family As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_WorkExp As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Relation As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Personal As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Address As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstRecruitmenteducation As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstRecruitment As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstRecruitmenttrainingexp As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstRecruitmentfamily As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstRecruitmentworkexp As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstRecruitmentrelation As System.Windows.Forms.DataGridView
    Friend WithEvents chkCategories As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Employee_id As System.Windows.Forms.Label
    Friend WithEvents obj_Recruitment_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_personalid As System.Windows.Forms.Label
    Friend WithEvents obj_Recruitment_personalid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_name As System.Windows.Forms.Label
    Friend WithEvents obj_Recruitment_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_entrydate As System.Windows.Forms.Label
    Friend WithEvents obj_Recruitment_entrydate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Employee_outdate As System.Windows.Forms.Label
    Friend WithEvents obj_Recruitment_outdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_placeofbirthid As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_height As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_weight As System.Windows.Forms.Label
    Friend WithEvents obj_Recruitment_weight As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_jamsostek As System.Windows.Forms.Label
    Friend WithEvents obj_Recruitment_jamsostek As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_npwp As System.Windows.Forms.Label
    Friend WithEvents obj_Recruitment_npwp As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Division_id As System.Windows.Forms.Label
    Friend WithEvents obj_Division_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Department_id As System.Windows.Forms.Label
    Friend WithEvents obj_Department_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Unit_id As System.Windows.Forms.Label
    Friend WithEvents obj_Unit_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Grade_id As System.Windows.Forms.Label
    Friend WithEvents obj_Grade_id As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Race_id As System.Windows.Forms.Label
    Friend WithEvents obj_Race_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_photo As System.Windows.Forms.Label
    Friend WithEvents obj_Recruitment_photo As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Position_id As System.Windows.Forms.Label
    Friend WithEvents obj_Position_id As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Recruitment_deleted As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_employeetype_id As System.Windows.Forms.Label
End Class
