<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstEmployeepremi
    Inherits CALBETIA.uiBase

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents ftabMain_List As System.Windows.Forms.TabPage
    Friend WithEvents ftabMain_Data As System.Windows.Forms.TabPage
    Friend WithEvents PnlDfSearch As System.Windows.Forms.Panel
    Friend WithEvents PnlDfMain As System.Windows.Forms.Panel
    Friend WithEvents PnlDfFooter As System.Windows.Forms.Panel
    Friend WithEvents PnlDataFooter As System.Windows.Forms.Panel
    Friend WithEvents ftabDataDetil As FlatTabControl.FlatTabControl
    Friend WithEvents ftabDataDetil_Detil As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstItemPajak As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstEmployee As System.Windows.Forms.DataGridView
    Friend WithEvents obj_Employee_gender As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_religion As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_maritalstatus As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_bloodtype As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_citizenship As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_height As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_weight As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_jamsostek As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_address1 As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_address2 As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_notelp1 As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_notelp2 As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_npwp As System.Windows.Forms.TextBox
    Friend WithEvents obj_Race_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_photo As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_deleted As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employeetype_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employeetypedetail_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Ptkp_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_jamsostekflag As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_createby As System.Windows.Forms.TextBox
    Friend WithEvents PnlDataMaster As System.Windows.Forms.Panel
    Friend WithEvents lbl_Employee_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_name As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_personalid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_personalid As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_entrydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_entrydate As System.Windows.Forms.Label
    Friend WithEvents obj_Division_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Division_id As System.Windows.Forms.Label
    Friend WithEvents obj_Department_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Department_id As System.Windows.Forms.Label
    Friend WithEvents obj_Unit_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Unit_id As System.Windows.Forms.Label
    Friend WithEvents obj_Grade_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Grade_id As System.Windows.Forms.Label
    Friend WithEvents obj_Position_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Position_id As System.Windows.Forms.Label
    Friend WithEvents obj_Office_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Office_id As System.Windows.Forms.Label
    Friend WithEvents obj_Company_id As System.Windows.Forms.Label
    Friend WithEvents lbl_Company_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_office_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_company_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Position_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Grade_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Unit_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Department_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Division_name As System.Windows.Forms.TextBox
    Friend WithEvents cboCategories As System.Windows.Forms.ComboBox
    Friend WithEvents chkUnit As System.Windows.Forms.CheckBox
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkDivision As System.Windows.Forms.CheckBox
    Friend WithEvents chkOffice As System.Windows.Forms.CheckBox
    Friend WithEvents cboUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboDivision As System.Windows.Forms.ComboBox
    Friend WithEvents cboOffice As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents chkCategories As System.Windows.Forms.CheckBox
    Friend WithEvents lnkClear As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkAdvSearch As System.Windows.Forms.CheckBox
    Friend WithEvents lnkBuilder As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAdvSearch As System.Windows.Forms.TextBox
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

    Private Const mUiName As String = "Master Premi"

    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True


    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler

    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler

    Private Event FormBeforeSave As FormBeforeSaveEventHandler

    Private Event FormAfterSave As FormAfterSaveEventHandler

    Private Event FormBeforeNew As FormBeforeNewEventHandler

    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler

    Private Event FormAfterDelete As FormAfterDeleteEventHandler

    Private FILTER_QUERY_MODE As Boolean

    Private DATA_ISLOCKED As Boolean

    Friend coorporate_id As String

    Friend List_Criteria As String

    Private objFormError As New ErrorProvider

    Private tbl_MstEmployee_Temp_Size As Int64

    Private tbl_MstEmployeetraining_Size As Int64

    Private tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee

    Private tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee


    Private tbl_MstItempajak_Temp_Size As Int64

    Private tbl_MstItempajak As DataTable = clsDataset.CreateTblMstItempajak

    Private tbl_MstItempajak_Temp As DataTable = clsDataset.CreateTblMstItempajak


    Private tbl_MstEmployee_division As New DataTable

    Private tbl_MstEmployee_department As New DataTable

    Private tbl_MstEmployee_unit As New DataTable

    Private tbl_MstEmployee_office_search As New DataTable

    Private tbl_MstEmployee_division_search As New DataTable

    Private tbl_MstEmployee_department_search As New DataTable

    Private tbl_MstEmployee_unit_search As New DataTable

    Friend wsDataset As New wsHRMS.wsDalvoRio

    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading

    Friend Page As Int32

    Private objThreadClass As clsThread_OpenRowAbsen

    Private objNewThread As System.Threading.Thread

    Private mdataset As DataSet

    Private worker As Boolean = True

    Private finish As Boolean = False

    Private _PROGID As String = ""

    Private _SESSIONID As String = ""

    Private _company As String = "Sample Company"

    Private _CHANNEL As String = "BR"

    Private _company_CANBE_CHANGED As Boolean = False

    Private _company_CANBE_BROWSED As Boolean = False

End Class
