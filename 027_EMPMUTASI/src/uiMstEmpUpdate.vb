' The designer-side part of the uiMstEmpUpdate control, built on uiBase. It releases the designer
' component container when the control is disposed. It also declares the state the rest of the
' class shares: a save-confirmation switch, event delegates and three public events, filter and
' lock flags, four size counters, list criteria and paging values, a worker thread object and the
' loaded dataset.
Imports System.Data.SqlClient
Imports EMPMUTASI.clsUtil
Imports EMPMUTASI.lx
Imports EMPMUTASI.lx.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uiMstEmpUpdate
    Inherits uiBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not during finalization, and
        ' components stays Nothing if the designer added none.
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases so uiBase can release its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Contants Variable Declaration Section"
    ' ---------------------------------------------------------------
    ' Constants Variable
    ' ---------------------------------------------------------------

    Private Const mUiName As String = "Master Employee"
    ''' <summary>
    ''' This is a compile-time constant, so changing it requires recompiling.
    ''' </summary>
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True

#End Region

#Region "Events Declaration Section"
    ' ---------------------------------------------------------------
    ' Delegate for Custom Event
    ' ---------------------------------------------------------------

    Public Delegate Sub FormBeforeOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterOpenRowEventHandler(ByRef id As Object)
    Public Delegate Sub FormBeforeSaveEventHandler(ByRef id As Object)
    ''' <summary>
    ''' Unlike the other handlers, the after-save delegate also receives the save outcome as a
    ''' uiBase.FormSaveResult.
    ''' </summary>
    Public Delegate Sub FormAfterSaveEventHandler(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Public Delegate Sub FormBeforeNewEventHandler()
    Public Delegate Sub FormAfterNewEventHandler()
    Public Delegate Sub FormBeforeDeleteEventHandler(ByRef id As Object)
    Public Delegate Sub FormAfterDeleteEventHandler(ByRef id As Object)

    ''' <summary>
    ''' Of the eight delegates, only these three are exposed as events.
    ''' </summary>
    Public Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Public Event FormAfterDelete As FormAfterDeleteEventHandler
    Public Event FormAfterNew As FormAfterNewEventHandler

    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
#End Region

#Region "Form Declarations Section"

#End Region

#Region "Variable Declarations Section"
    Private tbl_MstEmployee_Temp_Size As Int64
    Private tbl_Mstmutation_size As Int64
    Private TBL_MstEmployeemutation_Size As Int64
    Private TBL_MstEmployeecontract_Size As Int64

    Friend List_Criteria As String
    Friend Page As Integer

    Dim objThreadClass As clsThread_OpenRowEmpUpdate
    Dim objNewThread As System.Threading.Thread

    Private mdataset As DataSet
    Private employee_id As String
#End Region

#Region "Init Variable"

#End Region

End Class
