' A search form, derived from uiBase, for absence records. It declares designer controls,
' including a paging navigator, a filter text box and a code check box. It declares before and
' after events for opening, saving, creating and deleting rows. It keeps DataTables from
' clsDataset factories, start and end date parts, a wsHRMS02 service object, a loading form and
' thread fields. The constructor builds the controls, and Dispose releases the designer's
' component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiTrnAbsenceSearch
    Inherits uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents obj_total_record2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' bnList groups the paging controls: first, previous, next and last buttons, the bnpage text
    ''' box between the lbof and bntotalPages labels, a refresh button, and the bnrow box.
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
    Friend WithEvents txtFilterAbsence As System.Windows.Forms.TextBox
    Friend WithEvents ckCode As System.Windows.Forms.CheckBox

    '=====================================================================================
    Private Const mUiName As String = "uiTrnAbsenceSearch"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
    '=====================================================================================

    '================ EVENT ========================================================================================
    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Public Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Event FormAfterSave As FormAfterSaveEventHandler
    Public Event FormBeforeNew As FormBeforeNewEventHandler
    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Event FormAfterDelete As FormAfterDeleteEventHandler
    ''' <summary>
    ''' Each delegate passes id ByRef, so a handler can assign a new value and the code raising the
    ''' event sees it once the handler returns.
    ''' </summary>
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    ''' <summary>
    ''' Only FormAfterSave also gets the outcome of the save, as a uiBase.FormSaveResult.
    ''' </summary>
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)
    '================ MDICON CONTROL CONFIGURATION PART ================================================================

    Private FILTER_QUERY_MODE As Boolean

    Private DATA_ISLOCKED As Boolean
    Private objFormError As New ErrorProvider
    Private tbl_MstEmployee_Temp_Size As Long
    Private tbl_Absenceovertime_Size As Long
    ''' <summary>
    ''' The two employee tables come from the same factory, so rows can be moved between them
    ''' without schema mismatches.
    ''' </summary>
    Private tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_Absenceovertime As DataTable = clsDataset.CreateTblAbsenceovertime()
    Private tbl_Absence As DataTable = clsDataset.CreateTblAbsence()
    ''' <summary>
    ''' These tables are created with no columns, unlike the factory-built ones above, and get their
    ''' structure only when filled.
    ''' </summary>
    Private tbl_Absence_code As New DataTable
    Private tbl_MstEmployee_office As New DataTable
    Private tbl_MstEmployee_division As New DataTable
    Private tbl_MstEmployee_department As New DataTable
    Private tbl_MstEmployee_unit As New DataTable
    Private tbl_Overtime_code As New DataTable
    Friend List_Criteria As String
    ''' <summary>
    ''' Start and end dates are kept both as day, month and year strings and as Date values in
    ''' DateStart and DateEnd.
    ''' </summary>
    Dim day_start As String
    Dim month_start As String
    Dim year_start As String
    Dim day_end As String
    Dim month_end As String
    Dim year_end As String
    Dim result_Start_date As String
    Dim result_End_date As String
    Dim DateStart As Date
    Dim DateEnd As Date
    ''' <summary>
    ''' Field initializers such as this one run before the constructor body, so the service object
    ''' and loading form already exist when InitializeComponent runs.
    ''' </summary>
    Friend wsDataset As New wsHRMS.wsHRMS02
    Friend Page As Integer
    Public WithEvents fLoadingIndicator As New frmLoading
    ''' <summary>
    ''' Both thread fields stay Nothing until assigned.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowTrnAbsenceSearch
    Private objNewThread As Threading.Thread
    Private mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    ''' <summary>
    ''' _PROGID and _SESSIONID start empty, and _CHANNEL starts as "TTV".
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = "TTV"

    ''' <summary>
    ''' Both channel permission flags start False.
    ''' </summary>
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' Code that touches the controls must follow InitializeComponent, because the controls do not
    ''' exist before it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from finalization and managed components are
        ' left alone. components may be Nothing if the designer added none, yet the base Dispose
        ' runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
