<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstRekanan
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
        Me.DgvMstRekanan = New System.Windows.Forms.DataGridView
        Me.PnlDfFooter = New System.Windows.Forms.Panel
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.PnlDfSearch = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.cboSearchType = New System.Windows.Forms.ComboBox
        Me.txtSearchCode = New System.Windows.Forms.TextBox
        Me.chkSearchName = New System.Windows.Forms.CheckBox
        Me.chkSearchType = New System.Windows.Forms.CheckBox
        Me.chkSearchCode = New System.Windows.Forms.CheckBox
        Me.ftabMain_Data = New System.Windows.Forms.TabPage
        Me.ftabDataDetil = New FlatTabControl.FlatTabControl
        Me.ftabDataDetil_Detil = New System.Windows.Forms.TabPage
        Me.DgvMstRekanancontact = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Bank = New System.Windows.Forms.TabPage
        Me.DgvMstRekananbank = New System.Windows.Forms.DataGridView
        Me.ftabDataDetil_Buyaddress = New System.Windows.Forms.TabPage
        Me.lbl_Rekanan_buyup = New System.Windows.Forms.Label
        Me.lbl_Rekanan_buyaddress = New System.Windows.Forms.Label
        Me.obj_Rekanan_buyaddress = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_buyupposition = New System.Windows.Forms.Label
        Me.obj_Rekanan_buyupposition = New System.Windows.Forms.TextBox
        Me.obj_Rekanan_buyup = New System.Windows.Forms.TextBox
        Me.ftabDataDetil_Tax = New System.Windows.Forms.TabPage
        Me.obj_Taxsign_id = New System.Windows.Forms.TextBox
        Me.lbl_Taxsign_id = New System.Windows.Forms.Label
        Me.obj_Rekanan_pkpname = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_taxprefix = New System.Windows.Forms.Label
        Me.obj_Rekanan_taxprefix = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_pkpname = New System.Windows.Forms.Label
        Me.ftabDataDetil_Record = New System.Windows.Forms.TabPage
        Me.lbl_Rekanan_create_by = New System.Windows.Forms.Label
        Me.lbl_Rekanan_modified_date = New System.Windows.Forms.Label
        Me.obj_Rekanan_modified_date = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_modified_by = New System.Windows.Forms.Label
        Me.obj_Rekanan_modified_by = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_create_date = New System.Windows.Forms.Label
        Me.obj_Rekanan_create_date = New System.Windows.Forms.TextBox
        Me.obj_Rekanan_create_by = New System.Windows.Forms.TextBox
        Me.PnlDataMaster = New System.Windows.Forms.Panel
        Me.obj_Rekanantype_id = New System.Windows.Forms.ComboBox
        Me.obj_Rekanan_id = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_id = New System.Windows.Forms.Label
        Me.obj_Rekanan_badanhukum = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_badanhukum = New System.Windows.Forms.Label
        Me.obj_Rekanan_name = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_name = New System.Windows.Forms.Label
        Me.obj_Rekanan_namereport = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_namereport = New System.Windows.Forms.Label
        Me.obj_Rekanan_address = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_address = New System.Windows.Forms.Label
        Me.obj_Rekanan_city = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_city = New System.Windows.Forms.Label
        Me.obj_Rekanan_telp = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_telp = New System.Windows.Forms.Label
        Me.obj_Rekanan_fax = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_fax = New System.Windows.Forms.Label
        Me.obj_Rekanan_email = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_email = New System.Windows.Forms.Label
        Me.obj_Rekanan_url = New System.Windows.Forms.TextBox
        Me.lbl_Rekanan_url = New System.Windows.Forms.Label
        Me.obj_Rekanan_isdisabled = New System.Windows.Forms.CheckBox
        Me.lbl_Rekanantype_id = New System.Windows.Forms.Label
        Me.PnlDataFooter = New System.Windows.Forms.Panel
        Me.ftabMain.SuspendLayout()
        Me.ftabMain_List.SuspendLayout()
        Me.PnlDfMain.SuspendLayout()
        CType(Me.DgvMstRekanan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDfFooter.SuspendLayout()
        Me.PnlDfSearch.SuspendLayout()
        Me.ftabMain_Data.SuspendLayout()
        Me.ftabDataDetil.SuspendLayout()
        Me.ftabDataDetil_Detil.SuspendLayout()
        CType(Me.DgvMstRekanancontact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Bank.SuspendLayout()
        CType(Me.DgvMstRekananbank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ftabDataDetil_Buyaddress.SuspendLayout()
        Me.ftabDataDetil_Tax.SuspendLayout()
        Me.ftabDataDetil_Record.SuspendLayout()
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
        Me.PnlDfMain.Controls.Add(Me.DgvMstRekanan)
        Me.PnlDfMain.Location = New System.Drawing.Point(20, 131)
        Me.PnlDfMain.Name = "PnlDfMain"
        Me.PnlDfMain.Size = New System.Drawing.Size(704, 296)
        Me.PnlDfMain.TabIndex = 1
        '
        'DgvMstRekanan
        '
        Me.DgvMstRekanan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRekanan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMstRekanan.Location = New System.Drawing.Point(0, 0)
        Me.DgvMstRekanan.Name = "DgvMstRekanan"
        Me.DgvMstRekanan.Size = New System.Drawing.Size(704, 296)
        Me.DgvMstRekanan.TabIndex = 0
        '
        'PnlDfFooter
        '
        Me.PnlDfFooter.Controls.Add(Me.chkActive)
        Me.PnlDfFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDfFooter.Location = New System.Drawing.Point(3, 446)
        Me.PnlDfFooter.Name = "PnlDfFooter"
        Me.PnlDfFooter.Size = New System.Drawing.Size(733, 39)
        Me.PnlDfFooter.TabIndex = 2
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(10, 12)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 9
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'PnlDfSearch
        '
        Me.PnlDfSearch.Controls.Add(Me.Label3)
        Me.PnlDfSearch.Controls.Add(Me.LinkLabel2)
        Me.PnlDfSearch.Controls.Add(Me.Label4)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchName)
        Me.PnlDfSearch.Controls.Add(Me.cboSearchType)
        Me.PnlDfSearch.Controls.Add(Me.txtSearchCode)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchName)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchType)
        Me.PnlDfSearch.Controls.Add(Me.chkSearchCode)
        Me.PnlDfSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDfSearch.Location = New System.Drawing.Point(3, 3)
        Me.PnlDfSearch.Name = "PnlDfSearch"
        Me.PnlDfSearch.Size = New System.Drawing.Size(733, 111)
        Me.PnlDfSearch.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(78, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(263, 12)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Use semicolone (;) to enter more than one references in textbox"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(143, 9)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(70, 13)
        Me.LinkLabel2.TabIndex = 56
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Reset Criteria"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Search Criteria(s)"
        '
        'txtSearchName
        '
        Me.txtSearchName.Location = New System.Drawing.Point(494, 31)
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(217, 20)
        Me.txtSearchName.TabIndex = 54
        '
        'cboSearchType
        '
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Location = New System.Drawing.Point(494, 59)
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(224, 21)
        Me.cboSearchType.TabIndex = 52
        '
        'txtSearchCode
        '
        Me.txtSearchCode.Location = New System.Drawing.Point(80, 31)
        Me.txtSearchCode.Multiline = True
        Me.txtSearchCode.Name = "txtSearchCode"
        Me.txtSearchCode.Size = New System.Drawing.Size(261, 55)
        Me.txtSearchCode.TabIndex = 50
        '
        'chkSearchName
        '
        Me.chkSearchName.AutoSize = True
        Me.chkSearchName.Location = New System.Drawing.Point(419, 33)
        Me.chkSearchName.Name = "chkSearchName"
        Me.chkSearchName.Size = New System.Drawing.Size(54, 17)
        Me.chkSearchName.TabIndex = 53
        Me.chkSearchName.Text = "Name"
        Me.chkSearchName.UseVisualStyleBackColor = True
        '
        'chkSearchType
        '
        Me.chkSearchType.AutoSize = True
        Me.chkSearchType.Location = New System.Drawing.Point(419, 61)
        Me.chkSearchType.Name = "chkSearchType"
        Me.chkSearchType.Size = New System.Drawing.Size(50, 17)
        Me.chkSearchType.TabIndex = 51
        Me.chkSearchType.Text = "Type"
        Me.chkSearchType.UseVisualStyleBackColor = True
        '
        'chkSearchCode
        '
        Me.chkSearchCode.AutoSize = True
        Me.chkSearchCode.Location = New System.Drawing.Point(17, 33)
        Me.chkSearchCode.Name = "chkSearchCode"
        Me.chkSearchCode.Size = New System.Drawing.Size(37, 17)
        Me.chkSearchCode.TabIndex = 49
        Me.chkSearchCode.Text = "ID"
        Me.chkSearchCode.UseVisualStyleBackColor = True
        '
        'ftabMain_Data
        '
        Me.ftabMain_Data.BackColor = System.Drawing.Color.White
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
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Detil)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Bank)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Buyaddress)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Tax)
        Me.ftabDataDetil.Controls.Add(Me.ftabDataDetil_Record)
        Me.ftabDataDetil.Location = New System.Drawing.Point(6, 216)
        Me.ftabDataDetil.myBackColor = System.Drawing.Color.White
        Me.ftabDataDetil.Name = "ftabDataDetil"
        Me.ftabDataDetil.SelectedIndex = 0
        Me.ftabDataDetil.Size = New System.Drawing.Size(727, 182)
        Me.ftabDataDetil.TabIndex = 3
        '
        'ftabDataDetil_Detil
        '
        Me.ftabDataDetil_Detil.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Detil.Controls.Add(Me.DgvMstRekanancontact)
        Me.ftabDataDetil_Detil.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Detil.Name = "ftabDataDetil_Detil"
        Me.ftabDataDetil_Detil.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Detil.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Detil.TabIndex = 0
        Me.ftabDataDetil_Detil.Text = "Contact"
        '
        'DgvMstRekanancontact
        '
        Me.DgvMstRekanancontact.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRekanancontact.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstRekanancontact.Name = "DgvMstRekanancontact"
        Me.DgvMstRekanancontact.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstRekanancontact.TabIndex = 0
        '
        'ftabDataDetil_Bank
        '
        Me.ftabDataDetil_Bank.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Bank.Controls.Add(Me.DgvMstRekananbank)
        Me.ftabDataDetil_Bank.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Bank.Name = "ftabDataDetil_Bank"
        Me.ftabDataDetil_Bank.Padding = New System.Windows.Forms.Padding(3)
        Me.ftabDataDetil_Bank.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Bank.TabIndex = 1
        Me.ftabDataDetil_Bank.Text = "Bank"
        '
        'DgvMstRekananbank
        '
        Me.DgvMstRekananbank.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMstRekananbank.Location = New System.Drawing.Point(6, 6)
        Me.DgvMstRekananbank.Name = "DgvMstRekananbank"
        Me.DgvMstRekananbank.Size = New System.Drawing.Size(707, 141)
        Me.DgvMstRekananbank.TabIndex = 1
        '
        'ftabDataDetil_Buyaddress
        '
        Me.ftabDataDetil_Buyaddress.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Buyaddress.Controls.Add(Me.lbl_Rekanan_buyup)
        Me.ftabDataDetil_Buyaddress.Controls.Add(Me.lbl_Rekanan_buyaddress)
        Me.ftabDataDetil_Buyaddress.Controls.Add(Me.obj_Rekanan_buyaddress)
        Me.ftabDataDetil_Buyaddress.Controls.Add(Me.lbl_Rekanan_buyupposition)
        Me.ftabDataDetil_Buyaddress.Controls.Add(Me.obj_Rekanan_buyupposition)
        Me.ftabDataDetil_Buyaddress.Controls.Add(Me.obj_Rekanan_buyup)
        Me.ftabDataDetil_Buyaddress.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Buyaddress.Name = "ftabDataDetil_Buyaddress"
        Me.ftabDataDetil_Buyaddress.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Buyaddress.TabIndex = 2
        Me.ftabDataDetil_Buyaddress.Text = "Buy Address"
        '
        'lbl_Rekanan_buyup
        '
        Me.lbl_Rekanan_buyup.AutoSize = True
        Me.lbl_Rekanan_buyup.Location = New System.Drawing.Point(26, 21)
        Me.lbl_Rekanan_buyup.Name = "lbl_Rekanan_buyup"
        Me.lbl_Rekanan_buyup.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Rekanan_buyup.TabIndex = 0
        Me.lbl_Rekanan_buyup.Text = "Nama"
        '
        'lbl_Rekanan_buyaddress
        '
        Me.lbl_Rekanan_buyaddress.AutoSize = True
        Me.lbl_Rekanan_buyaddress.Location = New System.Drawing.Point(26, 73)
        Me.lbl_Rekanan_buyaddress.Name = "lbl_Rekanan_buyaddress"
        Me.lbl_Rekanan_buyaddress.Size = New System.Drawing.Size(91, 13)
        Me.lbl_Rekanan_buyaddress.TabIndex = 0
        Me.lbl_Rekanan_buyaddress.Text = "Alamat Pembelian"
        '
        'obj_Rekanan_buyaddress
        '
        Me.obj_Rekanan_buyaddress.Location = New System.Drawing.Point(163, 73)
        Me.obj_Rekanan_buyaddress.Name = "obj_Rekanan_buyaddress"
        Me.obj_Rekanan_buyaddress.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_buyaddress.TabIndex = 1
        '
        'lbl_Rekanan_buyupposition
        '
        Me.lbl_Rekanan_buyupposition.AutoSize = True
        Me.lbl_Rekanan_buyupposition.Location = New System.Drawing.Point(26, 47)
        Me.lbl_Rekanan_buyupposition.Name = "lbl_Rekanan_buyupposition"
        Me.lbl_Rekanan_buyupposition.Size = New System.Drawing.Size(83, 13)
        Me.lbl_Rekanan_buyupposition.TabIndex = 0
        Me.lbl_Rekanan_buyupposition.Text = "Posisi / Jabatan"
        '
        'obj_Rekanan_buyupposition
        '
        Me.obj_Rekanan_buyupposition.Location = New System.Drawing.Point(163, 47)
        Me.obj_Rekanan_buyupposition.Name = "obj_Rekanan_buyupposition"
        Me.obj_Rekanan_buyupposition.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_buyupposition.TabIndex = 1
        '
        'obj_Rekanan_buyup
        '
        Me.obj_Rekanan_buyup.Location = New System.Drawing.Point(163, 21)
        Me.obj_Rekanan_buyup.Name = "obj_Rekanan_buyup"
        Me.obj_Rekanan_buyup.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_buyup.TabIndex = 1
        '
        'ftabDataDetil_Tax
        '
        Me.ftabDataDetil_Tax.BackColor = System.Drawing.Color.White
        Me.ftabDataDetil_Tax.Controls.Add(Me.obj_Taxsign_id)
        Me.ftabDataDetil_Tax.Controls.Add(Me.lbl_Taxsign_id)
        Me.ftabDataDetil_Tax.Controls.Add(Me.obj_Rekanan_pkpname)
        Me.ftabDataDetil_Tax.Controls.Add(Me.lbl_Rekanan_taxprefix)
        Me.ftabDataDetil_Tax.Controls.Add(Me.obj_Rekanan_taxprefix)
        Me.ftabDataDetil_Tax.Controls.Add(Me.lbl_Rekanan_pkpname)
        Me.ftabDataDetil_Tax.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Tax.Name = "ftabDataDetil_Tax"
        Me.ftabDataDetil_Tax.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Tax.TabIndex = 3
        Me.ftabDataDetil_Tax.Text = "Tax"
        '
        'obj_Taxsign_id
        '
        Me.obj_Taxsign_id.Location = New System.Drawing.Point(163, 21)
        Me.obj_Taxsign_id.Name = "obj_Taxsign_id"
        Me.obj_Taxsign_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Taxsign_id.TabIndex = 1
        '
        'lbl_Taxsign_id
        '
        Me.lbl_Taxsign_id.AutoSize = True
        Me.lbl_Taxsign_id.Location = New System.Drawing.Point(26, 21)
        Me.lbl_Taxsign_id.Name = "lbl_Taxsign_id"
        Me.lbl_Taxsign_id.Size = New System.Drawing.Size(58, 13)
        Me.lbl_Taxsign_id.TabIndex = 0
        Me.lbl_Taxsign_id.Text = "Taxsign_id"
        '
        'obj_Rekanan_pkpname
        '
        Me.obj_Rekanan_pkpname.Location = New System.Drawing.Point(163, 47)
        Me.obj_Rekanan_pkpname.Name = "obj_Rekanan_pkpname"
        Me.obj_Rekanan_pkpname.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_pkpname.TabIndex = 1
        '
        'lbl_Rekanan_taxprefix
        '
        Me.lbl_Rekanan_taxprefix.AutoSize = True
        Me.lbl_Rekanan_taxprefix.Location = New System.Drawing.Point(26, 73)
        Me.lbl_Rekanan_taxprefix.Name = "lbl_Rekanan_taxprefix"
        Me.lbl_Rekanan_taxprefix.Size = New System.Drawing.Size(96, 13)
        Me.lbl_Rekanan_taxprefix.TabIndex = 0
        Me.lbl_Rekanan_taxprefix.Text = "Rekanan_taxprefix"
        '
        'obj_Rekanan_taxprefix
        '
        Me.obj_Rekanan_taxprefix.Location = New System.Drawing.Point(163, 73)
        Me.obj_Rekanan_taxprefix.Name = "obj_Rekanan_taxprefix"
        Me.obj_Rekanan_taxprefix.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_taxprefix.TabIndex = 1
        '
        'lbl_Rekanan_pkpname
        '
        Me.lbl_Rekanan_pkpname.AutoSize = True
        Me.lbl_Rekanan_pkpname.Location = New System.Drawing.Point(26, 47)
        Me.lbl_Rekanan_pkpname.Name = "lbl_Rekanan_pkpname"
        Me.lbl_Rekanan_pkpname.Size = New System.Drawing.Size(101, 13)
        Me.lbl_Rekanan_pkpname.TabIndex = 0
        Me.lbl_Rekanan_pkpname.Text = "Rekanan_pkpname"
        '
        'ftabDataDetil_Record
        '
        Me.ftabDataDetil_Record.BackColor = System.Drawing.Color.Gainsboro
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Rekanan_create_by)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Rekanan_modified_date)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Rekanan_modified_date)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Rekanan_modified_by)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Rekanan_modified_by)
        Me.ftabDataDetil_Record.Controls.Add(Me.lbl_Rekanan_create_date)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Rekanan_create_date)
        Me.ftabDataDetil_Record.Controls.Add(Me.obj_Rekanan_create_by)
        Me.ftabDataDetil_Record.Location = New System.Drawing.Point(4, 25)
        Me.ftabDataDetil_Record.Name = "ftabDataDetil_Record"
        Me.ftabDataDetil_Record.Size = New System.Drawing.Size(719, 153)
        Me.ftabDataDetil_Record.TabIndex = 4
        Me.ftabDataDetil_Record.Text = "Record"
        '
        'lbl_Rekanan_create_by
        '
        Me.lbl_Rekanan_create_by.AutoSize = True
        Me.lbl_Rekanan_create_by.Location = New System.Drawing.Point(26, 21)
        Me.lbl_Rekanan_create_by.Name = "lbl_Rekanan_create_by"
        Me.lbl_Rekanan_create_by.Size = New System.Drawing.Size(104, 13)
        Me.lbl_Rekanan_create_by.TabIndex = 0
        Me.lbl_Rekanan_create_by.Text = "Rekanan_create_by"
        '
        'lbl_Rekanan_modified_date
        '
        Me.lbl_Rekanan_modified_date.AutoSize = True
        Me.lbl_Rekanan_modified_date.Location = New System.Drawing.Point(26, 99)
        Me.lbl_Rekanan_modified_date.Name = "lbl_Rekanan_modified_date"
        Me.lbl_Rekanan_modified_date.Size = New System.Drawing.Size(123, 13)
        Me.lbl_Rekanan_modified_date.TabIndex = 0
        Me.lbl_Rekanan_modified_date.Text = "Rekanan_modified_date"
        '
        'obj_Rekanan_modified_date
        '
        Me.obj_Rekanan_modified_date.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rekanan_modified_date.Location = New System.Drawing.Point(163, 99)
        Me.obj_Rekanan_modified_date.Name = "obj_Rekanan_modified_date"
        Me.obj_Rekanan_modified_date.ReadOnly = True
        Me.obj_Rekanan_modified_date.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_modified_date.TabIndex = 1
        '
        'lbl_Rekanan_modified_by
        '
        Me.lbl_Rekanan_modified_by.AutoSize = True
        Me.lbl_Rekanan_modified_by.Location = New System.Drawing.Point(26, 73)
        Me.lbl_Rekanan_modified_by.Name = "lbl_Rekanan_modified_by"
        Me.lbl_Rekanan_modified_by.Size = New System.Drawing.Size(113, 13)
        Me.lbl_Rekanan_modified_by.TabIndex = 0
        Me.lbl_Rekanan_modified_by.Text = "Rekanan_modified_by"
        '
        'obj_Rekanan_modified_by
        '
        Me.obj_Rekanan_modified_by.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rekanan_modified_by.Location = New System.Drawing.Point(163, 73)
        Me.obj_Rekanan_modified_by.Name = "obj_Rekanan_modified_by"
        Me.obj_Rekanan_modified_by.ReadOnly = True
        Me.obj_Rekanan_modified_by.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_modified_by.TabIndex = 1
        '
        'lbl_Rekanan_create_date
        '
        Me.lbl_Rekanan_create_date.AutoSize = True
        Me.lbl_Rekanan_create_date.Location = New System.Drawing.Point(26, 47)
        Me.lbl_Rekanan_create_date.Name = "lbl_Rekanan_create_date"
        Me.lbl_Rekanan_create_date.Size = New System.Drawing.Size(114, 13)
        Me.lbl_Rekanan_create_date.TabIndex = 0
        Me.lbl_Rekanan_create_date.Text = "Rekanan_create_date"
        '
        'obj_Rekanan_create_date
        '
        Me.obj_Rekanan_create_date.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rekanan_create_date.Location = New System.Drawing.Point(163, 47)
        Me.obj_Rekanan_create_date.Name = "obj_Rekanan_create_date"
        Me.obj_Rekanan_create_date.ReadOnly = True
        Me.obj_Rekanan_create_date.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_create_date.TabIndex = 1
        '
        'obj_Rekanan_create_by
        '
        Me.obj_Rekanan_create_by.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rekanan_create_by.Location = New System.Drawing.Point(163, 21)
        Me.obj_Rekanan_create_by.Name = "obj_Rekanan_create_by"
        Me.obj_Rekanan_create_by.ReadOnly = True
        Me.obj_Rekanan_create_by.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_create_by.TabIndex = 1
        '
        'PnlDataMaster
        '
        Me.PnlDataMaster.AutoScroll = True
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanantype_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_id)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_id)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_badanhukum)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_badanhukum)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_name)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_name)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_namereport)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_namereport)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_address)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_address)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_city)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_city)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_telp)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_telp)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_fax)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_fax)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_email)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_email)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_url)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanan_url)
        Me.PnlDataMaster.Controls.Add(Me.obj_Rekanan_isdisabled)
        Me.PnlDataMaster.Controls.Add(Me.lbl_Rekanantype_id)
        Me.PnlDataMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDataMaster.Location = New System.Drawing.Point(3, 3)
        Me.PnlDataMaster.Name = "PnlDataMaster"
        Me.PnlDataMaster.Size = New System.Drawing.Size(733, 207)
        Me.PnlDataMaster.TabIndex = 0
        '
        'obj_Rekanantype_id
        '
        Me.obj_Rekanantype_id.FormattingEnabled = True
        Me.obj_Rekanantype_id.Location = New System.Drawing.Point(534, 179)
        Me.obj_Rekanantype_id.Name = "obj_Rekanantype_id"
        Me.obj_Rekanantype_id.Size = New System.Drawing.Size(134, 21)
        Me.obj_Rekanantype_id.TabIndex = 3
        '
        'obj_Rekanan_id
        '
        Me.obj_Rekanan_id.BackColor = System.Drawing.Color.Gainsboro
        Me.obj_Rekanan_id.Location = New System.Drawing.Point(120, 23)
        Me.obj_Rekanan_id.Name = "obj_Rekanan_id"
        Me.obj_Rekanan_id.ReadOnly = True
        Me.obj_Rekanan_id.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_id.TabIndex = 1
        '
        'lbl_Rekanan_id
        '
        Me.lbl_Rekanan_id.AutoSize = True
        Me.lbl_Rekanan_id.Location = New System.Drawing.Point(23, 23)
        Me.lbl_Rekanan_id.Name = "lbl_Rekanan_id"
        Me.lbl_Rekanan_id.Size = New System.Drawing.Size(18, 13)
        Me.lbl_Rekanan_id.TabIndex = 0
        Me.lbl_Rekanan_id.Text = "ID"
        '
        'obj_Rekanan_badanhukum
        '
        Me.obj_Rekanan_badanhukum.Location = New System.Drawing.Point(534, 49)
        Me.obj_Rekanan_badanhukum.Name = "obj_Rekanan_badanhukum"
        Me.obj_Rekanan_badanhukum.Size = New System.Drawing.Size(54, 20)
        Me.obj_Rekanan_badanhukum.TabIndex = 1
        '
        'lbl_Rekanan_badanhukum
        '
        Me.lbl_Rekanan_badanhukum.AutoSize = True
        Me.lbl_Rekanan_badanhukum.Location = New System.Drawing.Point(447, 49)
        Me.lbl_Rekanan_badanhukum.Name = "lbl_Rekanan_badanhukum"
        Me.lbl_Rekanan_badanhukum.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Rekanan_badanhukum.TabIndex = 0
        Me.lbl_Rekanan_badanhukum.Text = "Badan Hukum"
        '
        'obj_Rekanan_name
        '
        Me.obj_Rekanan_name.Location = New System.Drawing.Point(120, 49)
        Me.obj_Rekanan_name.Name = "obj_Rekanan_name"
        Me.obj_Rekanan_name.Size = New System.Drawing.Size(254, 20)
        Me.obj_Rekanan_name.TabIndex = 1
        '
        'lbl_Rekanan_name
        '
        Me.lbl_Rekanan_name.AutoSize = True
        Me.lbl_Rekanan_name.Location = New System.Drawing.Point(23, 49)
        Me.lbl_Rekanan_name.Name = "lbl_Rekanan_name"
        Me.lbl_Rekanan_name.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Rekanan_name.TabIndex = 0
        Me.lbl_Rekanan_name.Text = "Nama"
        '
        'obj_Rekanan_namereport
        '
        Me.obj_Rekanan_namereport.Location = New System.Drawing.Point(120, 75)
        Me.obj_Rekanan_namereport.Name = "obj_Rekanan_namereport"
        Me.obj_Rekanan_namereport.Size = New System.Drawing.Size(254, 20)
        Me.obj_Rekanan_namereport.TabIndex = 1
        '
        'lbl_Rekanan_namereport
        '
        Me.lbl_Rekanan_namereport.AutoSize = True
        Me.lbl_Rekanan_namereport.Location = New System.Drawing.Point(23, 75)
        Me.lbl_Rekanan_namereport.Name = "lbl_Rekanan_namereport"
        Me.lbl_Rekanan_namereport.Size = New System.Drawing.Size(88, 13)
        Me.lbl_Rekanan_namereport.TabIndex = 0
        Me.lbl_Rekanan_namereport.Text = "Nama di Laporan"
        '
        'obj_Rekanan_address
        '
        Me.obj_Rekanan_address.Location = New System.Drawing.Point(120, 101)
        Me.obj_Rekanan_address.Multiline = True
        Me.obj_Rekanan_address.Name = "obj_Rekanan_address"
        Me.obj_Rekanan_address.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.obj_Rekanan_address.Size = New System.Drawing.Size(254, 72)
        Me.obj_Rekanan_address.TabIndex = 1
        Me.obj_Rekanan_address.WordWrap = False
        '
        'lbl_Rekanan_address
        '
        Me.lbl_Rekanan_address.AutoSize = True
        Me.lbl_Rekanan_address.Location = New System.Drawing.Point(23, 101)
        Me.lbl_Rekanan_address.Name = "lbl_Rekanan_address"
        Me.lbl_Rekanan_address.Size = New System.Drawing.Size(39, 13)
        Me.lbl_Rekanan_address.TabIndex = 0
        Me.lbl_Rekanan_address.Text = "Alamat"
        '
        'obj_Rekanan_city
        '
        Me.obj_Rekanan_city.Location = New System.Drawing.Point(120, 179)
        Me.obj_Rekanan_city.Name = "obj_Rekanan_city"
        Me.obj_Rekanan_city.Size = New System.Drawing.Size(150, 20)
        Me.obj_Rekanan_city.TabIndex = 1
        '
        'lbl_Rekanan_city
        '
        Me.lbl_Rekanan_city.AutoSize = True
        Me.lbl_Rekanan_city.Location = New System.Drawing.Point(23, 179)
        Me.lbl_Rekanan_city.Name = "lbl_Rekanan_city"
        Me.lbl_Rekanan_city.Size = New System.Drawing.Size(29, 13)
        Me.lbl_Rekanan_city.TabIndex = 0
        Me.lbl_Rekanan_city.Text = "Kota"
        '
        'obj_Rekanan_telp
        '
        Me.obj_Rekanan_telp.Location = New System.Drawing.Point(534, 75)
        Me.obj_Rekanan_telp.Name = "obj_Rekanan_telp"
        Me.obj_Rekanan_telp.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_telp.TabIndex = 1
        '
        'lbl_Rekanan_telp
        '
        Me.lbl_Rekanan_telp.AutoSize = True
        Me.lbl_Rekanan_telp.Location = New System.Drawing.Point(447, 75)
        Me.lbl_Rekanan_telp.Name = "lbl_Rekanan_telp"
        Me.lbl_Rekanan_telp.Size = New System.Drawing.Size(28, 13)
        Me.lbl_Rekanan_telp.TabIndex = 0
        Me.lbl_Rekanan_telp.Text = "Telp"
        '
        'obj_Rekanan_fax
        '
        Me.obj_Rekanan_fax.Location = New System.Drawing.Point(534, 101)
        Me.obj_Rekanan_fax.Name = "obj_Rekanan_fax"
        Me.obj_Rekanan_fax.Size = New System.Drawing.Size(100, 20)
        Me.obj_Rekanan_fax.TabIndex = 1
        '
        'lbl_Rekanan_fax
        '
        Me.lbl_Rekanan_fax.AutoSize = True
        Me.lbl_Rekanan_fax.Location = New System.Drawing.Point(447, 101)
        Me.lbl_Rekanan_fax.Name = "lbl_Rekanan_fax"
        Me.lbl_Rekanan_fax.Size = New System.Drawing.Size(24, 13)
        Me.lbl_Rekanan_fax.TabIndex = 0
        Me.lbl_Rekanan_fax.Text = "Fax"
        '
        'obj_Rekanan_email
        '
        Me.obj_Rekanan_email.Location = New System.Drawing.Point(534, 127)
        Me.obj_Rekanan_email.Name = "obj_Rekanan_email"
        Me.obj_Rekanan_email.Size = New System.Drawing.Size(196, 20)
        Me.obj_Rekanan_email.TabIndex = 1
        '
        'lbl_Rekanan_email
        '
        Me.lbl_Rekanan_email.AutoSize = True
        Me.lbl_Rekanan_email.Location = New System.Drawing.Point(447, 127)
        Me.lbl_Rekanan_email.Name = "lbl_Rekanan_email"
        Me.lbl_Rekanan_email.Size = New System.Drawing.Size(32, 13)
        Me.lbl_Rekanan_email.TabIndex = 0
        Me.lbl_Rekanan_email.Text = "Email"
        '
        'obj_Rekanan_url
        '
        Me.obj_Rekanan_url.Location = New System.Drawing.Point(534, 153)
        Me.obj_Rekanan_url.Name = "obj_Rekanan_url"
        Me.obj_Rekanan_url.Size = New System.Drawing.Size(196, 20)
        Me.obj_Rekanan_url.TabIndex = 1
        '
        'lbl_Rekanan_url
        '
        Me.lbl_Rekanan_url.AutoSize = True
        Me.lbl_Rekanan_url.Location = New System.Drawing.Point(447, 153)
        Me.lbl_Rekanan_url.Name = "lbl_Rekanan_url"
        Me.lbl_Rekanan_url.Size = New System.Drawing.Size(29, 13)
        Me.lbl_Rekanan_url.TabIndex = 0
        Me.lbl_Rekanan_url.Text = "URL"
        '
        'obj_Rekanan_isdisabled
        '
        Me.obj_Rekanan_isdisabled.AutoSize = True
        Me.obj_Rekanan_isdisabled.Location = New System.Drawing.Point(231, 26)
        Me.obj_Rekanan_isdisabled.Name = "obj_Rekanan_isdisabled"
        Me.obj_Rekanan_isdisabled.Size = New System.Drawing.Size(67, 17)
        Me.obj_Rekanan_isdisabled.TabIndex = 2
        Me.obj_Rekanan_isdisabled.Text = "Disabled"
        Me.obj_Rekanan_isdisabled.UseVisualStyleBackColor = True
        '
        'lbl_Rekanantype_id
        '
        Me.lbl_Rekanantype_id.AutoSize = True
        Me.lbl_Rekanantype_id.Location = New System.Drawing.Point(447, 179)
        Me.lbl_Rekanantype_id.Name = "lbl_Rekanantype_id"
        Me.lbl_Rekanantype_id.Size = New System.Drawing.Size(78, 13)
        Me.lbl_Rekanantype_id.TabIndex = 0
        Me.lbl_Rekanantype_id.Text = "Type Rekanan"
        '
        'PnlDataFooter
        '
        Me.PnlDataFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlDataFooter.Location = New System.Drawing.Point(3, 404)
        Me.PnlDataFooter.Name = "PnlDataFooter"
        Me.PnlDataFooter.Size = New System.Drawing.Size(733, 81)
        Me.PnlDataFooter.TabIndex = 2
        '
        'uiMstRekanan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.ftabMain)
        Me.Name = "uiMstRekanan"
        Me.Controls.SetChildIndex(Me.ftabMain, 0)
        Me.ftabMain.ResumeLayout(False)
        Me.ftabMain_List.ResumeLayout(False)
        Me.PnlDfMain.ResumeLayout(False)
        CType(Me.DgvMstRekanan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDfFooter.ResumeLayout(False)
        Me.PnlDfFooter.PerformLayout()
        Me.PnlDfSearch.ResumeLayout(False)
        Me.PnlDfSearch.PerformLayout()
        Me.ftabMain_Data.ResumeLayout(False)
        Me.ftabDataDetil.ResumeLayout(False)
        Me.ftabDataDetil_Detil.ResumeLayout(False)
        CType(Me.DgvMstRekanancontact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Bank.ResumeLayout(False)
        CType(Me.DgvMstRekananbank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ftabDataDetil_Buyaddress.ResumeLayout(False)
        Me.ftabDataDetil_Buyaddress.PerformLayout()
        Me.ftabDataDetil_Tax.ResumeLayout(False)
        Me.ftabDataDetil_Tax.PerformLayout()
        Me.ftabDataDetil_Record.ResumeLayout(False)
        Me.ftabDataDetil_Record.PerformLayout()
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
    Friend WithEvents DgvMstRekanancontact As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstRekanan As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Rekanan_id As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_badanhukum As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_badanhukum As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_name As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_namereport As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_namereport As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_address As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_address As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_city As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_city As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_telp As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_telp As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_fax As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_fax As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_email As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_email As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_url As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_url As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_pkpname As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_pkpname As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_taxprefix As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_taxprefix As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_buyup As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_buyup As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_buyupposition As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_buyupposition As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_buyaddress As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_buyaddress As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_create_by As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_create_by As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_create_date As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_create_date As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_modified_by As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_modified_by As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Rekanan_modified_date As System.Windows.Forms.Label
    Friend WithEvents obj_Rekanan_modified_date As System.Windows.Forms.TextBox
    Friend WithEvents obj_Rekanan_isdisabled As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Rekanantype_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Taxsign_id As System.Windows.Forms.Label
    Friend WithEvents obj_Taxsign_id As System.Windows.Forms.TextBox
    Friend WithEvents ftabDataDetil_Bank As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstRekananbank As System.Windows.Forms.DataGridView
    Friend WithEvents ftabDataDetil_Buyaddress As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Tax As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents obj_Rekanantype_id As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearchCode As System.Windows.Forms.TextBox
    Friend WithEvents chkSearchName As System.Windows.Forms.CheckBox
    Friend WithEvents chkSearchType As System.Windows.Forms.CheckBox
    Friend WithEvents chkSearchCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox

End Class
