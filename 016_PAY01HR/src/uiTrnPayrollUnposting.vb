' Declares the field, event and constructor part of a payroll unposting screen built on uiBase. It
' holds the screen's controls: navigation toolbar items, month and year combo boxes, a generate
' button and a C1FlexGrid. It also holds working DataTables, a wsHRMS02 web service dataset, a
' loading form and thread fields. Seven events, each with its own delegate, are raised around
' open-row, save, new and delete steps. The constructor only builds the controls through
' InitializeComponent.
Imports C1.Win.C1FlexGrid
Imports System.ComponentModel
Imports System.Resources
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiTrnPayrollUnposting
    Inherits PAY01HR.uiBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit Dispose(True); on the finalizer
        ' path (False) managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is disposed after the local components, whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' This container can be Nothing when the designer added no components, which is why Dispose
    ''' checks it first.
    ''' </summary>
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
    Friend WithEvents obj_Month As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_employeetype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Year As System.Windows.Forms.ComboBox
    Friend WithEvents obj_generate As System.Windows.Forms.Button
    Friend WithEvents DgvMstProject As C1.Win.C1FlexGrid.C1FlexGrid

    Private Const mUiName As String = "PAYROLL UNPOSTING"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True


    ''' <summary>
    ''' Every delegate except the before-new one takes id ByRef, so a handler can replace the id the
    ''' raiser holds after the event returns.
    ''' </summary>
    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Public Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Event FormAfterSave As FormAfterSaveEventHandler
    Public Event FormBeforeNew As FormBeforeNewEventHandler
    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Event FormAfterDelete As FormAfterDeleteEventHandler
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    ''' <summary>
    ''' After-save also passes the outcome of the save by value as a uiBase.FormSaveResult.
    ''' </summary>
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    ''' <summary>
    ''' Before-new carries no id, so a handler gets no row to inspect.
    ''' </summary>
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)

    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Friend coorporate_id As String

    Friend List_Criteria As String
    Dim objFormError As New ErrorProvider
    Private tbl_TrnPayrollPosting_Temp_Size As Long
    Private tbl_TrnPayrollPostingDetil_Size As Long
    ''' <summary>
    ''' This table is built from the employee master schema, not the payroll schema that the tables
    ''' below use.
    ''' </summary>
    Dim tbl_TrnPayrollPosting_ As DataTable = clsDataset.CreateTblMstEmployee
    ''' <summary>
    ''' These four tables come from the same payroll factory, so their columns match.
    ''' </summary>
    Dim tbl_TrnPayrollPosting_Temp As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPosting As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPostingBulan As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPostingTahun As DataTable = clsDataset.CreateTblTrnPayroll
    ''' <summary>
    ''' Both detail tables share the payroll detail schema.
    ''' </summary>
    Dim tbl_TrnPayrollPostingDetil As DataTable = clsDataset.CreateTblTrnPayrollDetil
    Dim tbl_TrnPayrollPostingDetil_Temp As DataTable = clsDataset.CreateTblTrnPayrollDetil
    Dim tbl_MstShift As DataTable = clsDataset.CreateTblMstShift
    ''' <summary>
    ''' These tables start with no columns, so they have no schema until something fills them.
    ''' </summary>
    Dim tbl_TrnPayrollPosting_office As New DataTable
    Dim tbl_TrnPayrollPosting_division As New DataTable
    Dim tbl_TrnPayrollPosting_department As New DataTable
    Dim tbl_TrnPayrollPosting_unit As New DataTable
    Dim tbl_Department As New DataTable
    Dim tbl_MstMonth As New DataTable
    ''' <summary>
    ''' Each instance of the screen gets its own web service proxy.
    ''' </summary>
    Friend wsDataset As New wsHRMS.wsHRMS02


    ''' <summary>
    ''' Because it is declared WithEvents, handlers for the loading form's events can be attached
    ''' with Handles clauses.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading

    Friend Page As Integer
    ''' <summary>
    ''' Both thread fields start as Nothing until a thread object is assigned.
    ''' </summary>
    Dim objThreadClass As clsThread_OpenRowPayroll
    Private objNewThread As System.Threading.Thread
    Dim mdataset As DataSet

    ''' <summary>
    ''' The screen starts with worker True and finish False.
    ''' </summary>
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    Dim MstShift_ID As String = ""
    Dim row As Integer

    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _company As String = "Sample Company"
    ''' <summary>
    ''' Defaults apply until they are set elsewhere: the channel is "BR" and both company flags are
    ''' False.
    ''' </summary>
    Private _CHANNEL As String = "BR"
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run here, or the WithEvents control fields stay Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
