' Declares the state of a Windows Forms screen derived from uiBase: a data grid with a
' binding-navigator paging bar, a set of public events, DataTables for loaded and lookup data, a
' web service client with an optional proxy, and session and channel settings. No logic runs here,
' because every member is a field, event or constant, so behaviour depends on the code that reads
' and sets them. Several DataTables and controls are declared WithEvents, which lets Handles
' clauses in this class respond to their events; the other tables cannot be wired that way.
Imports System.Math
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Resources
Imports System.Net
Imports ADM03ITEMCLASSWS.adm03itemclass
Imports System.Runtime.InteropServices.Marshal

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiMstIteminventory
    Inherits uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, like the navigator items below, so grid events can be bound through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents DgvMstIteminventorycost As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Toolstrip controls that form a page navigator: first, previous, next and last buttons, a
    ''' refresh button, and text boxes with labels for the current page and row.
    ''' </summary>
    Friend WithEvents bnList As System.Windows.Forms.BindingNavigator
    Friend WithEvents bntotalPages As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Holds the page number as text, so it has to be parsed before it can be compared with the
    ''' Int32 Page field.
    ''' </summary>
    Friend WithEvents bnpage As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents bnMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents lbrow As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lbof As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bnrow As System.Windows.Forms.ToolStripTextBox

    '============================================================
    'Application Identity
    '============================================================
    Private Const mUiName As String = "uiMstIteminventory"

#Region "uiMIF01IteminventoryEvent"
    ''' <summary>
    ''' Events with custom delegate types, which fix each handler's signature; subscribers receive
    ''' nothing unless the class raises them with RaiseEvent.
    ''' </summary>
    Public Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Public Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Public Event FormBeforeSave As FormBeforeSaveEventHandler
    Public Event FormAfterSave As FormAfterSaveEventHandler
    Public Event FormBeforeNew As FormBeforeNewEventHandler
    Public Event FormAfterNew As FormAfterNewEventHandler
    Public Event FormAfterLoad As FormAfterLoadEventHandler
    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Event FormAfterDelete As FormAfterDeleteEventHandler
    Public Event FormBeforeAddRow As FormBeforeAddRowEventHandler
#End Region

    '============================================================
    'Application Runtime Identity
    '============================================================
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

    ''' <summary>
    ''' Friend fields can be read and written from anywhere in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend coorporate_id As String
    ''' <summary>
    ''' Defaults to 0 until assigned.
    ''' </summary>
    Friend Page As Int32
    ''' <summary>
    ''' Visual Basic initializes Boolean fields to False, so both flags start as False.
    ''' </summary>
    Friend bolConfirmSaveBeforeMove As Boolean
    Friend bolCancelNewDialog As Boolean

    ''' <summary>
    ''' Private flags, which are also False at construction.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    ''' <summary>
    ''' Remains Nothing until an ErrorProvider instance is created and assigned.
    ''' </summary>
    Private objFormError As ErrorProvider

    'Datasource Variable
    Friend tbl_MstChannelSearch As DataTable
    ''' <summary>
    ''' WithEvents on a DataTable allows Handles clauses for its row and column change events; each
    ''' of these tables is paired with a Long size field that starts at 0.
    ''' </summary>
    Friend WithEvents tbl_MstIteminventory_Temp As DataTable
    Friend tbl_MstIteminventory_Temp_Size As Long
    Friend WithEvents tbl_MstIteminventoryprop As DataTable
    Friend tbl_MstIteminventoryprop_Size As Long
    Friend WithEvents tbl_MstIteminventoryruleprice As DataTable
    Friend tbl_MstIteminventoryruleprice_Size As Long
    Friend WithEvents tbl_MstIteminventoryruledisc As DataTable
    Friend tbl_MstIteminventoryruledisc_Size As Long
    Friend WithEvents tbl_MstIteminventorybuffer As DataTable
    Friend tbl_MstIteminventorybuffer_Size As Long
    Friend WithEvents tbl_MstIteminventoryBeginBalance As DataTable
    Friend tbl_MstIteminventoryBeginBalance_Size As Long
    Friend WithEvents tbl_MstIteminventoryassembly As DataTable
    Friend tbl_MstIteminventoryassembly_Size As Long
    Friend WithEvents tbl_MstIteminventorycost As DataTable

    ''' <summary>
    ''' Declared without WithEvents, so these tables' events cannot be handled through Handles
    ''' clauses; each one is Nothing until assigned.
    ''' </summary>
    Friend tbl_MstIteminventory As DataTable
    Friend tbl_MstIteminventoryUnitType As DataTable
    Friend tbl_MstIteminventoryUnit_FormHeader As DataTable
    Friend tbl_MstRegion_FormHeader As DataTable
    Friend tbl_MstBranch_FormHeader As DataTable
    Friend tbl_MstStrukturunit As DataTable
    Friend tbl_MstIteminventoryType_FormHeader As DataTable
    Friend tbl_MstIteminventorySubtype_FormHeader As DataTable
    Friend tbl_MstIteminventoryGroup_FormHeader As DataTable
    Friend tbl_MstIteminventorySubGroup_FormHeader As DataTable
    Friend tbl_MstCurrency_FormHeader As DataTable
    Friend tbl_MstIteminventory_FormHeader As DataTable
    Friend tbl_MstRegion_GridHeader As DataTable
    Friend tbl_MstCurrency_GridDetil As DataTable
    Friend tbl_MstBranch_GridDetil As DataTable
    Friend tbl_MstRegion_GridSaldo As DataTable
    Friend tbl_MstBranch_GridSaldo As DataTable
    Friend tbl_MstStrukturunit_GridSaldo As DataTable
    Friend tbl_MstCurrency_GridSaldo As DataTable
    Friend tbl_MstIteminventoryUnit_GridSaldo As DataTable
    Friend tbl_MstIteminventoryUnit_GridComp As DataTable
    Friend tbl_MstIteminventory_GridComp As DataTable
    Friend tbl_MstIteminventorySaldo As DataTable
    Friend tbl_MstRegion_Search As DataTable

    'WebService Variable
    Friend wsDataset As wsADM03ITEMCLASS
    ''' <summary>
    ''' Proxy for outgoing web requests; it stays Nothing unless it is set.
    ''' </summary>
    Friend proxyObject As System.Net.WebProxy
    ''' <summary>
    ''' Stored as a String, so comparisons against it are textual unless it is converted first.
    ''' </summary>
    Friend App_BeginBalanceYear As String
    Friend App_BeginBalance_IsLocked As Boolean 'Cek Apakah Tahun Buku Untuk Saldo Awal Sudah Dikunci Atau Belum

    ''' <summary>
    ''' Loading form held WithEvents so that its events can be handled in this class.
    ''' </summary>
    Friend WithEvents fLoadingIndicator As frmLoading
    ''' <summary>
    ''' Public program, session, channel and image server settings; the two Boolean fields default
    ''' to False until they are set.
    ''' </summary>
    Public _PROGID As String
    Public _SESSIONID As String
    Public _CHANNEL As String
    Public _CHANNEL_CANBE_CHANGED As Boolean
    Public _CHANNEL_CANBE_BROWSED As Boolean
    Public _IMGSERVER As String
    Public _ITEMINVENTORYTYPE As String
    Public _ITEMINVENTORYSUBTYPE As String

End Class
