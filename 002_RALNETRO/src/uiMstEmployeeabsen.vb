' A data-entry form for employee attendance records, built on uiBase, declaring its filter, search
' and paging controls together with the tables and service client it works with. Each filter level
' pairs a check box with a combo box, and a BindingNavigator toolbar carries page and row
' navigation. Tables come from clsDataset factory calls or start empty, and wsDalvoRio and a
' loading form are created along with the form. Before/After events let other code hook into the
' form's open, save and delete steps.
Imports RALNETRO.wsHRMS
Imports System.Data
Imports System.Windows
Imports System.Threading.Thread
Imports System.Text.StringBuilder
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiMstEmployeeabsen
    Inherits uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so handler methods elsewhere in this partial class can
    ''' attach to it with Handles clauses.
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
    ''' The navigator holds first, previous, next, last and refresh buttons, with text boxes for the
    ''' page and row numbers.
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

#Region " Custom Events "
    ''' <summary>
    ''' Each event uses a delegate type declared outside this class, so subscribers must match that
    ''' signature. Open, save and delete each get a Before and an After event, but New only gets a
    ''' Before event.
    ''' </summary>
    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler

    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler

    Public Event FormBeforeSave As FormBeforeSaveEventHandler

    Public Event FormAfterSave As FormAfterSaveEventHandler

    Public Event FormBeforeNew As FormBeforeNewEventHandler

    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler

    Public Event FormAfterDelete As FormAfterDeleteEventHandler
#End Region

#Region " Class Member Declarations "
    ''' <summary>
    ''' Because this is a compile-time constant set to True, any branch that tests it always takes
    ''' the same path.
    ''' </summary>
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Friend coorporate_id As String
    Friend List_Criteria As String
    Private objFormError As New ErrorProvider
    Dim tbl_MstEmployee_Temp_Size As Long
    Dim tbl_MstEmployeetraining_Size As Long

    ''' <summary>
    ''' Two separate factory calls give the main table and its temp copy different DataTable
    ''' objects, so a change to one does not touch the other.
    ''' </summary>
    Dim tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee()
    Private tbl_MstAbsen As DataTable = clsDataset.CreateTblMstAbsen()
    ''' <summary>
    ''' These tables start with no columns or rows until something fills them.
    ''' </summary>
    Private tbl_Mstgaji As New DataTable

    Private tbl_MstEmployee_office_search As New DataTable
    Private tbl_MstEmployee_division_search As New DataTable
    Private tbl_MstEmployee_department_search As New DataTable
    Private tbl_MstEmployee_unit_search As New DataTable

    Friend wsDataset As New wsDalvoRio

    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer
#End Region


    ''' <summary>
    ''' Both thread fields stay Nothing until they are assigned, so code must check them before
    ''' using them.
    ''' </summary>
    Dim objThreadClass As clsThread_OpenRowAbsen
    Dim objNewThread As System.Threading.Thread

    Private mdataset As DataSet
    ''' <summary>
    ''' The worker flag starts True and the finish flag starts False before any work runs.
    ''' </summary>
    Private worker As Boolean = True
    Private finish As Boolean = False

    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _company As String = "Trans Ice"
    Private _CHANNEL As String = "BR"
    ''' <summary>
    ''' Both company flags start False, while the company and channel fields hold fixed default
    ''' strings.
    ''' </summary>
    Private _company_CANBE_CHANGED As Boolean = False
    Private _company_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' The field initializers above run before this call, so InitializeComponent can already use
    ''' the tables and the service client.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call, not for finalization. The
        ' components field can be Nothing when the designer created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in every case, so uiBase can still release its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
