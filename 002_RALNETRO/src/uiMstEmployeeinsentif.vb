' Declares the designer-side half of a partial form class derived from uiBase. The constructor
' only runs InitializeComponent, and Dispose frees the designer's component container before
' handing off to the base class. It also declares the form's state: filter and search controls
' with a paging BindingNavigator, CRUD events that shadow the base ones, employee and incentive
' DataTables, a web service proxy, a loading form, thread fields and session defaults.
Imports System.Data
Imports System.Data.SqlClient

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiMstEmployeeinsentif
    Inherits uiBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True), not during
        ' finalization. The Nothing check covers a form whose designer registered no components.
        ' The base Dispose runs last, after this class's resources.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Holds designer-registered components and may stay Nothing, which is why Dispose checks it
    ''' first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles clauses, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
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
    ''' <summary>
    ''' Paging toolbar: move buttons, a page text box (bnpage) between the "of" and total-pages
    ''' labels, a refresh button and a row text box (bnrow).
    ''' </summary>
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

#Region "Standard Template For CRUD Formview (Save,Delete,Add New,Open Row)"

#Region "Master Field"
    Private Const mUiName As String = "Master Employee Insentif"
    ''' <summary>
    ''' Being a Const True, any test on it always takes the confirmation branch.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
#End Region

#Region "Events Delegater"
    ''' <summary>
    ''' Shadows hides the uiBase events of the same names. A handler attached through a uiBase-typed
    ''' reference joins the base event, not these.
    ''' </summary>
    Public Shadows Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Public Shadows Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Public Shadows Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Shadows Event FormAfterSave As FormAfterSaveEventHandler
    Public Shadows Event FormBeforeNew As FormBeforeNewEventHandler
    Public Shadows Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Shadows Event FormAfterDelete As FormAfterDeleteEventHandler
#End Region

#Region "Variables"
    ''' <summary>
    ''' Both flags start False until code sets them.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
#End Region

#Region "Custom Variables"
    Friend coorporate_id As String
    Friend List_Criteria As String

#End Region

#Region "Error Provider"
    ''' <summary>
    ''' The ErrorProvider is created with the form but is not tied to a container control here.
    ''' </summary>
    Private objFormError As New ErrorProvider
#End Region

#Region "Other Declaration"
    Private tbl_MstEmployee_Temp_Size As Long
    Private tbl_Insentif_Size As Long

    ''' <summary>
    ''' Each table comes from a separate factory call, so the main and temp employee tables share a
    ''' layout but are distinct objects.
    ''' </summary>
    Private tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_Insentif As DataTable = clsDataset.CreateTblInsentif()
    ''' <summary>
    ''' These tables start with no columns or rows.
    ''' </summary>
    Private tbl_Mstgaji As New DataTable

    Private tbl_MstEmployee_office_search As New DataTable
    Private tbl_MstEmployee_division_search As New DataTable
    Private tbl_MstEmployee_department_search As New DataTable
    Private tbl_MstEmployee_unit_search As New DataTable

#End Region


    ''' <summary>
    ''' Each form instance creates its own web service proxy object.
    ''' </summary>
    Friend wsDataset As New wsHRMS.wsDalvoRio

    ''' <summary>
    ''' The loading form is built along with this form, and WithEvents allows its events to be
    ''' handled with Handles clauses.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    Friend Page As Integer

    ''' <summary>
    ''' The thread and its worker object stay Nothing until assigned.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowinsentif
    Private objNewThread As System.Threading.Thread

    Private mdataset As DataSet

    ''' <summary>
    ''' worker starts True and finish starts False.
    ''' </summary>
    Private worker As Boolean = True
    Private finish As Boolean = False

    ''' <summary>
    ''' The program and session IDs start empty. The company and channel start with fixed defaults,
    ''' and both CANBE flags start False.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _company As String = "Contoso Frost"
    Private _CHANNEL As String = "BR"
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False
#End Region
End Class
