Partial Class uiMstEmployee
    Inherits ESSADM_employee.uiBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ftabMain = New FlatTabControl.FlatTabControl
        Me.ftabMain_Disabled = New System.Windows.Forms.TabPage
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Personal = New System.Windows.Forms.TabPage
        Me.obj_Employee_weight = New System.Windows.Forms.Label
        Me.obj_Employee_height = New System.Windows.Forms.Label
        Me.obj_Employee_bloodtype = New System.Windows.Forms.TextBox
        Me.obj_Employee_maritalstatus = New System.Windows.Forms.TextBox
        Me.obj_Employee_religion = New System.Windows.Forms.TextBox
        Me.obj_race_name = New System.Windows.Forms.Label
        Me.obj_Employee_citizenship = New System.Windows.Forms.Label
        Me.obj_Employee_gender = New System.Windows.Forms.TextBox
        Me.obj_Employee_placeofbirthname = New System.Windows.Forms.Label
        Me.obj_Employee_dateofbirth = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btn_race = New System.Windows.Forms.Button
        Me.btn_placeofbirth = New System.Windows.Forms.Button
        Me.obj_Employee_placeofbirthid = New System.Windows.Forms.Label
        Me.lbl_Employee_bloodtype = New System.Windows.Forms.Label
        Me.lbl_Employee_maritalstatus = New System.Windows.Forms.Label
        Me.lbl_Employee_religion = New System.Windows.Forms.Label
        Me.lbl_Employee_gender = New System.Windows.Forms.Label
        Me.lbl_Employee_dateofbirth = New System.Windows.Forms.Label
        Me.lbl_Employee_citizenship = New System.Windows.Forms.Label
        Me.lbl_Employee_placeofbirthid = New System.Windows.Forms.Label
        Me.lbl_Employee_height = New System.Windows.Forms.Label
        Me.lbl_Employee_weight = New System.Windows.Forms.Label
        Me.obj_Race_id = New System.Windows.Forms.Label
        Me.lbl_Race_id = New System.Windows.Forms.Label
        Me.ftabDataDetil_Address = New System.Windows.Forms.TabPage
        Me.obj_Employee_notelp2 = New System.Windows.Forms.Label
        Me.obj_Employee_notelp1 = New System.Windows.Forms.Label
        Me.obj_Employee_address1 = New System.Windows.Forms.TextBox
        Me.lbl_Employee_notelp1 = New System.Windows.Forms.Label
        Me.lbl_Employee_address2 = New System.Windows.Forms.Label
        Me.lbl_Employee_notelp2 = New System.Windows.Forms.Label
        Me.obj_Employee_address2 = New System.Windows.Forms.TextBox
        Me.lbl_Employee_address1 = New System.Windows.Forms.Label
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage
        Me.DgvMstEmployeeeducation = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Family = New System.Windows.Forms.TabPage
        Me.DgvMstEmployeefamily = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_WorkExp = New System.Windows.Forms.TabPage
        Me.DgvMstEmployeeworkexp = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Relation = New System.Windows.Forms.TabPage
        Me.DgvMstEmployeerelation = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.obj_employee_createdate = New System.Windows.Forms.TextBox
        Me.lbl_employee_createby = New System.Windows.Forms.Label
        Me.obj_employee_createby = New System.Windows.Forms.TextBox
        Me.lbl_employee_modifydate = New System.Windows.Forms.Label
        Me.obj_employee_modifydate = New System.Windows.Forms.TextBox
        Me.lbl_employee_modifyby = New System.Windows.Forms.Label
        Me.obj_employee_modifyby = New System.Windows.Forms.TextBox
        Me.lbl_employee_createdate = New System.Windows.Forms.Label
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_employee_CostCenter = New System.Windows.Forms.Label
        Me.obj_Position_id = New System.Windows.Forms.TextBox
        Me.obj_Grade_id = New System.Windows.Forms.TextBox
        Me.obj_Unit_id = New System.Windows.Forms.TextBox
        Me.obj_Department_id = New System.Windows.Forms.TextBox
        Me.obj_Division_id = New System.Windows.Forms.TextBox
        Me.obj_Office_id = New System.Windows.Forms.TextBox
        Me.obj_Company_id = New System.Windows.Forms.TextBox
        Me.obj_Employee_jamsostek = New System.Windows.Forms.Label
        Me.obj_employee_fingerid = New System.Windows.Forms.Label
        Me.obj_Employee_Idno = New System.Windows.Forms.Label
        Me.obj_Employee_npwp = New System.Windows.Forms.Label
        Me.obj_employeetypedetail_id = New System.Windows.Forms.TextBox
        Me.obj_employeetype_id = New System.Windows.Forms.TextBox
        Me.obj_Ptkp_id = New System.Windows.Forms.TextBox
        Me.obj_Employee_outdate = New System.Windows.Forms.Label
        Me.obj_Employee_entrydate = New System.Windows.Forms.TextBox
        Me.obj_Employee_name = New System.Windows.Forms.Label
        Me.obj_Employee_personalid = New System.Windows.Forms.Label
        Me.lbl_costcenter = New System.Windows.Forms.Label
        Me.lbl_employee_fingerid = New System.Windows.Forms.Label
        Me.lbl_Employee_Idno = New System.Windows.Forms.Label
        Me.lbl_jamsostekflag = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnPhoto = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.obj_Employee_id = New System.Windows.Forms.TextBox
        Me.lbl_Employee_id = New System.Windows.Forms.Label
        Me.lbl_Employee_name = New System.Windows.Forms.Label
        Me.lbl_Employee_personalid = New System.Windows.Forms.Label
        Me.lbl_Employee_entrydate = New System.Windows.Forms.Label
        Me.lbl_Employee_outdate = New System.Windows.Forms.Label
        Me.lbl_Employee_jamsostek = New System.Windows.Forms.Label
        Me.lbl_Employee_npwp = New System.Windows.Forms.Label
        Me.lbl_Division_id = New System.Windows.Forms.Label
        Me.lbl_Department_id = New System.Windows.Forms.Label
        Me.lbl_Unit_id = New System.Windows.Forms.Label
        Me.lbl_Grade_id = New System.Windows.Forms.Label
        Me.obj_Employee_photo = New System.Windows.Forms.TextBox
        Me.lbl_Employee_photo = New System.Windows.Forms.Label
        Me.lbl_Position_id = New System.Windows.Forms.Label
        Me.obj_Employee_deleted = New System.Windows.Forms.CheckBox
        Me.lbl_employeetype_id = New System.Windows.Forms.Label
        Me.lbl_employeetypedetail_id = New System.Windows.Forms.Label
        Me.lbl_Ptkp_id = New System.Windows.Forms.Label
        Me.lbl_Office_id = New System.Windows.Forms.Label
        Me.lbl_Company_id = New System.Windows.Forms.Label
        Me.obj_Employee_jamsostekflag = New System.Windows.Forms.CheckBox
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Personal.SuspendLayout()
        Me.ftabDataDetil_Address.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvMstEmployeeeducation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Family.SuspendLayout()
        CType(Me.DgvMstEmployeefamily, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_WorkExp.SuspendLayout()
        CType(Me.DgvMstEmployeeworkexp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Relation.SuspendLayout()
        CType(Me.DgvMstEmployeerelation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Record.SuspendLayout()
        Me.PnlDataMaster.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ftabMain
        '
        Me.ftabMain.Controls.Add(Me.ftabMain_Disabled)
        Me.ftabMain.Controls.Add(Me.ftabMain_Data)
        Me.ftabMain.Location = New System.Drawing.Point(3, 28)
        Me.ftabMain.myBackColor = System.Drawing.Color.White
        Me.ftabMain.Name = "ftabMain"
        Me.ftabMain.SelectedIndex = 0
        Me.ftabMain.Size = New System.Drawing.Size(747, 517)
        Me.ftabMain.TabIndex = 1
        '
        'ftabMain_Disabled
        '
        Me.ftabMain_Disabled.Location = New System.Drawing.Point(4, 25)
        Me.ftabMain_Disabled.Name = "ftabMain_Disabled"
        Me.ftabMain_Disabled.Size = New System.Drawing.Size(739, 488)
        Me.ftabMain_Disabled.TabIndex = 2
        Me.ftabMain_Disabled.Text = "Disabled"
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Personal)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Address)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Family)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_WorkExp)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Relation)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 216)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.WhiteSmoke
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 234)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Personal
        '
        Me.ftabDataDetil_Personal.BackColor = System.Drawing.Color.MistyRose
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_weight)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_height)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_bloodtype)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_maritalstatus)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_religion)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_race_name)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_citizenship)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_gender)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_placeofbirthname)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_dateofbirth)
        Me.ftabDataDetil_Personal.Controls.Add(Me.Label3)
        Me.ftabDataDetil_Personal.Controls.Add(Me.Label2)
        Me.ftabDataDetil_Personal.Controls.Add(Me.btn_race)
        Me.ftabDataDetil_Personal.Controls.Add(Me.btn_placeofbirth)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Employee_placeofbirthid)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_bloodtype)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_maritalstatus)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_religion)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_gender)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_dateofbirth)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_citizenship)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_placeofbirthid)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_height)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Employee_weight)
        Me.ftabDataDetil_Personal.Controls.Add(Me.obj_Race_id)
        Me.ftabDataDetil_Personal.Controls.Add(Me.lbl_Race_id)
        Me.ftabDataDetil_Personal.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Personal.Name = "ftabDataDetil_Personal"
        Me.ftabDataDetil_Personal.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Personal.Size = New System.Drawing.Size(719, 205)
        Me.ftabDataDetil_Personal.TabIndex = 0
        Me.ftabDataDetil_Personal.Text = "Personal"
        '
        'obj_Employee_weight
        '
        Me.obj_Employee_weight.Location = New System.Drawing.Point(478, 154)
        Me.obj_Employee_weight.Name = "obj_Employee_weight"
        Me.obj_Employee_weight.Size = New System.Drawing.Size(55, 20)
        Me.obj_Employee_weight.TabIndex = 41
        '
        'obj_Employee_height
        '
        Me.obj_Employee_height.Location = New System.Drawing.Point(478, 127)
        Me.obj_Employee_height.Name = "obj_Employee_height"
        Me.obj_Employee_height.Size = New System.Drawing.Size(55, 20)
        Me.obj_Employee_height.TabIndex = 40
        '
        'obj_Employee_bloodtype
        '
        Me.obj_Employee_bloodtype.Location = New System.Drawing.Point(477, 99)
        Me.obj_Employee_bloodtype.Name = "obj_Employee_bloodtype"
        Me.obj_Employee_bloodtype.ReadOnly = True
        Me.obj_Employee_bloodtype.Size = New System.Drawing.Size(56, 20)
        Me.obj_Employee_bloodtype.TabIndex = 39
        '
        'obj_Employee_maritalstatus
        '
        Me.obj_Employee_maritalstatus.Location = New System.Drawing.Point(477, 73)
        Me.obj_Employee_maritalstatus.Name = "obj_Employee_maritalstatus"
        Me.obj_Employee_maritalstatus.ReadOnly = True
        Me.obj_Employee_maritalstatus.Size = New System.Drawing.Size(138, 20)
        Me.obj_Employee_maritalstatus.TabIndex = 38
        '
        'obj_Employee_religion
        '
        Me.obj_Employee_religion.Location = New System.Drawing.Point(477, 47)
        Me.obj_Employee_religion.Name = "obj_Employee_religion"
        Me.obj_Employee_religion.ReadOnly = True
        Me.obj_Employee_religion.Size = New System.Drawing.Size(138, 20)
        Me.obj_Employee_religion.TabIndex = 37
        '
        'obj_race_name
        '
        Me.obj_race_name.Location = New System.Drawing.Point(145, 155)
        Me.obj_race_name.Name = "obj_race_name"
        Me.obj_race_name.Size = New System.Drawing.Size(118, 20)
        Me.obj_race_name.TabIndex = 36
        '
        'obj_Employee_citizenship
        '
        Me.obj_Employee_citizenship.Location = New System.Drawing.Point(145, 128)
        Me.obj_Employee_citizenship.Name = "obj_Employee_citizenship"
        Me.obj_Employee_citizenship.Size = New System.Drawing.Size(145, 20)
        Me.obj_Employee_citizenship.TabIndex = 35
        Me.obj_Employee_citizenship.Text = "obj_Employee_citizenship1"
        '
        'obj_Employee_gender
        '
        Me.obj_Employee_gender.Location = New System.Drawing.Point(144, 102)
        Me.obj_Employee_gender.Name = "obj_Employee_gender"
        Me.obj_Employee_gender.ReadOnly = True
        Me.obj_Employee_gender.Size = New System.Drawing.Size(119, 20)
        Me.obj_Employee_gender.TabIndex = 34
        '
        'obj_Employee_placeofbirthname
        '
        Me.obj_Employee_placeofbirthname.Location = New System.Drawing.Point(144, 76)
        Me.obj_Employee_placeofbirthname.Name = "obj_Employee_placeofbirthname"
        Me.obj_Employee_placeofbirthname.Size = New System.Drawing.Size(119, 20)
        Me.obj_Employee_placeofbirthname.TabIndex = 33
        '
        'obj_Employee_dateofbirth
        '
        Me.obj_Employee_dateofbirth.Location = New System.Drawing.Point(144, 49)
        Me.obj_Employee_dateofbirth.Name = "obj_Employee_dateofbirth"
        Me.obj_Employee_dateofbirth.ReadOnly = True
        Me.obj_Employee_dateofbirth.Size = New System.Drawing.Size(83, 20)
        Me.obj_Employee_dateofbirth.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(539, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 20)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "KG"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(539, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Meter"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_race
        '
        Me.btn_race.Enabled = False
        Me.btn_race.Location = New System.Drawing.Point(266, 154)
        Me.btn_race.Name = "btn_race"
        Me.btn_race.Size = New System.Drawing.Size(26, 23)
        Me.btn_race.TabIndex = 27
        Me.btn_race.Text = "..."
        Me.btn_race.UseVisualStyleBackColor = True
        Me.btn_race.Visible = False
        '
        'btn_placeofbirth
        '
        Me.btn_placeofbirth.Enabled = False
        Me.btn_placeofbirth.Location = New System.Drawing.Point(266, 75)
        Me.btn_placeofbirth.Name = "btn_placeofbirth"
        Me.btn_placeofbirth.Size = New System.Drawing.Size(26, 23)
        Me.btn_placeofbirth.TabIndex = 26
        Me.btn_placeofbirth.Text = "..."
        Me.btn_placeofbirth.UseVisualStyleBackColor = True
        Me.btn_placeofbirth.Visible = False
        '
        'obj_Employee_placeofbirthid
        '
        Me.obj_Employee_placeofbirthid.BackColor = System.Drawing.Color.MistyRose
        Me.obj_Employee_placeofbirthid.ForeColor = System.Drawing.Color.MistyRose
        Me.obj_Employee_placeofbirthid.Location = New System.Drawing.Point(297, 76)
        Me.obj_Employee_placeofbirthid.Name = "obj_Employee_placeofbirthid"
        Me.obj_Employee_placeofbirthid.Size = New System.Drawing.Size(47, 20)
        Me.obj_Employee_placeofbirthid.TabIndex = 17
        '
        'lbl_Employee_bloodtype
        '
        Me.lbl_Employee_bloodtype.Location = New System.Drawing.Point(395, 99)
        Me.lbl_Employee_bloodtype.Name = "lbl_Employee_bloodtype"
        Me.lbl_Employee_bloodtype.Size = New System.Drawing.Size(70, 21)
        Me.lbl_Employee_bloodtype.TabIndex = 0
        Me.lbl_Employee_bloodtype.Text = "Blood type"
        Me.lbl_Employee_bloodtype.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_maritalstatus
        '
        Me.lbl_Employee_maritalstatus.Location = New System.Drawing.Point(340, 73)
        Me.lbl_Employee_maritalstatus.Name = "lbl_Employee_maritalstatus"
        Me.lbl_Employee_maritalstatus.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_maritalstatus.TabIndex = 0
        Me.lbl_Employee_maritalstatus.Text = "Marital Status"
        Me.lbl_Employee_maritalstatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_religion
        '
        Me.lbl_Employee_religion.Location = New System.Drawing.Point(340, 47)
        Me.lbl_Employee_religion.Name = "lbl_Employee_religion"
        Me.lbl_Employee_religion.Size = New System.Drawing.Size(125, 13)
        Me.lbl_Employee_religion.TabIndex = 0
        Me.lbl_Employee_religion.Text = "Religion"
        Me.lbl_Employee_religion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_gender
        '
        Me.lbl_Employee_gender.Location = New System.Drawing.Point(67, 102)
        Me.lbl_Employee_gender.Name = "lbl_Employee_gender"
        Me.lbl_Employee_gender.Size = New System.Drawing.Size(65, 20)
        Me.lbl_Employee_gender.TabIndex = 0
        Me.lbl_Employee_gender.Text = "Gender"
        Me.lbl_Employee_gender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_dateofbirth
        '
        Me.lbl_Employee_dateofbirth.Location = New System.Drawing.Point(64, 48)
        Me.lbl_Employee_dateofbirth.Name = "lbl_Employee_dateofbirth"
        Me.lbl_Employee_dateofbirth.Size = New System.Drawing.Size(68, 20)
        Me.lbl_Employee_dateofbirth.TabIndex = 0
        Me.lbl_Employee_dateofbirth.Text = "Date of birth"
        Me.lbl_Employee_dateofbirth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_citizenship
        '
        Me.lbl_Employee_citizenship.Location = New System.Drawing.Point(43, 128)
        Me.lbl_Employee_citizenship.Name = "lbl_Employee_citizenship"
        Me.lbl_Employee_citizenship.Size = New System.Drawing.Size(90, 20)
        Me.lbl_Employee_citizenship.TabIndex = 0
        Me.lbl_Employee_citizenship.Text = "Citizenship"
        Me.lbl_Employee_citizenship.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_placeofbirthid
        '
        Me.lbl_Employee_placeofbirthid.Location = New System.Drawing.Point(43, 75)
        Me.lbl_Employee_placeofbirthid.Name = "lbl_Employee_placeofbirthid"
        Me.lbl_Employee_placeofbirthid.Size = New System.Drawing.Size(89, 20)
        Me.lbl_Employee_placeofbirthid.TabIndex = 0
        Me.lbl_Employee_placeofbirthid.Text = "Place of birth"
        Me.lbl_Employee_placeofbirthid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_height
        '
        Me.lbl_Employee_height.Location = New System.Drawing.Point(419, 127)
        Me.lbl_Employee_height.Name = "lbl_Employee_height"
        Me.lbl_Employee_height.Size = New System.Drawing.Size(47, 20)
        Me.lbl_Employee_height.TabIndex = 0
        Me.lbl_Employee_height.Text = "Height"
        Me.lbl_Employee_height.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_weight
        '
        Me.lbl_Employee_weight.Location = New System.Drawing.Point(419, 154)
        Me.lbl_Employee_weight.Name = "lbl_Employee_weight"
        Me.lbl_Employee_weight.Size = New System.Drawing.Size(47, 20)
        Me.lbl_Employee_weight.TabIndex = 0
        Me.lbl_Employee_weight.Text = "Weight"
        Me.lbl_Employee_weight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Race_id
        '
        Me.obj_Race_id.BackColor = System.Drawing.Color.MistyRose
        Me.obj_Race_id.ForeColor = System.Drawing.Color.MistyRose
        Me.obj_Race_id.Location = New System.Drawing.Point(297, 155)
        Me.obj_Race_id.Name = "obj_Race_id"
        Me.obj_Race_id.Size = New System.Drawing.Size(47, 20)
        Me.obj_Race_id.TabIndex = 20
        '
        'lbl_Race_id
        '
        Me.lbl_Race_id.Location = New System.Drawing.Point(90, 155)
        Me.lbl_Race_id.Name = "lbl_Race_id"
        Me.lbl_Race_id.Size = New System.Drawing.Size(44, 20)
        Me.lbl_Race_id.TabIndex = 0
        Me.lbl_Race_id.Text = "Race"
        Me.lbl_Race_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ftabDataDetil_Address
        '
        Me.ftabDataDetil_Address.BackColor = System.Drawing.Color.Khaki
        Me.ftabDataDetil_Address.Controls.Add(Me.obj_Employee_notelp2)
        Me.ftabDataDetil_Address.Controls.Add(Me.obj_Employee_notelp1)
        Me.ftabDataDetil_Address.Controls.Add(Me.obj_Employee_address1)
        Me.ftabDataDetil_Address.Controls.Add(Me.lbl_Employee_notelp1)
        Me.ftabDataDetil_Address.Controls.Add(Me.lbl_Employee_address2)
        Me.ftabDataDetil_Address.Controls.Add(Me.lbl_Employee_notelp2)
        Me.ftabDataDetil_Address.Controls.Add(Me.obj_Employee_address2)
        Me.ftabDataDetil_Address.Controls.Add(Me.lbl_Employee_address1)
        Me.ftabDataDetil_Address.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Address.Name = "ftabDataDetil_Address"
        Me.ftabDataDetil_Address.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Address.Size = New System.Drawing.Size(719, 205)
        Me.ftabDataDetil_Address.TabIndex = 0
        Me.ftabDataDetil_Address.Text = "Address"
        '
        'obj_Employee_notelp2
        '
        Me.obj_Employee_notelp2.Location = New System.Drawing.Point(447, 110)
        Me.obj_Employee_notelp2.Name = "obj_Employee_notelp2"
        Me.obj_Employee_notelp2.Size = New System.Drawing.Size(166, 20)
        Me.obj_Employee_notelp2.TabIndex = 11
        Me.obj_Employee_notelp2.Text = "obj_Employee_notelp11"
        '
        'obj_Employee_notelp1
        '
        Me.obj_Employee_notelp1.Location = New System.Drawing.Point(114, 109)
        Me.obj_Employee_notelp1.Name = "obj_Employee_notelp1"
        Me.obj_Employee_notelp1.Size = New System.Drawing.Size(166, 20)
        Me.obj_Employee_notelp1.TabIndex = 10
        Me.obj_Employee_notelp1.Text = "obj_Employee_notelp11"
        '
        'obj_Employee_address1
        '
        Me.obj_Employee_address1.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Employee_address1.Location = New System.Drawing.Point(114, 59)
        Me.obj_Employee_address1.Multiline = True
        Me.obj_Employee_address1.Name = "obj_Employee_address1"
        Me.obj_Employee_address1.ReadOnly = True
        Me.obj_Employee_address1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Employee_address1.Size = New System.Drawing.Size(219, 44)
        Me.obj_Employee_address1.TabIndex = 6
        '
        'lbl_Employee_notelp1
        '
        Me.lbl_Employee_notelp1.Location = New System.Drawing.Point(26, 109)
        Me.lbl_Employee_notelp1.Name = "lbl_Employee_notelp1"
        Me.lbl_Employee_notelp1.Size = New System.Drawing.Size(77, 20)
        Me.lbl_Employee_notelp1.TabIndex = 5
        Me.lbl_Employee_notelp1.Text = "Phone"
        Me.lbl_Employee_notelp1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_address2
        '
        Me.lbl_Employee_address2.Location = New System.Drawing.Point(369, 59)
        Me.lbl_Employee_address2.Name = "lbl_Employee_address2"
        Me.lbl_Employee_address2.Size = New System.Drawing.Size(66, 35)
        Me.lbl_Employee_address2.TabIndex = 2
        Me.lbl_Employee_address2.Text = "Current Address"
        Me.lbl_Employee_address2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_notelp2
        '
        Me.lbl_Employee_notelp2.Location = New System.Drawing.Point(372, 110)
        Me.lbl_Employee_notelp2.Name = "lbl_Employee_notelp2"
        Me.lbl_Employee_notelp2.Size = New System.Drawing.Size(63, 20)
        Me.lbl_Employee_notelp2.TabIndex = 3
        Me.lbl_Employee_notelp2.Text = "Phone"
        Me.lbl_Employee_notelp2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_address2
        '
        Me.obj_Employee_address2.BackColor = System.Drawing.SystemColors.Info
        Me.obj_Employee_address2.Location = New System.Drawing.Point(447, 59)
        Me.obj_Employee_address2.Multiline = True
        Me.obj_Employee_address2.Name = "obj_Employee_address2"
        Me.obj_Employee_address2.ReadOnly = True
        Me.obj_Employee_address2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.obj_Employee_address2.Size = New System.Drawing.Size(209, 44)
        Me.obj_Employee_address2.TabIndex = 7
        '
        'lbl_Employee_address1
        '
        Me.lbl_Employee_address1.Location = New System.Drawing.Point(0, 59)
        Me.lbl_Employee_address1.Name = "lbl_Employee_address1"
        Me.lbl_Employee_address1.Size = New System.Drawing.Size(102, 20)
        Me.lbl_Employee_address1.TabIndex = 4
        Me.lbl_Employee_address1.Text = "Identity Address"
        Me.lbl_Employee_address1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.MintCream
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvMstEmployeeeducation)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 205)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Education"
        '
        'DgvMstEmployeeeducation
        '
        Me.DgvMstEmployeeeducation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstEmployeeeducation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstEmployeeeducation.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstEmployeeeducation.Name = "DgvMstEmployeeeducation"
        Me.DgvMstEmployeeeducation.Size = New System.Drawing.Size(713, 199)
        Me.DgvMstEmployeeeducation.TabIndex = 0
        '
        'ftabDataDetil_Family
        '
        Me.ftabDataDetil_Family.BackColor = System.Drawing.Color.Violet
        Me.ftabDataDetil_Family.Controls.Add(Me.DgvMstEmployeefamily)
        Me.ftabDataDetil_Family.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Family.Name = "ftabDataDetil_Family"
        Me.ftabDataDetil_Family.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Family.Size = New System.Drawing.Size(719, 205)
        Me.ftabDataDetil_Family.TabIndex = 0
        Me.ftabDataDetil_Family.Text = "Family"
        '
        'DgvMstEmployeefamily
        '
        Me.DgvMstEmployeefamily.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstEmployeefamily.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstEmployeefamily.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstEmployeefamily.Name = "DgvMstEmployeefamily"
        Me.DgvMstEmployeefamily.Size = New System.Drawing.Size(713, 199)
        Me.DgvMstEmployeefamily.TabIndex = 0
        '
        'ftabDataDetil_WorkExp
        '
        Me.ftabDataDetil_WorkExp.BackColor = System.Drawing.Color.YellowGreen
        Me.ftabDataDetil_WorkExp.Controls.Add(Me.DgvMstEmployeeworkexp)
        Me.ftabDataDetil_WorkExp.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_WorkExp.Name = "ftabDataDetil_WorkExp"
        Me.ftabDataDetil_WorkExp.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_WorkExp.Size = New System.Drawing.Size(719, 205)
        Me.ftabDataDetil_WorkExp.TabIndex = 0
        Me.ftabDataDetil_WorkExp.Text = "Work Exp"
        '
        'DgvMstEmployeeworkexp
        '
        Me.DgvMstEmployeeworkexp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstEmployeeworkexp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstEmployeeworkexp.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstEmployeeworkexp.Name = "DgvMstEmployeeworkexp"
        Me.DgvMstEmployeeworkexp.Size = New System.Drawing.Size(713, 199)
        Me.DgvMstEmployeeworkexp.TabIndex = 0
        '
        'ftabDataDetil_Relation
        '
        Me.ftabDataDetil_Relation.BackColor = System.Drawing.Color.LavenderBlush
        Me.ftabDataDetil_Relation.Controls.Add(Me.DgvMstEmployeerelation)
        Me.ftabDataDetil_Relation.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Relation.Name = "ftabDataDetil_Relation"
        Me.ftabDataDetil_Relation.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Relation.Size = New System.Drawing.Size(719, 205)
        Me.ftabDataDetil_Relation.TabIndex = 0
        Me.ftabDataDetil_Relation.Text = "Family Ref"
        '
        'DgvMstEmployeerelation
        '
        Me.DgvMstEmployeerelation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstEmployeerelation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstEmployeerelation.Location = New System.Drawing.Point(3, 3)
        Me.DgvMstEmployeerelation.Name = "DgvMstEmployeerelation"
        Me.DgvMstEmployeerelation.Size = New System.Drawing.Size(713, 199)
        Me.DgvMstEmployeerelation.TabIndex = 0
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_employee_createdate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_employee_createby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_employee_modifydate)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_employee_modifyby)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_employee_createdate)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 205)
        Me.ftabDataDetil_Record.TabIndex = 0
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'obj_employee_createdate
        '
        Me.obj_employee_createdate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_createdate.Location = New System.Drawing.Point(222, 51)
        Me.obj_employee_createdate.Name = "obj_employee_createdate"
        Me.obj_employee_createdate.Size = New System.Drawing.Size(123, 20)
        Me.obj_employee_createdate.TabIndex = 1
        '
        'lbl_employee_createby
        '
        Me.lbl_employee_createby.Location = New System.Drawing.Point(366, 77)
        Me.lbl_employee_createby.Name = "lbl_employee_createby"
        Me.lbl_employee_createby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_createby.TabIndex = 0
        Me.lbl_employee_createby.Text = "Create by"
        Me.lbl_employee_createby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_employee_createby
        '
        Me.obj_employee_createby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_createby.Location = New System.Drawing.Point(503, 77)
        Me.obj_employee_createby.Name = "obj_employee_createby"
        Me.obj_employee_createby.Size = New System.Drawing.Size(123, 20)
        Me.obj_employee_createby.TabIndex = 1
        '
        'lbl_employee_modifydate
        '
        Me.lbl_employee_modifydate.Location = New System.Drawing.Point(366, 51)
        Me.lbl_employee_modifydate.Name = "lbl_employee_modifydate"
        Me.lbl_employee_modifydate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_modifydate.TabIndex = 0
        Me.lbl_employee_modifydate.Text = "Modify date"
        Me.lbl_employee_modifydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_employee_modifydate
        '
        Me.obj_employee_modifydate.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_modifydate.Location = New System.Drawing.Point(503, 51)
        Me.obj_employee_modifydate.Name = "obj_employee_modifydate"
        Me.obj_employee_modifydate.Size = New System.Drawing.Size(123, 20)
        Me.obj_employee_modifydate.TabIndex = 1
        '
        'lbl_employee_modifyby
        '
        Me.lbl_employee_modifyby.Location = New System.Drawing.Point(85, 77)
        Me.lbl_employee_modifyby.Name = "lbl_employee_modifyby"
        Me.lbl_employee_modifyby.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_modifyby.TabIndex = 0
        Me.lbl_employee_modifyby.Text = "Modify by"
        Me.lbl_employee_modifyby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_employee_modifyby
        '
        Me.obj_employee_modifyby.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_employee_modifyby.Location = New System.Drawing.Point(222, 77)
        Me.obj_employee_modifyby.Name = "obj_employee_modifyby"
        Me.obj_employee_modifyby.Size = New System.Drawing.Size(123, 20)
        Me.obj_employee_modifyby.TabIndex = 1
        '
        'lbl_employee_createdate
        '
        Me.lbl_employee_createdate.Location = New System.Drawing.Point(85, 51)
        Me.lbl_employee_createdate.Name = "lbl_employee_createdate"
        Me.lbl_employee_createdate.Size = New System.Drawing.Size(125, 13)
        Me.lbl_employee_createdate.TabIndex = 0
        Me.lbl_employee_createdate.Text = "Create date"
        Me.lbl_employee_createdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_employee_CostCenter)
        Me.PnlDataMaster.Controls.Add(Me.obj_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Unit_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Company_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_jamsostek)
        Me.PnlDataMaster.Controls.Add(Me.obj_employee_fingerid)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_Idno)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_npwp)
        Me.PnlDataMaster.Controls.Add(Me.obj_employeetypedetail_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_employeetype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Ptkp_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_outdate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_costcenter)
        Me.PnlDataMaster.Controls.Add(Me.lbl_employee_fingerid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_Idno)
        Me.PnlDataMaster.Controls.Add(Me.lbl_jamsostekflag)
        Me.PnlDataMaster.Controls.Add(Me.PictureBox1)
        Me.PnlDataMaster.Controls.Add(Me.btnPhoto)
        Me.PnlDataMaster.Controls.Add(Me.Label1)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_personalid)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_entrydate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_outdate)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_jamsostek)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_npwp)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Division_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Department_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Unit_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Grade_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_photo)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Employee_photo)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Position_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_deleted)
        Me.PnlDataMaster.Controls.Add(Me.lbl_employeetype_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_employeetypedetail_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Ptkp_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Office_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Company_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Employee_jamsostekflag)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_employee_CostCenter
        '
        Me.obj_employee_CostCenter.Location = New System.Drawing.Point(535, 162)
        Me.obj_employee_CostCenter.Name = "obj_employee_CostCenter"
        Me.obj_employee_CostCenter.Size = New System.Drawing.Size(156, 20)
        Me.obj_employee_CostCenter.TabIndex = 51
        Me.obj_employee_CostCenter.Text = "obj_employee_CostCenter1"
        Me.obj_employee_CostCenter.Visible = False
        '
        'obj_Position_id
        '
        Me.obj_Position_id.Location = New System.Drawing.Point(535, 139)
        Me.obj_Position_id.Name = "obj_Position_id"
        Me.obj_Position_id.ReadOnly = True
        Me.obj_Position_id.Size = New System.Drawing.Size(177, 20)
        Me.obj_Position_id.TabIndex = 50
        '
        'obj_Grade_id
        '
        Me.obj_Grade_id.Location = New System.Drawing.Point(535, 117)
        Me.obj_Grade_id.Name = "obj_Grade_id"
        Me.obj_Grade_id.ReadOnly = True
        Me.obj_Grade_id.Size = New System.Drawing.Size(177, 20)
        Me.obj_Grade_id.TabIndex = 49
        '
        'obj_Unit_id
        '
        Me.obj_Unit_id.Location = New System.Drawing.Point(535, 95)
        Me.obj_Unit_id.Name = "obj_Unit_id"
        Me.obj_Unit_id.ReadOnly = True
        Me.obj_Unit_id.Size = New System.Drawing.Size(177, 20)
        Me.obj_Unit_id.TabIndex = 48
        '
        'obj_Department_id
        '
        Me.obj_Department_id.Location = New System.Drawing.Point(535, 72)
        Me.obj_Department_id.Name = "obj_Department_id"
        Me.obj_Department_id.ReadOnly = True
        Me.obj_Department_id.Size = New System.Drawing.Size(177, 20)
        Me.obj_Department_id.TabIndex = 47
        '
        'obj_Division_id
        '
        Me.obj_Division_id.Location = New System.Drawing.Point(535, 49)
        Me.obj_Division_id.Name = "obj_Division_id"
        Me.obj_Division_id.ReadOnly = True
        Me.obj_Division_id.Size = New System.Drawing.Size(177, 20)
        Me.obj_Division_id.TabIndex = 46
        '
        'obj_Office_id
        '
        Me.obj_Office_id.Location = New System.Drawing.Point(535, 27)
        Me.obj_Office_id.Name = "obj_Office_id"
        Me.obj_Office_id.ReadOnly = True
        Me.obj_Office_id.Size = New System.Drawing.Size(177, 20)
        Me.obj_Office_id.TabIndex = 45
        '
        'obj_Company_id
        '
        Me.obj_Company_id.Location = New System.Drawing.Point(535, 4)
        Me.obj_Company_id.Name = "obj_Company_id"
        Me.obj_Company_id.ReadOnly = True
        Me.obj_Company_id.Size = New System.Drawing.Size(177, 20)
        Me.obj_Company_id.TabIndex = 44
        '
        'obj_Employee_jamsostek
        '
        Me.obj_Employee_jamsostek.Location = New System.Drawing.Point(172, 185)
        Me.obj_Employee_jamsostek.Name = "obj_Employee_jamsostek"
        Me.obj_Employee_jamsostek.Size = New System.Drawing.Size(155, 20)
        Me.obj_Employee_jamsostek.TabIndex = 43
        Me.obj_Employee_jamsostek.Text = "obj_Employee_jamsostek"
        '
        'obj_employee_fingerid
        '
        Me.obj_employee_fingerid.Location = New System.Drawing.Point(346, 162)
        Me.obj_employee_fingerid.Name = "obj_employee_fingerid"
        Me.obj_employee_fingerid.Size = New System.Drawing.Size(91, 20)
        Me.obj_employee_fingerid.TabIndex = 42
        Me.obj_employee_fingerid.Text = "obj_employee_fingerid"
        '
        'obj_Employee_Idno
        '
        Me.obj_Employee_Idno.Location = New System.Drawing.Point(172, 163)
        Me.obj_Employee_Idno.Name = "obj_Employee_Idno"
        Me.obj_Employee_Idno.Size = New System.Drawing.Size(113, 20)
        Me.obj_Employee_Idno.TabIndex = 41
        Me.obj_Employee_Idno.Text = "obj_Employee_Idno"
        '
        'obj_Employee_npwp
        '
        Me.obj_Employee_npwp.Location = New System.Drawing.Point(172, 141)
        Me.obj_Employee_npwp.Name = "obj_Employee_npwp"
        Me.obj_Employee_npwp.Size = New System.Drawing.Size(156, 20)
        Me.obj_Employee_npwp.TabIndex = 40
        Me.obj_Employee_npwp.Text = "obj_Employee_npwp"
        '
        'obj_employeetypedetail_id
        '
        Me.obj_employeetypedetail_id.Location = New System.Drawing.Point(172, 118)
        Me.obj_employeetypedetail_id.Name = "obj_employeetypedetail_id"
        Me.obj_employeetypedetail_id.ReadOnly = True
        Me.obj_employeetypedetail_id.Size = New System.Drawing.Size(156, 20)
        Me.obj_employeetypedetail_id.TabIndex = 39
        '
        'obj_employeetype_id
        '
        Me.obj_employeetype_id.Location = New System.Drawing.Point(172, 95)
        Me.obj_employeetype_id.Name = "obj_employeetype_id"
        Me.obj_employeetype_id.ReadOnly = True
        Me.obj_employeetype_id.Size = New System.Drawing.Size(113, 20)
        Me.obj_employeetype_id.TabIndex = 38
        '
        'obj_Ptkp_id
        '
        Me.obj_Ptkp_id.Location = New System.Drawing.Point(357, 95)
        Me.obj_Ptkp_id.Name = "obj_Ptkp_id"
        Me.obj_Ptkp_id.ReadOnly = True
        Me.obj_Ptkp_id.Size = New System.Drawing.Size(80, 20)
        Me.obj_Ptkp_id.TabIndex = 37
        '
        'obj_Employee_outdate
        '
        Me.obj_Employee_outdate.Location = New System.Drawing.Point(358, 71)
        Me.obj_Employee_outdate.Name = "obj_Employee_outdate"
        Me.obj_Employee_outdate.Size = New System.Drawing.Size(80, 20)
        Me.obj_Employee_outdate.TabIndex = 36
        Me.obj_Employee_outdate.Text = "obj_Employee_outdate"
        '
        'obj_Employee_entrydate
        '
        Me.obj_Employee_entrydate.Location = New System.Drawing.Point(172, 70)
        Me.obj_Employee_entrydate.Name = "obj_Employee_entrydate"
        Me.obj_Employee_entrydate.ReadOnly = True
        Me.obj_Employee_entrydate.Size = New System.Drawing.Size(80, 20)
        Me.obj_Employee_entrydate.TabIndex = 35
        '
        'obj_Employee_name
        '
        Me.obj_Employee_name.Location = New System.Drawing.Point(174, 52)
        Me.obj_Employee_name.Name = "obj_Employee_name"
        Me.obj_Employee_name.Size = New System.Drawing.Size(230, 18)
        Me.obj_Employee_name.TabIndex = 34
        Me.obj_Employee_name.Text = "obj_Employee_name"
        '
        'obj_Employee_personalid
        '
        Me.obj_Employee_personalid.Location = New System.Drawing.Point(172, 33)
        Me.obj_Employee_personalid.Name = "obj_Employee_personalid"
        Me.obj_Employee_personalid.Size = New System.Drawing.Size(180, 18)
        Me.obj_Employee_personalid.TabIndex = 33
        Me.obj_Employee_personalid.Text = "obj_Employee_personalid"
        '
        'lbl_costcenter
        '
        Me.lbl_costcenter.AutoSize = True
        Me.lbl_costcenter.Location = New System.Drawing.Point(462, 166)
        Me.lbl_costcenter.Name = "lbl_costcenter"
        Me.lbl_costcenter.Size = New System.Drawing.Size(62, 13)
        Me.lbl_costcenter.TabIndex = 32
        Me.lbl_costcenter.Text = "Cost Center"
        '
        'lbl_employee_fingerid
        '
        Me.lbl_employee_fingerid.AutoSize = True
        Me.lbl_employee_fingerid.Location = New System.Drawing.Point(290, 167)
        Me.lbl_employee_fingerid.Name = "lbl_employee_fingerid"
        Me.lbl_employee_fingerid.Size = New System.Drawing.Size(50, 13)
        Me.lbl_employee_fingerid.TabIndex = 29
        Me.lbl_employee_fingerid.Text = "Finger ID"
        '
        'lbl_Employee_Idno
        '
        Me.lbl_Employee_Idno.AutoSize = True
        Me.lbl_Employee_Idno.Location = New System.Drawing.Point(77, 168)
        Me.lbl_Employee_Idno.Name = "lbl_Employee_Idno"
        Me.lbl_Employee_Idno.Size = New System.Drawing.Size(81, 13)
        Me.lbl_Employee_Idno.TabIndex = 28
        Me.lbl_Employee_Idno.Text = "Identity Number"
        '
        'lbl_jamsostekflag
        '
        Me.lbl_jamsostekflag.AutoSize = True
        Me.lbl_jamsostekflag.Location = New System.Drawing.Point(347, 189)
        Me.lbl_jamsostekflag.Name = "lbl_jamsostekflag"
        Me.lbl_jamsostekflag.Size = New System.Drawing.Size(58, 13)
        Me.lbl_jamsostekflag.TabIndex = 22
        Me.lbl_jamsostekflag.Text = "Registered"
        Me.lbl_jamsostekflag.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(7, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 100)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'btnPhoto
        '
        Me.btnPhoto.Enabled = False
        Me.btnPhoto.Location = New System.Drawing.Point(662, 183)
        Me.btnPhoto.Name = "btnPhoto"
        Me.btnPhoto.Size = New System.Drawing.Size(50, 23)
        Me.btnPhoto.TabIndex = 16
        Me.btnPhoto.Text = "Browse"
        Me.btnPhoto.UseVisualStyleBackColor = True
        Me.btnPhoto.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(321, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Deleted"
        Me.Label1.Visible = False
        '
        'obj_Employee_id
        '
        Me.obj_Employee_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Employee_id.Location = New System.Drawing.Point(172, 7)
        Me.obj_Employee_id.Name = "obj_Employee_id"
        Me.obj_Employee_id.ReadOnly = True
        Me.obj_Employee_id.Size = New System.Drawing.Size(126, 20)
        Me.obj_Employee_id.TabIndex = 0
        '
        'lbl_Employee_id
        '
        Me.lbl_Employee_id.Location = New System.Drawing.Point(109, 7)
        Me.lbl_Employee_id.Name = "lbl_Employee_id"
        Me.lbl_Employee_id.Size = New System.Drawing.Size(52, 20)
        Me.lbl_Employee_id.TabIndex = 0
        Me.lbl_Employee_id.Text = "ID"
        Me.lbl_Employee_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_name
        '
        Me.lbl_Employee_name.Location = New System.Drawing.Point(108, 51)
        Me.lbl_Employee_name.Name = "lbl_Employee_name"
        Me.lbl_Employee_name.Size = New System.Drawing.Size(52, 20)
        Me.lbl_Employee_name.TabIndex = 0
        Me.lbl_Employee_name.Text = "Name"
        Me.lbl_Employee_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_personalid
        '
        Me.lbl_Employee_personalid.Location = New System.Drawing.Point(109, 29)
        Me.lbl_Employee_personalid.Name = "lbl_Employee_personalid"
        Me.lbl_Employee_personalid.Size = New System.Drawing.Size(52, 20)
        Me.lbl_Employee_personalid.TabIndex = 0
        Me.lbl_Employee_personalid.Text = "NIK"
        Me.lbl_Employee_personalid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_entrydate
        '
        Me.lbl_Employee_entrydate.Location = New System.Drawing.Point(98, 73)
        Me.lbl_Employee_entrydate.Name = "lbl_Employee_entrydate"
        Me.lbl_Employee_entrydate.Size = New System.Drawing.Size(63, 20)
        Me.lbl_Employee_entrydate.TabIndex = 0
        Me.lbl_Employee_entrydate.Text = "Entry date"
        Me.lbl_Employee_entrydate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_outdate
        '
        Me.lbl_Employee_outdate.Location = New System.Drawing.Point(303, 74)
        Me.lbl_Employee_outdate.Name = "lbl_Employee_outdate"
        Me.lbl_Employee_outdate.Size = New System.Drawing.Size(50, 20)
        Me.lbl_Employee_outdate.TabIndex = 0
        Me.lbl_Employee_outdate.Text = "Out date"
        Me.lbl_Employee_outdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Employee_outdate.Visible = False
        '
        'lbl_Employee_jamsostek
        '
        Me.lbl_Employee_jamsostek.Location = New System.Drawing.Point(104, 185)
        Me.lbl_Employee_jamsostek.Name = "lbl_Employee_jamsostek"
        Me.lbl_Employee_jamsostek.Size = New System.Drawing.Size(59, 20)
        Me.lbl_Employee_jamsostek.TabIndex = 0
        Me.lbl_Employee_jamsostek.Text = "Jamsostek"
        Me.lbl_Employee_jamsostek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Employee_npwp
        '
        Me.lbl_Employee_npwp.Location = New System.Drawing.Point(118, 139)
        Me.lbl_Employee_npwp.Name = "lbl_Employee_npwp"
        Me.lbl_Employee_npwp.Size = New System.Drawing.Size(43, 20)
        Me.lbl_Employee_npwp.TabIndex = 0
        Me.lbl_Employee_npwp.Text = "Npwp"
        Me.lbl_Employee_npwp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Division_id
        '
        Me.lbl_Division_id.Location = New System.Drawing.Point(466, 49)
        Me.lbl_Division_id.Name = "lbl_Division_id"
        Me.lbl_Division_id.Size = New System.Drawing.Size(57, 19)
        Me.lbl_Division_id.TabIndex = 0
        Me.lbl_Division_id.Text = "Division"
        Me.lbl_Division_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Department_id
        '
        Me.lbl_Department_id.Location = New System.Drawing.Point(451, 72)
        Me.lbl_Department_id.Name = "lbl_Department_id"
        Me.lbl_Department_id.Size = New System.Drawing.Size(72, 19)
        Me.lbl_Department_id.TabIndex = 0
        Me.lbl_Department_id.Text = "Department"
        Me.lbl_Department_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Unit_id
        '
        Me.lbl_Unit_id.Location = New System.Drawing.Point(469, 95)
        Me.lbl_Unit_id.Name = "lbl_Unit_id"
        Me.lbl_Unit_id.Size = New System.Drawing.Size(54, 19)
        Me.lbl_Unit_id.TabIndex = 0
        Me.lbl_Unit_id.Text = "Unit"
        Me.lbl_Unit_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Grade_id
        '
        Me.lbl_Grade_id.Location = New System.Drawing.Point(469, 117)
        Me.lbl_Grade_id.Name = "lbl_Grade_id"
        Me.lbl_Grade_id.Size = New System.Drawing.Size(54, 17)
        Me.lbl_Grade_id.TabIndex = 0
        Me.lbl_Grade_id.Text = "Grade"
        Me.lbl_Grade_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_photo
        '
        Me.obj_Employee_photo.Location = New System.Drawing.Point(535, 183)
        Me.obj_Employee_photo.MaxLength = 1000000
        Me.obj_Employee_photo.Name = "obj_Employee_photo"
        Me.obj_Employee_photo.ReadOnly = True
        Me.obj_Employee_photo.Size = New System.Drawing.Size(120, 20)
        Me.obj_Employee_photo.TabIndex = 15
        '
        'lbl_Employee_photo
        '
        Me.lbl_Employee_photo.Location = New System.Drawing.Point(469, 183)
        Me.lbl_Employee_photo.Name = "lbl_Employee_photo"
        Me.lbl_Employee_photo.Size = New System.Drawing.Size(54, 18)
        Me.lbl_Employee_photo.TabIndex = 0
        Me.lbl_Employee_photo.Text = "Photo"
        Me.lbl_Employee_photo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Position_id
        '
        Me.lbl_Position_id.Location = New System.Drawing.Point(469, 136)
        Me.lbl_Position_id.Name = "lbl_Position_id"
        Me.lbl_Position_id.Size = New System.Drawing.Size(54, 18)
        Me.lbl_Position_id.TabIndex = 0
        Me.lbl_Position_id.Text = "Position"
        Me.lbl_Position_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_deleted
        '
        Me.obj_Employee_deleted.Location = New System.Drawing.Point(305, 7)
        Me.obj_Employee_deleted.Name = "obj_Employee_deleted"
        Me.obj_Employee_deleted.Size = New System.Drawing.Size(21, 20)
        Me.obj_Employee_deleted.TabIndex = 0
        Me.obj_Employee_deleted.Visible = False
        '
        'lbl_employeetype_id
        '
        Me.lbl_employeetype_id.Location = New System.Drawing.Point(112, 93)
        Me.lbl_employeetype_id.Name = "lbl_employeetype_id"
        Me.lbl_employeetype_id.Size = New System.Drawing.Size(48, 21)
        Me.lbl_employeetype_id.TabIndex = 0
        Me.lbl_employeetype_id.Text = "Status"
        Me.lbl_employeetype_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_employeetypedetail_id
        '
        Me.lbl_employeetypedetail_id.Location = New System.Drawing.Point(60, 116)
        Me.lbl_employeetypedetail_id.Name = "lbl_employeetypedetail_id"
        Me.lbl_employeetypedetail_id.Size = New System.Drawing.Size(100, 21)
        Me.lbl_employeetypedetail_id.TabIndex = 19
        Me.lbl_employeetypedetail_id.Text = "Status Detail"
        Me.lbl_employeetypedetail_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Ptkp_id
        '
        Me.lbl_Ptkp_id.Location = New System.Drawing.Point(291, 95)
        Me.lbl_Ptkp_id.Name = "lbl_Ptkp_id"
        Me.lbl_Ptkp_id.Size = New System.Drawing.Size(62, 20)
        Me.lbl_Ptkp_id.TabIndex = 0
        Me.lbl_Ptkp_id.Text = "Status Ptkp"
        Me.lbl_Ptkp_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Office_id
        '
        Me.lbl_Office_id.Location = New System.Drawing.Point(472, 27)
        Me.lbl_Office_id.Name = "lbl_Office_id"
        Me.lbl_Office_id.Size = New System.Drawing.Size(51, 19)
        Me.lbl_Office_id.TabIndex = 0
        Me.lbl_Office_id.Text = "Office"
        Me.lbl_Office_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Company_id
        '
        Me.lbl_Company_id.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Company_id.Location = New System.Drawing.Point(469, 6)
        Me.lbl_Company_id.Name = "lbl_Company_id"
        Me.lbl_Company_id.Size = New System.Drawing.Size(54, 23)
        Me.lbl_Company_id.TabIndex = 21
        Me.lbl_Company_id.Text = "Company"
        Me.lbl_Company_id.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'obj_Employee_jamsostekflag
        '
        Me.obj_Employee_jamsostekflag.Location = New System.Drawing.Point(333, 184)
        Me.obj_Employee_jamsostekflag.Name = "obj_Employee_jamsostekflag"
        Me.obj_Employee_jamsostekflag.Size = New System.Drawing.Size(20, 20)
        Me.obj_Employee_jamsostekflag.TabIndex = 8
        Me.obj_Employee_jamsostekflag.Visible = False
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 456)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 29)
        Me.PnlDataFooter.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uiMstEmployee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstEmployee"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        CType(Me.tbl_MstSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbl_MstSettingProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Personal.ResumeLayout(False)
        Me.ftabDataDetil_Personal.PerformLayout()
        Me.ftabDataDetil_Address.ResumeLayout(False)
        Me.ftabDataDetil_Address.PerformLayout()
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvMstEmployeeeducation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Family.ResumeLayout(False)
        CType(Me.DgvMstEmployeefamily, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_WorkExp.ResumeLayout(False)
        CType(Me.DgvMstEmployeeworkexp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Relation.ResumeLayout(False)
        CType(Me.DgvMstEmployeerelation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
        Me.PnlDataMaster.ResumeLayout(False)
        Me.PnlDataMaster.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
