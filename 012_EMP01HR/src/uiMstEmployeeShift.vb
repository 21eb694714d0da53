' Declares part of the employee shift master screen, a Windows Forms class derived from uiBase, as
' fields, events and lifetime code. It holds the paging toolbar items and the month and year
' pickers, plus DataTables from clsDataset for employees, shifts and shift details. Separate
' tables hold office, division, department and unit lookups. The constructor must run
' InitializeComponent before any control field is used. Dispose frees the designer container
' before handing cleanup to the base form.
Option Strict On
Option Explicit On

Imports CORE.CRUDFactory
Imports CORE.ERRORHANDLINGFactory
Imports CORE.FILTERINGFactory
Imports Microsoft.Reporting.WinForms
Imports System.Threading
Imports System.ComponentModel
Imports System.Data.OleDb
Imports EMP01HR.wsHRMS.wsHRMS02

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiMstEmployeeShift
    Inherits EMP01HR.uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Paging toolbar items; bnpage and bnrow are text boxes, so page and row values are held as
    ''' text.
    ''' </summary>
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
    Friend WithEvents obj_Month As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_employeetype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Year As System.Windows.Forms.ComboBox

#Region "Constanta, enumeration, structure, variables"

    Private Const mUiName As String = "Master Employee Shift"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Seven events bracket the open, save, new and delete steps, so other code can react before or
    ''' after each one.
    ''' </summary>
    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Public Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Event FormAfterSave As FormAfterSaveEventHandler
    Public Event FormBeforeNew As FormBeforeNewEventHandler
    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Event FormAfterDelete As FormAfterDeleteEventHandler

    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Friend coorporate_id As String
    Friend List_Criteria As String

    Dim objFormError As New ErrorProvider

    ''' <summary>
    ''' Size counters are Long fields kept apart from the tables they are named after.
    ''' </summary>
    Dim tbl_MstEmployeeshift_Temp_Size As Long
    Dim tbl_MstEmployeeshiftDetil_Size As Long

    ''' <summary>
    ''' This table gets the employee schema, while the two below get the employee shift schema.
    ''' </summary>
    Dim tbl_MstEmployeeshift_ As DataTable = clsDataset.CreateTblMstEmployee()
    Dim tbl_MstEmployeeshift_Temp As DataTable = clsDataset.CreateTblMstEmployeeShift()
    Dim tbl_MstEmployeeShift As DataTable = clsDataset.CreateTblMstEmployeeShift()
    Dim tbl_MstEmployeeShiftDetil As DataTable = clsDataset.CreateTblMstEmployeeShiftDetil()
    Dim tbl_MstEmployeeShiftDetil_Temp As DataTable = clsDataset.CreateTblMstEmployeeShiftDetil_Temp()
    Dim tbl_MstShift As DataTable = clsDataset.CreateTblMstShift()

    ''' <summary>
    ''' Created empty with no columns, so their shape comes from whatever data is later loaded into
    ''' them.
    ''' </summary>
    Dim tbl_MstEmployeeshift_office As New DataTable
    Dim tbl_MstEmployeeshift_division As New DataTable
    Dim tbl_MstEmployeeshift_department As New DataTable
    Dim tbl_MstEmployeeshift_unit As New DataTable

    ''' <summary>
    ''' A second set of organisation tables, separate instances from those above, so filling one set
    ''' leaves the other's rows as they were.
    ''' </summary>
    Dim tbl_MstEmployeeshift_office_search As New DataTable
    Dim tbl_MstEmployeeshift_division_search As New DataTable
    Dim tbl_MstEmployeeshift_department_search As New DataTable
    Dim tbl_MstEmployeeshift_unit_search As New DataTable

    Dim tbl_MstMonth As New DataTable

    Friend wsDataset As New EMP01HR.wsHRMS.wsHRMS02

    Public WithEvents fLoadingIndicator As New frmLoading

    Friend Page As Integer
    ''' <summary>
    ''' Held as fields rather than locals so they stay reachable after the code that assigns them
    ''' returns; worker starts True and finish starts False.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowEmployeeShift
    Private objNewThread As System.Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean = True
    Private finish As Boolean = False

    Dim MstShift_ID As String = ""

    ''' <summary>
    ''' Session values start empty, and both company flags start False, so changing or browsing the
    ''' company is off until these fields are set.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _company As String = "Sample Company"
    Private _CHANNEL As String = "BR"
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' The base constructor runs first, then InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are freed only on an explicit dispose and only if the container was
        ' created; base cleanup runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
