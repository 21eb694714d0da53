' Declares the state and controls of a Windows Forms screen, inheriting uiBase, for employee
' salary master data. It holds DataTables from clsDataset factories in main and _temp pairs, and
' DataTables with no columns named for office, division, department, unit, salary type and group
' schema. It also holds a wsHRMS02 web service client, a loading form, and thread fields that
' start unset. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before handing off to the base class.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.ComponentModel
Imports System.ComponentModel.TypeConverter
Imports System.Windows.Forms
Imports [LIB]
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiMstEmployeeSalaryNew
    Inherits uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets Handles clauses bind event handlers to them, and re-binds
    ''' those handlers whenever a different control instance is assigned to the field.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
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
    Friend WithEvents ftabDataDetil_Rekening As System.Windows.Forms.TabPage
    Friend WithEvents DgvMstEmployeeRekening As System.Windows.Forms.DataGridView
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents obj_GroupSchema As System.Windows.Forms.ComboBox
    Friend WithEvents lnkClear As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkAdvSearch As System.Windows.Forms.CheckBox
    Friend WithEvents lnkBuilder As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAdvSearch As System.Windows.Forms.TextBox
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

    'Menentukan Nama Modul
    Private Const mUiName As String = "Master Employee Salary"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
    'Menentukan Event


    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' The ErrorProvider is created with each form instance, so every form has its own provider.
    ''' </summary>
    Private objFormError As New ErrorProvider
    '==================================

    Dim tbl_MstEmployee_Temp_Size As Long
    Dim tbl_MstEmployeesalary_Size As Long

    ''' <summary>
    ''' Each main table and its _temp partner come from the same clsDataset factory method, so both
    ''' start from that method's schema. Keep them built by the same method so rows can move between
    ''' them.
    ''' </summary>
    Private tbl_MstEmployee As DataTable = clsDataset.CreateTblMstEmployee
    Private tbl_MstEmployee_Temp As DataTable = clsDataset.CreateTblMstEmployee
    Private tbl_MstEmployeesalary As DataTable = clsDataset.CreateTblMstEmployeesalary
    Private tbl_MstEmployeesalary_temp As DataTable = clsDataset.CreateTblMstEmployeesalary
    Private tbl_MstEmployeerekening As DataTable = clsDataset.CreateTblMstEmployeerekening
    Private tbl_MstEmployeerekening_temp As DataTable = clsDataset.CreateTblMstEmployeerekening
    ''' <summary>
    ''' These tables are created with no columns or rows, so any code reading them must first fill
    ''' them or give them a schema.
    ''' </summary>
    Private tbl_MstEmployee_office As DataTable = New DataTable
    Private tbl_MstEmployee_division As DataTable = New DataTable
    Private tbl_MstEmployee_department As DataTable = New DataTable
    Private tbl_MstEmployee_unit As DataTable = New DataTable
    Private tbl_MstEmployee_office_search As DataTable = New DataTable
    Private tbl_MstEmployee_division_search As DataTable = New DataTable
    Private tbl_MstEmployee_department_search As DataTable = New DataTable
    Private tbl_MstEmployee_unit_search As DataTable = New DataTable
    Private tbl_Salarytype As DataTable = New DataTable
    Private tbl_GroupSchema As DataTable = New DataTable
    Private tbl_GroupSchemaDetil As DataTable = New DataTable

    Friend bolConfirmSaveBeforeMove As Boolean = True
    Friend bolCancelNewDialog As Boolean = True

    Friend List_Criteria As String
    ''' <summary>
    ''' Field initializers run before the constructor body, so this web service client and the
    ''' loading form below already exist when InitializeComponent runs.
    ''' </summary>
    Friend wsDataset As wsHRMS.wsHRMS02 = New wsHRMS.wsHRMS02
    Public WithEvents fLoadingIndicator As New frmLoading
    Friend Page As Integer
    ''' <summary>
    ''' The worker thread object and its Thread stay Nothing until assigned, so any code using them
    ''' must check or create them first.
    ''' </summary>
    Private objThreadClass As clsThread_OpenRowEmployeeSalary
    Private objNewThread As Thread
    Private mdataset As DataSet
    ''' <summary>
    ''' The worker flag starts True and the finish flag starts False on every new form.
    ''' </summary>
    Private worker As Boolean = True
    Private finish As Boolean = False
    '==================================
    Private _PROGID As String = ""
    ''' <summary>
    ''' The program and session IDs start as empty strings, and the channel starts as "BR".
    ''' </summary>
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = "BR"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True), not from a
        ' finalizer. The Nothing check covers forms whose components field was never assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs on every call, whether or not the container was released, so
        ' uiBase's own cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub

End Class
