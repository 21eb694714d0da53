' Designer-side half of a Windows Forms screen built on uiBase, which the constants name "Vendor
' Proposal". It declares the child controls, option constants, lifecycle events and the DataTables
' and web-service dataset that the rest of the form's logic works on. Field initializers build the
' bidder header, temp, detail and approval tables before the constructor body runs. The
' constructor then calls InitializeComponent, which must assign the control fields before any
' other code touches them. Dispose releases the designer component container and then hands off to
' the base form.
Imports System.Data.Sql
Imports System.Data.SqlClient

Imports DALROLOR.clsUI
Imports DALROLOR.clsMain
Imports DALROLOR.clsControlCollection
Imports DALROLOR.clsError

Imports System.ComponentModel

Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiTrnBidder
    Inherits uiBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing unless the designer added non-visual components, so this check
        ' keeps Dispose from failing. When disposing is False (the finalizer path), managed
        ' cleanup is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs whether or not disposing is True, so uiBase always gets to release
        ' its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the form's code attach Handles clauses to these controls' events.
    ''' </summary>
    Friend WithEvents lbrow As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnrow As System.Windows.Forms.ToolStripTextBox
    ''' <summary>
    ''' Lookups come as an id box, a name box and a button: first for the search filters, then below
    ''' for the header fields (Rekanan, Strukturunit, Tender, Project).
    ''' </summary>
    Friend WithEvents objSearchTender_name As System.Windows.Forms.TextBox
    Friend WithEvents objSearchTender_id As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchTender As System.Windows.Forms.Button
    Friend WithEvents objSearchRekanan_name As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchRekanan As System.Windows.Forms.Button
    Friend WithEvents objSearchRekanan_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Rekanan_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Rekanan_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Strukturunit_name As System.Windows.Forms.TextBox
    Friend WithEvents obj_Tender_name As System.Windows.Forms.TextBox
    Friend WithEvents btn_Rekanan_id As System.Windows.Forms.Button
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents lblRating As System.Windows.Forms.Label
    Friend WithEvents obj_Strukturunit_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Tender_id As System.Windows.Forms.TextBox
    Friend WithEvents btn_Strukturunit_id As System.Windows.Forms.Button
    Friend WithEvents btn_Tender_id As System.Windows.Forms.Button
    Friend WithEvents btn_Project_id As System.Windows.Forms.Button
    Friend WithEvents obj_Project_id As System.Windows.Forms.TextBox
    Friend WithEvents obj_Project_name As System.Windows.Forms.TextBox

    '--------------------------------------------------
    ' SYSTEM ( Development ) OPTION
    '--------------------------------------------------
    Friend Const mUiName As String = "Vendor Proposal"
    ''' <summary>
    ''' As a constant it is fixed at compile time, so turning save confirmation off needs a rebuild.
    ''' </summary>
    Friend Const SHOW_SAVE_CONFIRMATION As Boolean = True

    '--------------------------------------------------
    ' DATABASE RELATED VARIABLES
    '--------------------------------------------------
    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    ''' <summary>
    ''' Events come in Before/After pairs for opening a row, saving, adding and deleting, so outside
    ''' handlers can hook both sides of each step.
    ''' </summary>
    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Public Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Event FormAfterSave As FormAfterSaveEventHandler
    Public Event FormBeforeNew As FormBeforeNewEventHandler
    Public Event FormAfterNew As FormAfterNewEventHandler
    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Event FormAfterDelete As FormAfterDeleteEventHandler

    ''' <summary>
    ''' Starts at 0 until something assigns it.
    ''' </summary>
    Friend Page As Integer

    '--------------------------------------------------
    ' USER INTERFACE VARIABLES
    '--------------------------------------------------
    '----FORM PROPERTY
    Friend bolConfirmSaveBeforeMove As Boolean = True
    Friend bolCancelNewDialog As Boolean = True
    ''' <summary>
    ''' Both flags start False.
    ''' </summary>
    Friend FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Friend WithEvents objFormError As New ErrorProvider

    ''' <summary>
    ''' Both sizes start at 0.
    ''' </summary>
    Private tbl_TrnBidder_Temp_Size As Long
    Private tbl_TrnBidderdetil_Size As Long

    ''' <summary>
    ''' These tables are created empty with the form, so they exist with no rows before any load.
    ''' </summary>
    Friend tbl_mstChannel As New DataTable
    Friend tbl_MstRekanan_FormHeader As New DataTable
    Friend tbl_MstRekanan_Search As New DataTable
    Friend tbl_MstProject_FormHeader As New DataTable

    Friend tbl_MstCurrency_FormHeader As New DataTable
    Friend tbl_MstStrukturunit_FormHeader As New DataTable

    Friend tbl_MstTender_FormHeader As New DataTable
    Friend tbl_MstTender_Search As New DataTable
    '----MASTER LOOKUP DATA

    Friend tbl_MstCurrencyGrid As New DataTable

    '----TABLE
    Friend WithEvents tbl_TrnBidder As DataTable = CreateTblTrnBidder()
    ''' <summary>
    ''' The main and temp tables come from the same factory, so both start with the schema it
    ''' defines.
    ''' </summary>
    Friend WithEvents tbl_TrnBidder_Temp As DataTable = CreateTblTrnBidder()
    Friend WithEvents tbl_TrnBidderdetil As DataTable = CreateTblTrnBidderdetil()
    ''' <summary>
    ''' WithEvents on these tables lets the form handle their row and column change events.
    ''' </summary>
    Friend WithEvents tbl_TrnBidderapproval As DataTable = CreateTblTrnBidderApproval()
    '---- TABLE VIEW
    Friend wsDataset As New td03bd.wsTD03BD

    ''' <summary>
    ''' Stays Nothing until assigned.
    ''' </summary>
    Private proxyObject As System.Net.WebProxy

    'FORM LEVEL VARIABLES
    Friend List_Criteria As String = ""
    Private rekanantype_id As String = "102"

    'LOADING PICTURE
    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading

    'FORM LEVEL SECURITY
    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    ''' <summary>
    ''' By default the form uses channel KSN, with both the change and browse flags off, and item
    ''' inventory type INV.
    ''' </summary>
    Private _CHANNEL As String = "KSN"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False
    Private _ITEMINVENTORYTYPE As String = "INV"
    Private _ITEMINVENTORYSUBTYPE As String = ""

    ''' <summary>
    ''' Field initializers above run before this body.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
