' Holds the state and events of a data-entry form for absence records, built on uiBase. Its fields
' combine paging controls on a BindingNavigator, period combo boxes, DataTables, date parts,
' thread handles and channel settings. The constructor builds the designer controls, and Dispose
' releases the designer's component container before handing off to the base form.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiTrnAbsence
    Inherits uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These toolstrip items form a paging bar on a BindingNavigator. WithEvents lets other parts
    ''' of this partial class handle their clicks with Handles clauses.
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
    Friend WithEvents lbl_Period As System.Windows.Forms.Label
    Friend WithEvents obj_Year As System.Windows.Forms.ComboBox
    Friend WithEvents obj_Month As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

    Private Const mUiName As String = "Absence Transaction"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
    ''' <summary>
    ''' The events are Private, so only this class can raise or handle them.
    ''' </summary>
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Private Event FormBeforeSave As FormBeforeSaveEventHandler
    Private Event FormAfterSave As FormAfterSaveEventHandler
    Private Event FormBeforeNew As FormBeforeNewEventHandler
    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Private Event FormAfterDelete As FormAfterDeleteEventHandler
    ''' <summary>
    ''' The id is passed ByRef, so a handler can replace the id that the raising code goes on to
    ''' use.
    ''' </summary>
    Private Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Private Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    ''' <summary>
    ''' Only the after-save event also receives the save outcome, and it takes that outcome by
    ''' value.
    ''' </summary>
    Private Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Delegate Sub FormBeforeNewEventHandler()
    Private Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Private Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)

    ' Variable to handle if search input has been filtered (used for query)
    Private FILTER_QUERY_MODE As Boolean

    ' Variable to Lock the Data Input
    Private DATA_ISLOCKED As Boolean

    ' Variable to handle Error provider
    Private objFormError As New ErrorProvider

    ' Resource object to this module
    Private tbl_MstEmployee_Temp_Size As Long
    Private tbl_Absence_Size As Long
    ''' <summary>
    ''' These initializers run before the constructor body, so the tables exist before
    ''' InitializeComponent. Each field gets its own factory call.
    ''' </summary>
    Private tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_Absence As DataTable = clsDataset.CreateTblAbsence()
    ''' <summary>
    ''' These tables start with no columns, so their schema comes from whatever fills them later.
    ''' </summary>
    Private tbl_MstEmployee_office As New DataTable
    Private tbl_MstEmployee_division As New DataTable
    Private tbl_MstEmployee_department As New DataTable
    Private tbl_MstEmployee_unit As New DataTable
    Private tbl_MstMonth As New DataTable
    Private tbl_Absence_code As New DataTable

    Friend List_Criteria As String
    ''' <summary>
    ''' The date is kept both as separate string parts and as Date values, so a change to one form
    ''' is not reflected in the other.
    ''' </summary>
    Private day_start As String
    Private month_start As String
    Private year_start As String
    Private day_end As String
    Private month_end As String
    Private year_end As String
    Private result_Start_date As String
    Private result_End_date As String
    Private DateStart As Date
    Private DateEnd As Date
    Friend wsDataset As New wsHRMS.wsHRMS02
    ''' <summary>
    ''' The loading indicator is created together with this form, and it is exposed with events so
    ''' that its events can be handled here.
    ''' </summary>
    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading
    Friend Page As Integer

    'untuk thread
    Private objThreadClass As clsThread_OpenRowAbsence
    ''' <summary>
    ''' These hold the background thread and its worker object for opening a row, together with the
    ''' DataSet the thread works with.
    ''' </summary>
    Private objNewThread As Thread
    Private mdataset As DataSet


    'untuk thread_validasi
    Private worker As Boolean = True
    ''' <summary>
    ''' The validation flags start as worker True and finish False.
    ''' </summary>
    Private finish As Boolean = False

    ''' <summary>
    ''' The channel defaults to "TTV", and both channel flags start as False.
    ''' </summary>
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = "TTV"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not during finalization, and only
        ' if the designer created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is always disposed, whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub

End Class
