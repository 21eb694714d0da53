' Declares the designer half of the employee exit master form, a partial class built on uiBase. It
' holds the controls for the list tab, the data tab with its detail grid, the search filters and
' the paging bar. It also declares the events that let outside code hook in before and after
' open-row, save, new and delete. Its private state covers DataTables for the main, temporary,
' asset detail and exit reason data, lookup tables for the search boxes, a web service reference,
' date-range fields, paging and thread fields, and channel settings. Importing clsUserRole lets
' that class's shared members and nested types be used here without qualification.
Imports EMP01HR.clsUserRole

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiMstEmployeeExit
    Inherits EMP01HR.uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is disposed only on an explicit Dispose call (disposing True)
        ' and only if the designer created one. Managed objects must not be touched during
        ' finalization, so the disposing check keeps that path out of this branch.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether disposing is True or False, so uiBase always gets to release its own
        ' resources after this form's components are released.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' WithEvents on each control field lets Handles clauses bind to it. Assigning a different
    ''' control to the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents ftabMain As FlatTabControl.FlatTabControl
    Friend WithEvents ftabDataDetil As FlatTabControl.FlatTabControl
    Friend WithEvents ftabMain_List As System.Windows.Forms.TabPage
    Friend WithEvents ftabMain_Data As System.Windows.Forms.TabPage
    Friend WithEvents PnlDfSearch As System.Windows.Forms.Panel
    Friend WithEvents PnlDfMain As System.Windows.Forms.Panel
    Friend WithEvents PnlDfFooter As System.Windows.Forms.Panel
    Friend WithEvents PnlDataMaster As System.Windows.Forms.Panel
    Friend WithEvents PnlDataFooter As System.Windows.Forms.Panel
    Friend WithEvents DgvMstEmployeeexit As System.Windows.Forms.DataGridView
    Friend WithEvents DgvMstAssetdetail As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Employeeexit_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Employee_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employee_id As System.Windows.Forms.Label
    Friend WithEvents obj_Employee_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_status As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_status As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_onleaveleft As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_onleaveleft As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_outdate As System.Windows.Forms.Label
    ''' <summary>
    ''' Being a DateTimePicker, the out date always holds some date value, while the surrounding
    ''' TextBox fields can be left empty.
    ''' </summary>
    Friend WithEvents obj_Employeeexit_outdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl_Employeexit_description As System.Windows.Forms.Label
    Friend WithEvents obj_Employeexit_description As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_reason As System.Windows.Forms.Label
    ''' <summary>
    ''' Exit reason is chosen from a ComboBox rather than typed, next to the tbl_Exit_reason table
    ''' declared further down.
    ''' </summary>
    Friend WithEvents obj_Employeeexit_reason As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Employeeexit_createdate As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_createdate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_modifyby As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_modifyby As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_modifydate As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_modifydate As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Employeeexit_createby As System.Windows.Forms.Label
    Friend WithEvents obj_Employeeexit_createby As System.Windows.Forms.TextBox
    Friend WithEvents ftabDataDetil_Detil As System.Windows.Forms.TabPage
    Friend WithEvents ftabDataDetil_Record As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The start and end pickers each sit beside a checkbox, so the date range is two pairs of
    ''' controls rather than one range control.
    ''' </summary>
    Friend WithEvents obj_end_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkEndDate As System.Windows.Forms.CheckBox
    Friend WithEvents obj_Start_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkStartDate As System.Windows.Forms.CheckBox
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents cmbFilter As System.Windows.Forms.ComboBox
    Friend WithEvents chkID As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSearchDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchOffice As System.Windows.Forms.ComboBox
    Friend WithEvents chkSearchOffice As System.Windows.Forms.CheckBox
    Friend WithEvents chkSearchDivision As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchDivision As System.Windows.Forms.ComboBox
    Friend WithEvents chkSearchUnit As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents obj_total_Record As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalRecord As System.Windows.Forms.Label
    ''' <summary>
    ''' The BindingNavigator groups the list paging controls: first, previous, next and last
    ''' buttons, a page box with total-pages label, refresh, and a row-count box.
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
    Friend WithEvents Label1 As System.Windows.Forms.Label

    '====================================================================================================
    '** User Interface Name    : Master Employee Exit Section Interface
    '** Generated by          : Framework Designer
    '====================================================================================================

    '====================================================================================================
    '** Table related Object   : MstEmployeeexit (Table)
    '====================================================================================================
#Region "Table Related Members"
    ''' <summary>
    ''' As a Const, the name is fixed at compile time and inlined wherever it is used.
    ''' </summary>
    Private Const mUiName As String = "Master Employee Exit" 'taken from table name
    ''' <summary>
    ''' A compile-time True, so every branch that tests it is always taken. Changing it needs a
    ''' rebuild.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
#End Region

    '====================================================================================================
    '** APPLICATION INTERFACE EVENTS for communication
    '====================================================================================================
#Region "Application Events for Communication"
    '--- BEFORE OPEN ROW ---
    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler

    'MstEmployeeexit does not have FormValidateAccess activity on OpenRow
    '-----------------------

    '--- AFTER OPEN ROW ---
    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    '-----------------------

    '--- BEFORE SAVE ---
    Public Event FormBeforeSave As FormBeforeSaveEventHandler

    'MstEmployeeexit does not have FormValidateAccess activity on Save
    '-----------------------

    '--- AFTER SAVE ---
    Public Event FormAfterSave As FormAfterSaveEventHandler
    '-----------------------

    '--- BEFORE NEW ---
    Public Event FormBeforeNew As FormBeforeNewEventHandler

    'MstEmployeeexit does not have FormValidateAccess activity on NewRow
    '-----------------------

    '--- BEFORE DELETE ---
    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler

    'MstEmployeeexit does not have FormValidateAccess activity on DeleteRow
    '-----------------------

    '--- AFTER DELETE ---
    Public Event FormAfterDelete As FormAfterDeleteEventHandler
    '-----------------------
#End Region


    '====================================================================================================
    '** USE PRIVATE VARIABLES TO CONTROL ETC
    '====================================================================================================
#Region "Private Variables for UI Manipulation and Control"

    ''' <summary>
    ''' Both flags start as False until assigned.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Declared only; it stays Nothing until an ErrorProvider is assigned, so using it before then
    ''' throws.
    ''' </summary>
    Private objFormError As ErrorProvider
    ''' <summary>
    ''' Long fields start at 0 until assigned.
    ''' </summary>
    Private tbl_MstEmployeeexit_Temp_Size As Long   'VARIABLE for control UI Box
    Private tbl_MstAssetdetail_Size As Long         'VARIABLE for control UI Box

#End Region

    '====================================================================================================
    '** ADD MORE VARIABLES HERE DURING BASE FORM IMPLEMENTATION
    '====================================================================================================
#Region "Variables for Save Option"
    ''' <summary>
    ''' All four tables are Nothing until assigned. The Temp table is a separate object from the
    ''' main one, so filling one leaves the other unchanged.
    ''' </summary>
    Private tbl_MstEmployeeexit As DataTable
    Private tbl_MstEmployeeexit_Temp As DataTable
    Private tbl_MstAssetdetail As DataTable
    Private tbl_Exit_reason As DataTable
    ''' <summary>
    ''' Friend, so other types in the same assembly can read or set the list criteria text directly.
    ''' </summary>
    Friend List_Criteria As String
    ''' <summary>
    ''' At class level, Dim declares Private fields. The single As String applies to every name in
    ''' the list, so all six day, month and year parts are strings, not numbers.
    ''' </summary>
    Dim day_start, month_start, year_start, day_end, month_end, year_end As String
    ''' <summary>
    ''' As above, both result fields are String.
    ''' </summary>
    Dim result_Start_date, result_End_date As String
    ''' <summary>
    ''' Date is a value type, so these fields never hold a null. Unassigned, or assigned Nothing,
    ''' they equal Date.MinValue, and a Nothing check cannot tell an unset date apart.
    ''' </summary>
    Dim DateStart, DateEnd As Date

#End Region

#Region "Private Variables for List View Criteria"
    'private variable for table data
    Private tbl_MstEmployee_office As DataTable
    ''' <summary>
    ''' Lookup tables for office, division, department and unit; each is Nothing until filled.
    ''' </summary>
    Private tbl_MstEmployee_division As DataTable
    Private tbl_MstEmployee_department As DataTable
    Private tbl_MstEmployee_unit As DataTable

    ''' <summary>
    ''' A second, separate set of the same four tables with a _search suffix. Replacing one set does
    ''' not affect the other.
    ''' </summary>
    Private tbl_MstEmployee_office_search As DataTable
    Private tbl_MstEmployee_division_search As DataTable
    Private tbl_MstEmployee_department_search As DataTable
    Private tbl_MstEmployee_unit_search As DataTable


#End Region
   
    '====================================================================================================
    '** WEBSERVICE INTERFACE FOR DATA COMMUNICATION 
    '====================================================================================================
#Region "Webservice Data Object"
    ''' <summary>
    ''' Friend field for the web service object; it is Nothing until assigned, so any call through
    ''' it needs it set first.
    ''' </summary>
    Friend wsDataset As wsHRMS.wsHRMS02
#End Region

    'OVERRIDE FUNCTION TO CONTROL FORM BEHAVIOR
    '=================================================================================================
    '** PUT ANY VARIABLE INITIALIZATION, SETTING AND ANYTHING ELSE HERE
    '=================================================================================================


#Region "INIT VARIABLES - Write any initialization code here"

    ''' <summary>
    ''' WithEvents lets Handles clauses react to the loading form. Assigning a new frmLoading moves
    ''' those handlers to the new instance.
    ''' </summary>
    Friend WithEvents fLoadingIndicator As frmLoading
    ''' <summary>
    ''' Friend Integer page number; it starts at 0 until set.
    ''' </summary>
    Friend Page As Integer

    ''' <summary>
    ''' The thread class instance and the Thread running it are held separately. objNewThread only
    ''' keeps a reference and does not start anything on its own.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowEmployeeExit
    Dim objNewThread As System.Threading.Thread
    ''' <summary>
    ''' DataSet field, Nothing until assigned.
    ''' </summary>
    Dim mdataset As DataSet
    ''' <summary>
    ''' The one As Boolean covers both names, so worker and finish are Booleans that start as False.
    ''' </summary>
    Private worker, finish As Boolean
#End Region


#Region "channels"
    ''' <summary>
    ''' Program, session and channel identifiers are Nothing until assigned.
    ''' </summary>
    Private _PROGID As String
    Private _SESSIONID As String
    Private _CHANNEL As String

    ''' <summary>
    ''' Both channel permission flags start as False, so changing or browsing the channel is off
    ''' until they are set.
    ''' </summary>
    Private _CHANNEL_CANBE_CHANGED As Boolean
    Private _CHANNEL_CANBE_BROWSED As Boolean
#End Region
End Class
