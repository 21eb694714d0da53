' Declares the controls, constants, events and private state of the employee master form
' uiMstEmployee, which inherits uiBase. The declarations fall into groups: the items of a
' BindingNavigator paging toolbar, tab pages with input controls or DataGridViews, the events the
' form exposes, and DataTable fields, some with a matching Long size field. Nothing here runs
' logic. Every field starts at its type's default (Nothing, False or 0) until other code assigns
' it.
Imports system.reflection
Imports VB = Microsoft.VisualBasic


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiMstEmployee
    Inherits uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses. Friend
    ''' exposes each control to all code in the assembly, not only to this form.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The navigator items declared from here through bnrow make up the paging toolbar. Each is its
    ''' own field, so each can be enabled, hidden or handled separately.
    ''' </summary>
    Friend WithEvents bnList As System.Windows.Forms.BindingNavigator
    Friend WithEvents bntotalPages As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnSeparator As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' bnpage is an editable ToolStripTextBox, so its Text holds whatever the user typed and is not
    ''' guaranteed to be a valid number.
    ''' </summary>
    Friend WithEvents bnpage As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lbof As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbrow As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Like bnpage, bnrow is editable text rather than a computed count.
    ''' </summary>
    Friend WithEvents bnrow As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ftabMain_Disabled As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_costcenter As System.Windows.Forms.Label
    Friend WithEvents obj_employee_CostCenter As System.Windows.Forms.TextBox
    Friend WithEvents ftabDataDetil_rekening As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstEmployeeRekening As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' DataGridView1 to DataGridView7 are declared after TabPage3 to TabPage9, one grid after each
    ''' page.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView7 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents obj_email As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' VB identifiers are case-insensitive, so the mixed obj_ and Obj_ prefixes do not separate
    ''' these fields. Only the rest of each name does.
    ''' </summary>
    Friend WithEvents Obj_cug As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents obj_bpjs As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Obj_KK As System.Windows.Forms.TextBox
    Friend WithEvents bpjs_kesehatan_no As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label

    ''' <summary>
    ''' Both are compile-time constants that all instances share, so changing either value needs a
    ''' rebuild and cannot be done per form at run time.
    ''' </summary>
    Const mUiName As String = "Master Employee"
    Const SHOW_SAVE_CONFIRMATION = True

#Region "Property Mandatory"
    'Masukkan property tambahan, yang tidak dikirim ke PRC (tidak masuk ke table)
#End Region

#Region "Property General"
    'Masukkan property dan method umum.
    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    ''' <summary>
    ''' A subscriber attaches with AddHandler or a Handles clause. When no handler is attached,
    ''' RaiseEvent on any of these events does nothing and throws nothing.
    ''' </summary>
    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Public Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Event FormAfterSave As FormAfterSaveEventHandler
    Public Event FormBeforeNew As FormBeforeNewEventHandler
    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Event FormAfterDelete As FormAfterDeleteEventHandler
    Public Event FormAfterNew As FormAfterNewEventHandler
    ''' <summary>
    ''' Friend Booleans, so any code in the assembly may set them. Both start as False.
    ''' </summary>
    Friend bolConfirmSaveBeforeMove As Boolean
    Friend bolCancelNewDialog As Boolean
#End Region

#Region "Property Specific"

    ''' <summary>
    ''' Dim at class level declares a Private field, so this and the other Dim fields below are
    ''' visible only inside this class.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean

    Dim DATA_ISLOCKED As Boolean

    ''' <summary>
    ''' Stays Nothing until assigned, so calling SetError or another member on it before then throws
    ''' a NullReferenceException.
    ''' </summary>
    Private objFormError As ErrorProvider

    ''' <summary>
    ''' Each Long size field pairs by name with a DataTable below, from tbl_MstEmployee_Temp through
    ''' tbl_MstEmployeerekening. All start at 0.
    ''' </summary>
    Dim tbl_MstEmployee_Temp_Size As Long
    Dim tbl_MstEmployeeeducation_Size As Long
    Dim tbl_MstEmployeetrainingexp_Size As Long
    Dim tbl_MstEmployeefamily_Size As Long
    Dim tbl_MstEmployeeworkexp_Size As Long
    Dim tbl_MstEmployeerelation_Size As Long
    Dim tbl_MstEmployeecontract_Size As Long
    ''' <summary>
    ''' The upper-case TBL spelling makes no difference, because names are case-insensitive. A
    ''' reference written as tbl_MstEmployeemutation_Size resolves to this same field.
    ''' </summary>
    Dim TBL_MstEmployeemutation_Size As Long
    Dim tbl_MstEmployeerekening_Size As Long

    ''' <summary>
    ''' All DataTable fields are Nothing until assigned. Code that reads Rows or Columns before that
    ''' throws.
    ''' </summary>
    Dim tbl_MstEmployee As DataTable
    Dim tbl_MstEmployee_Temp As DataTable

    ''' <summary>
    ''' These eight detail tables are the ones with a _Size partner above. The tables after them
    ''' have none.
    ''' </summary>
    Dim tbl_MstEmployeeeducation As DataTable
    Dim tbl_MstEmployeetrainingexp As DataTable
    Dim tbl_MstEmployeefamily As DataTable
    Dim tbl_MstEmployeeworkexp As DataTable
    Dim tbl_MstEmployeerelation As DataTable
    Dim tbl_MstEmployeecontract As DataTable
    Dim tbl_MstEmployeemutation As DataTable
    Dim tbl_MstEmployeerekening As DataTable
    Dim tbl_MstEmployee_race As DataTable
    Dim tbl_MstEmployee_company As DataTable
    Dim tbl_MstEmployee_office As DataTable
    ''' <summary>
    ''' Office, division, department and unit each have a second table with a _search suffix,
    ''' declared beside the first. The two are separate fields, so filling one leaves the other
    ''' unchanged.
    ''' </summary>
    Dim tbl_MstEmployee_office_search As DataTable
    Dim tbl_MstEmployee_division As DataTable
    Dim tbl_MstEmployee_division_search As DataTable
    Dim tbl_MstEmployee_department As DataTable
    Dim tbl_MstEmployee_department_search As DataTable
    Dim tbl_MstEmployee_unit As DataTable
    Dim tbl_MstEmployee_unit_search As DataTable
    Dim tbl_MstEmployee_ptkp As DataTable
    Dim tbl_MstEmployee_employeetype As DataTable
    Dim tbl_MstEmployee_employeetypedetail As DataTable
    Dim tbl_MstEmployee_grade As DataTable
    Dim tbl_MstEmployee_position As DataTable
    Dim tbl_MstEmployee_education As DataTable
    Dim tbl_MstEmployee_family As DataTable
    Dim tbl_MstEmployee_gender As DataTable
    Dim tbl_MstEmployee_relation As DataTable
    Dim tbl_MstEmployee_contract As DataTable
    Dim tbl_MstEmployee_mutation As DataTable

    ''' <summary>
    ''' These tbl_ tables are separate fields from the tbl_MstEmployee_ tables of the same subject
    ''' above. Assigning one does not assign the other.
    ''' </summary>
    Dim tbl_employeetype As DataTable
    Dim tbl_employeetypedetail As DataTable

    Dim tbl_office As DataTable
    Dim tbl_division As DataTable
    Dim tbl_department As DataTable
    Dim tbl_unit As DataTable
    Dim tbl_grade As DataTable
    Dim tbl_position As DataTable

    ''' <summary>
    ''' A Friend String that is Nothing, not an empty string, until set.
    ''' </summary>
    Friend List_Criteria As String

    ''' <summary>
    ''' Typed as wsHRMS.wsHRMS02 and Nothing until created or assigned.
    ''' </summary>
    Friend wsDataset As wsHRMS.wsHRMS02

    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Friend Page As Integer
    ''' <summary>
    ''' Holds only a reference. No thread exists until one is constructed, assigned here and
    ''' started.
    ''' </summary>
    Dim objNewThread As Threading.Thread
    Dim mdataset As DataSet
    ''' <summary>
    ''' Both flags start as False.
    ''' </summary>
    Dim worker As Boolean
    Dim finish As Boolean


    ''' <summary>
    ''' These private strings are reachable only inside this class and stay Nothing until assigned.
    ''' </summary>
    Private _PROGID As String
    Private _SESSIONID As String
    Private _company As String
    Private _CHANNEL As String

    ''' <summary>
    ''' Both start as False, so these two settings are off unless code sets them.
    ''' </summary>
    Private _company_CANBE_CHANGED As Boolean
    Private _company_CANBE_BROWSED As Boolean
#End Region
End Class
