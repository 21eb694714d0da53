''' -----------------------------------------------------------------------------
''' <summary>
'''     "Master Employee" form
''' </summary>
''' -----------------------------------------------------------------------------
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uiMstEmployee
    Inherits ESSADM_employee.uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers in other parts of this partial class attach to these controls
    ''' through Handles clauses. The Handles wiring also follows the field when a new control
    ''' instance is assigned to it.
    ''' </summary>
    Friend WithEvents btn_race As System.Windows.Forms.Button
    Friend WithEvents lbl_jamsostekflag As System.Windows.Forms.Label
    Friend WithEvents lbl_employee_fingerid As System.Windows.Forms.Label
    Friend WithEvents lbl_Employee_Idno As System.Windows.Forms.Label
    Friend WithEvents ftabMain_Disabled As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_costcenter As System.Windows.Forms.Label
    ''' <summary>
    ''' Some obj_ fields are Labels and others are TextBoxes. Code that fills or reads one of them
    ''' has to treat it as the control type declared here, because a Label only displays text and
    ''' the user cannot type into it.
    ''' </summary>
    Friend WithEvents obj_Employee_personalid As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_name As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_entrydate As System.Windows.Forms.TextBox
    Friend WithEvents obj_employeetype_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Ptkp_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_outdate As System.Windows.Forms.Label
    Friend WithEvents obj_employeetypedetail_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_Idno As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_npwp As System.Windows.Forms.Label
    Friend WithEvents obj_Company_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_jamsostek As System.Windows.Forms.Label
    Friend WithEvents obj_employee_fingerid As System.Windows.Forms.Label
    Friend WithEvents obj_Office_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Division_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Department_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Grade_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Unit_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_employee_CostCenter As System.Windows.Forms.Label
    Friend WithEvents obj_Position_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_dateofbirth As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_placeofbirthname As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_citizenship As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_gender As System.Windows.Forms.TextBox
    Friend WithEvents obj_race_name As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_religion As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_maritalstatus As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_bloodtype As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_height As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_weight As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_notelp2 As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_notelp1 As System.Windows.Forms.Label

    ' ----- CONSTANTS -----
    Private Const mUiName As String = "Master Employee"   ' Should be unique in this linked application
    ''' <summary>
    ''' This is a Const fixed at True, so any branch that tests it always takes the same path unless
    ''' this declaration is changed.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ' Form Events
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    ''' <summary>
    ''' These events are declared Private, so only code inside this class can raise them or attach
    ''' handlers to them. The Before/After pairs cover four operations: open row, save, new and
    ''' delete.
    ''' </summary>
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Private Event FormBeforeSave As FormBeforeSaveEventHandler
    Private Event FormAfterSave As FormAfterSaveEventHandler
    Private Event FormBeforeNew As FormBeforeNewEventHandler
    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Private Event FormAfterDelete As FormAfterDeleteEventHandler
    Private Event FormAfterNew As FormAfterNewEventHandler

    ' ----- PUBLIC MEMBER VARIABLES -----
    Friend bolConfirmSaveBeforeMove As Boolean
    ''' <summary>
    ''' Being Friend rather than Private, this flag and the one above can be set or read by other
    ''' types in the same assembly.
    ''' </summary>
    Friend bolCancelNewDialog As Boolean


    ' ----- MEMBER VARIABLES -----
    ' Flag to indicate if the data is in filter mode.
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean

    ' Form Error
    Private objFormError As System.Windows.Forms.ErrorProvider

    ' Forms Values
    Private tbl_MstEmployee_Temp_Size As Long ' Size of DataTable
    ''' <summary>
    ''' These sizes are kept in separate Long fields, not read from the tables each time. They
    ''' therefore stay the same when rows are added to or removed from the matching DataTable,
    ''' unless code updates them explicitly.
    ''' </summary>
    Private tbl_MstEmployeeeducation_Size As Long ' Size of DataTable
    Private tbl_MstEmployeetrainingexp_Size As Long ' Size of DataTable
    Private tbl_MstEmployeefamily_Size As Long ' Size of DataTable
    Private tbl_MstEmployeeworkexp_Size As Long ' Size of DataTable
    Private tbl_MstEmployeerelation_Size As Long ' Size of DataTable
    Private tbl_MstEmployeecontract_Size As Long ' Size of DataTable
    Private TBL_MstEmployeemutation_Size As Long ' Size of DataTable

    ' -----  MASTER TABLE DEFINITION  -----
    Private tbl_MstEmployee As DataTable
    ''' <summary>
    ''' A second employee table sits beside tbl_MstEmployee. Its size is the only one tracked apart
    ''' from the detail tables.
    ''' </summary>
    Private tbl_MstEmployee_Temp As DataTable
    Private tbl_MstEmployeeeducation As DataTable
    Private tbl_MstEmployeetrainingexp As DataTable
    Private tbl_MstEmployeefamily As DataTable
    Private tbl_MstEmployeeworkexp As DataTable
    Private tbl_MstEmployeerelation As DataTable
    Private tbl_MstEmployeecontract As DataTable
    Private tbl_MstEmployeemutation As DataTable

    ' -----  LOOK UP DECLARATION -----
    Private tbl_MstEmployee_race As DataTable
    Private tbl_MstEmployee_company As DataTable
    Private tbl_MstEmployee_office As DataTable
    ''' <summary>
    ''' Only office, division, department and unit have an extra _search table, so code handling
    ''' those four lookups may have two tables to keep in step.
    ''' </summary>
    Private tbl_MstEmployee_office_search As DataTable
    Private tbl_MstEmployee_division As DataTable
    Private tbl_MstEmployee_division_search As DataTable
    Private tbl_MstEmployee_department As DataTable
    Private tbl_MstEmployee_department_search As DataTable
    Private tbl_MstEmployee_unit As DataTable
    Private tbl_MstEmployee_unit_search As DataTable
    Private tbl_MstEmployee_ptkp As DataTable
    Private tbl_MstEmployee_employeetype As DataTable
    Private tbl_MstEmployee_employeetypedetail As DataTable
    Private tbl_MstEmployee_grade As DataTable
    Private tbl_MstEmployee_position As DataTable
    Private tbl_MstEmployee_education As DataTable
    Private tbl_MstEmployee_family As DataTable
    Private tbl_MstEmployee_gender As DataTable
    Private tbl_MstEmployee_relation As DataTable
    Private tbl_MstEmployee_contract As DataTable
    Private tbl_MstEmployee_mutation As DataTable

    ' -----  FHR TABLE DEFINITION  -----
    Private tbl_employeetype As DataTable
    ''' <summary>
    ''' These tables cover several of the same subjects as the lookup tables above, such as office,
    ''' division and grade. They are separate DataTable fields, and nothing declared here links one
    ''' set to the other.
    ''' </summary>
    Private tbl_employeetypedetail As DataTable
    Private tbl_office As DataTable
    Private tbl_division As DataTable
    Private tbl_department As DataTable
    Private tbl_unit As DataTable
    Private tbl_grade As DataTable
    Private tbl_position As DataTable

    ' list default criteria flag
    Friend List_Criteria As String

    ' dataset
    Friend wsDataset As wsHRMS02.wsHRMS02

    ''' <summary>
    ''' Declaring the loading form WithEvents lets handlers in this class respond to its events
    ''' directly.
    ''' </summary>
    Private WithEvents fLoadingIndicator As frmLoading
    Friend Page As Integer
    ''' <summary>
    ''' Dim at class level declares a Private field, so the thread helper and the thread object are
    ''' reachable only from this class.
    ''' </summary>
    Dim objThreadClass As clsThread_OpenRowEmployee1
    ''' <summary>
    ''' Windows Forms controls belong to the thread that created them. Work running on this thread
    ''' has to marshal back to the UI thread, for example with Invoke, before touching this form's
    ''' controls.
    ''' </summary>
    Dim objNewThread As System.Threading.Thread

    'threading
    Dim mdataset As DataSet
    ''' <summary>
    ''' These flags are plain Boolean fields on the form instance. Whatever thread sets or polls
    ''' them reads and writes the same shared value.
    ''' </summary>
    Dim worker As Boolean
    Dim finish As Boolean

    ' ----- TEMPORARY MEMBER VARIABLES -----
    Private _PROGID As String
    Private _SESSIONID As String
    Private _company As String
    Private _CHANNEL As String
    ''' <summary>
    ''' Changing the company and browsing for it are held as two independent flags, so one can be
    ''' allowed while the other is not.
    ''' </summary>
    Private _company_CANBE_CHANGED As Boolean
    Private _company_CANBE_BROWSED As Boolean

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when called through Dispose(); then the designer's components
        ' container releases the child components it holds. The Nothing check covers a form whose
        ' designer never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both the disposing and finalizer paths, so uiBase can release its
        ' own resources even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
