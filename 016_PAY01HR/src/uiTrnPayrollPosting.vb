' Declares the state and layout of a form built on uiBase: the lifecycle events it exposes, the
' data tables, web service object and threading fields it keeps per instance, and its toolbar,
' combo box, button and grid controls. VB runs field initializers after the base constructor and
' before the constructor body, so every table below exists before InitializeComponent lays out the
' controls. The Dispose override releases the designer container before handing off to uiBase.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiTrnPayrollPosting
    Inherits uiBase

    ''' <summary>
    ''' The id parameter of every one of these events is ByRef, so a handler may assign a different
    ''' id, and the code raising the event sees that value once RaiseEvent returns.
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
    ''' Besides the id, handlers of the after-save event also receive a uiBase.FormSaveResult value.
    ''' </summary>
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    ''' <summary>
    ''' This is the only delegate with no arguments, so FormBeforeNew handlers can neither see nor
    ''' change an id.
    ''' </summary>
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)

#Region "Initialization of Form and Dataset"
    Private Const mUiName As String = "Payroll Posting"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
    ''' <summary>
    ''' Unlike the two constants above, these flags can change at run time, and both start as False.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean

    Friend coorporate_id As String
    Friend List_Criteria As String

    Dim objFormError As New ErrorProvider
    Dim tbl_TrnPayrollPosting_Temp_Size As Long
    Dim tbl_TrnPayrollPostingDetil_Size As Long

#End Region

    ''' <summary>
    ''' The tables on this line and the next seven get their starting schema from clsDataset factory
    ''' calls made as each instance is built, while those created with New DataTable further down
    ''' start with no columns or rows.
    ''' </summary>
    Dim tbl_TrnPayrollPosting_ As DataTable = clsDataset.CreateTblMstEmployee
    Dim tbl_TrnPayrollPosting_Temp As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPosting As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPostingBulan As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPostingTahun As DataTable = clsDataset.CreateTblTrnPayroll
    Dim tbl_TrnPayrollPostingDetil As DataTable = clsDataset.CreateTblTrnPayrollDetil
    Dim tbl_TrnPayrollPostingDetil_Temp As DataTable = clsDataset.CreateTblTrnPayrollDetil
    Dim tbl_MstShift As DataTable = clsDataset.CreateTblMstShift
    Dim tbl_TrnPayrollPosting_office As New DataTable
    Dim tbl_TrnPayrollPosting_division As New DataTable
    Dim tbl_TrnPayrollPosting_department As New DataTable
    Dim tbl_TrnPayrollPosting_unit As New DataTable

    Dim tbl_Department As New DataTable
    Dim tbl_Component As New DataTable
    Dim tbl_MstMonth As New DataTable

    Dim tbl_TrnPayrollEmployee As New DataTable

    Friend wsDataset As New wsHRMS.wsHRMS02

    ''' <summary>
    ''' WithEvents lets Handles clauses subscribe to this loading form's events, and it is created
    ''' together with this form rather than on demand.
    ''' </summary>
    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer

    ''' <summary>
    ''' Both threading fields stay Nothing until they are assigned.
    ''' </summary>
    Dim objThreadClass As clsThread_OpenRowPayroll
    Dim objNewThread As System.Threading.Thread
    Dim mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    Dim MstShift_ID As String = ""
    Dim row As Integer
    Dim DepID As String = ""
    Dim BlnID As String = ""
    Dim ThnID As String = ""
    Dim _PROGID As String = ""
    Dim _SESSIONID As String = ""

    Dim _company As String = "TelraNia" ' default
    Dim _CHANNEL As String = "BR"

    Dim _company_CANBE_CHANGED As Boolean = False
    Dim _company_CANBE_BROWSED As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, as in a finalizer call, the designer container is skipped, and
        ' the base call still runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents obj_generate As System.Windows.Forms.Button
    Friend WithEvents DgvMstProject As C1.Win.C1FlexGrid.C1FlexGrid

End Class
