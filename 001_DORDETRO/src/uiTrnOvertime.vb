' Declares the state, events and controls of an overtime transaction screen built on uiBase. The
' constructor runs the base constructor and then InitializeComponent, and Dispose releases the
' designer's component container. Seven events with matching delegates cover opening a row,
' saving, starting a new record and deleting. Form-level fields hold DataTables, date parts, a web
' service object, a page counter, a worker thread with its status flags, audit identifiers and
' channel settings. Paging navigator and period combo box controls are declared at the end.
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Data

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiTrnOvertime
    Inherits uiBase
#Region " Windows Form Designer generated code "

    Private Const mUiName As String = "Overtime Transaction"
    ''' <summary>
    ''' This is a constant, so any test on it always takes the True branch.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' MyBase.New runs first, so uiBase state exists before InitializeComponent creates the
    ''' controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub


    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True. The base Dispose runs in both
        ' cases, so base cleanup is never skipped.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Public Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Event FormAfterSave As FormAfterSaveEventHandler
    Public Event FormBeforeNew As FormBeforeNewEventHandler
    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Event FormAfterDelete As FormAfterDeleteEventHandler
    ''' <summary>
    ''' Every delegate that takes id uses ByRef, so a handler can assign a new id into the caller's
    ''' variable.
    ''' </summary>
    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    ''' <summary>
    ''' After-save handlers also receive the save outcome as a uiBase.FormSaveResult.
    ''' </summary>
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)

    ''' <summary>
    ''' Both flags start False until code sets them.
    ''' </summary>
    Dim FILTER_QUERY_MODE As Boolean
    Dim DATA_ISLOCKED As Boolean

    ''' <summary>
    ''' Each form instance creates its own ErrorProvider when the instance is constructed.
    ''' </summary>
    Dim objFormError As System.Windows.Forms.ErrorProvider = New System.Windows.Forms.ErrorProvider

    ''' <summary>
    ''' Both size counters start at zero.
    ''' </summary>
    Dim tbl_MstEmployee_Temp_Size As Long
    Dim tbl_Absenceovertime_Size As Long


    ''' <summary>
    ''' Both employee tables come from separate calls to the same factory, which gives them the same
    ''' construction. The overtime table comes from its own factory.
    ''' </summary>
    Dim tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee
    Dim tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee
    Dim tbl_Absenceovertime As DataTable = clsDataset.CreateTblAbsenceovertime

    'Tambahan M_office,M_division,M_department,M_unit,M_position,M_grade
    Dim tbl_MstEmployee_office As DataTable = New DataTable
    ''' <summary>
    ''' These tables start with no columns or rows.
    ''' </summary>
    Dim tbl_MstEmployee_division As DataTable = New DataTable
    Dim tbl_MstEmployee_department As DataTable = New DataTable
    Dim tbl_MstEmployee_unit As DataTable = New DataTable
    Dim tbl_MstMonth As DataTable = New DataTable

    Dim tbl_Overtime_code As DataTable = New DataTable

    Friend List_Criteria As String
    ''' <summary>
    ''' The start and end dates are held both as string day, month and year parts and as Date
    ''' values. These fields are not kept in sync by the code shown here.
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
    ''' Each form instance creates its own web service object when the instance is constructed.
    ''' </summary>
    Friend wsDataset As wsHRMS.wsHRMS02 = New wsHRMS.wsHRMS02
    ''' <summary>
    ''' Page starts at zero.
    ''' </summary>
    Friend Page As Integer

    '============================
    ' FLAG fLOADING INDICATOR
    '============================
    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading


    '============================
    ' Pada Saat Pindah Channel
    '============================
    Private objThreadClass As clsThread_OpenRowTrnOvertime
    Private objNewThread As Thread
    Private mdataset As DataSet
    ''' <summary>
    ''' The worker flag starts True and the finish flag starts False.
    ''' </summary>
    Dim worker As Boolean = True
    Dim finish As Boolean = False
    '============================
    ' ID YANG DIGUNAKAN UNTUK LOG AUDIT
    '============================
    Private _PROGID As String = ""
    ''' <summary>
    ''' Both audit identifiers start as empty strings.
    ''' </summary>
    Private _SESSIONID As String = ""
    '============================
    ' KIRIMAN PARAMETER
    '============================
    ' Nilai channel dapat diambil dari IDIP yang dipanggil MAIN
    Private _CHANNEL As String = "TTV"
    ''' <summary>
    ''' The channel defaults to "TTV". Both the change and browse permissions start False.
    ''' </summary>
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents obj_total_record2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These controls make up the page navigator: first, previous, page box, next, last, refresh
    ''' and row box.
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
    ''' <summary>
    ''' The year and month combo boxes select the period shown by lbl_Period.
    ''' </summary>
    Friend WithEvents obj_tahun As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Month As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Period As System.Windows.Forms.Label

#End Region
End Class
