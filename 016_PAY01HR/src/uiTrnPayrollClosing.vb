' Declares the designer-side part of a payroll closing window derived from uiBase: toolbar
' navigation items, month and year pickers, a generate button and a FlexGrid. It also holds
' per-form state, including payroll, detail, employee and shift DataTables built by clsDataset
' factories, plain tables for organisational levels and months, a web service client and a loading
' form. The constructor builds the controls, and Dispose releases the designer container before
' the base form.
Imports System.Data.SqlTypes
Imports System.Threading
Imports C1.Win.C1FlexGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiTrnPayrollClosing
    Inherits uiBase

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
    Friend WithEvents obj_Month As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_employeetype_id As System.Windows.Forms.Label
    Friend WithEvents obj_Year As System.Windows.Forms.ComboBox
    Friend WithEvents obj_generate As System.Windows.Forms.Button
    Friend WithEvents DgvMstProject As C1.Win.C1FlexGrid.C1FlexGrid

#Region " USER INTERFACE INITIALIZE "

#Region " Control Declaration "

    Private Const mUiName As String = "PAYROLL CLOSING"
    Private Const vbEmptyStr As String = ""
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Shadows hides the base form's events of the same name, so handlers attached through a uiBase
    ''' reference do not receive events raised by this class.
    ''' </summary>
    Public Shadows Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Public Shadows Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Public Shadows Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Shadows Event FormAfterSave As FormAfterSaveEventHandler
    Public Shadows Event FormBeforeNew As FormBeforeNewEventHandler
    Public Shadows Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Shadows Event FormAfterDelete As FormAfterDeleteEventHandler
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Friend coorporate_id As String
    Friend List_Criteria As String
    Private objFormError As New ErrorProvider
    Dim tbl_TrnPayrollPosting_Temp_Size As Long
    Dim tbl_TrnPayrollPostingDetil_Size As Long
    ''' <summary>
    ''' Unlike its siblings, this table takes the employee schema rather than the payroll schema.
    ''' </summary>
    Dim tbl_TrnPayrollPosting_ As DataTable = clsDataset.CreateTblMstEmployee
    Dim tbl_TrnPayrollPosting_Temp As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPosting As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPostingBulan As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPostingTahun As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPostingDetil As DataTable = clsDataset.CreateTblTrnPayrollDetil
    Dim tbl_TrnPayrollPostingDetil_Temp As DataTable = clsDataset.CreateTblTrnPayrollDetil
    Dim tbl_MstShift As DataTable = clsDataset.CreateTblMstShift
    ''' <summary>
    ''' These tables start with no columns until code fills or defines them.
    ''' </summary>
    Dim tbl_TrnPayrollPosting_office As DataTable = New DataTable()
    Dim tbl_TrnPayrollPosting_division As DataTable = New DataTable()
    Dim tbl_TrnPayrollPosting_department As DataTable = New DataTable()
    Dim tbl_TrnPayrollPosting_unit As DataTable = New DataTable()
    Dim tbl_Department As DataTable = New DataTable()
    Dim tbl_MstMonth As DataTable = New DataTable()

    ''' <summary>
    ''' Field initializers run before the constructor body, so each form instance creates its own
    ''' web service client and loading form before InitializeComponent.
    ''' </summary>
    Friend wsDataset As New wsHRMS.wsHRMS02
    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer

#End Region

#End Region

#Region " THREADING IMPLEMENTATION for OPEN ROW "

    Private objThreadClass As clsThread_OpenRowPayroll
    Private objNewThread As Thread

    Private mdataset As DataSet
    ''' <summary>
    ''' Threading flags start as worker True and finish False for each new instance.
    ''' </summary>
    Private worker As Boolean = True
    Private finish As Boolean = False

    Private MstShift_ID As String = ""
    Private row As Integer

#End Region

#Region " HR SPECIFIC "

    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _company As String = "Northfield Supply"
    Private _CHANNEL As String = "BR"
    ''' <summary>
    ''' Both company flags default to False, so the company value stays fixed unless code changes
    ''' them.
    ''' </summary>
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True), and only
        ' if the designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, including finalizer calls.
        MyBase.Dispose(disposing)
    End Sub

End Class
