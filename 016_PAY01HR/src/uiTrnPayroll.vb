' Partial class for a payroll form built on uiBase. It holds the designer-created toolbar, tab and
' month/year/generate controls, and declares open-row, save, new and delete events for other code
' to subscribe to. Each instance creates its own payroll, payroll-detail and shift DataTables from
' clsDataset factories, along with a web-service proxy, a loading form and fields for a background
' open-row thread. Only construction and disposal run here.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiTrnPayroll
    Inherits PAY01HR.uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of the partial class attach to these
    ''' controls' events.
    ''' </summary>
    Friend WithEvents obj_Month As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_employeetype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Year As System.Windows.Forms.ComboBox
    Friend WithEvents obj_generate As System.Windows.Forms.Button

    'Messagebox Consts
    Private Const mUiName As String = "Master Employee Shift"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True


    ''' <summary>
    ''' Each event uses its own delegate type, so subscribers get the signature declared by that
    ''' handler type.
    ''' </summary>
    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler

    Public Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Event FormAfterSave As FormAfterSaveEventHandler

    Public Event FormBeforeNew As FormBeforeNewEventHandler

    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Event FormAfterDelete As FormAfterDeleteEventHandler

    'Filtering Mode if you press enter on quicksearch textbox
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean

    Friend coorporate_id As String
    Friend List_Criteria As String
    Private objFormError As New ErrorProvider
    Private tbl_TrnPayroll_Temp_Size As Long
    Private tbl_TrnPayrollDetil_Size As Long
    ''' <summary>
    ''' Unlike the other payroll tables, this one takes its schema from the employee-table factory,
    ''' not the payroll factory.
    ''' </summary>
    Private tbl_TrnPayroll_ As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_TrnPayroll_Temp As DataTable = clsDataset.CreateTblTrnPayroll()
    Private tbl_TrnPayroll As DataTable = clsDataset.CreateTblTrnPayroll()
    Private tbl_TrnPayrollDetil As DataTable = clsDataset.CreateTblTrnPayrollDetil()
    Private tbl_TrnPayrollDetil_Temp As DataTable = clsDataset.CreateTblTrnPayrollDetil()
    Private tbl_MstShift As DataTable = clsDataset.CreateTblMstShift()
    ''' <summary>
    ''' These start with no columns, so any schema they need must be added before rows are loaded.
    ''' </summary>
    Private tbl_TrnPayroll_office As New DataTable
    Private tbl_TrnPayroll_division As New DataTable
    Private tbl_TrnPayroll_department As New DataTable
    Private tbl_TrnPayroll_unit As New DataTable
    Private tbl_Department As New DataTable
    Private tbl_MstMonth As New DataTable

    Friend wsDataset As New PAY01HR.wsHRMS.wsHRMS02
    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer

    ''' <summary>
    ''' Nothing is created here; both stay Nothing until assigned.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowPayroll
    Private objNewThread As System.Threading.Thread

    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False

    Private MstShift_ID As String = ""
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _company As String = "Harbor Freeze"
    Private _CHANNEL As String = "BR"
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' Field initializers run before this body, so the tables, proxy and loading form already exist
    ''' when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, not during finalization, and the
        ' base call always runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
