<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class uiMstRecruitment
    Inherits REC01HR.uiBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Global Var."
    Private Const mUiName As String = "Master Recruitment"
    ''' <summary>
    ''' This is a Const, fixed at compile time. Branches that test it are settled by the compiler,
    ''' so changing it needs a rebuild.
    ''' </summary>
    Const SHOW_SAVE_CONFIRMATION As Boolean = True

    '------------------------------------------------------------------------------
    '   Event      : Before Open Row From Database
    '------------------------------------------------------------------------------

    '------------------------------------------------------------------------------
    '   Event      : After Open Row From Database
    '------------------------------------------------------------------------------

    '------------------------------------------------------------------------------
    '   Event      : BeforeSave and FormBeforeSave
    '   When Raised: Before Save process execution.
    '------------------------------------------------------------------------------

    '------------------------------------------------------------------------------
    '   Event      : AfterSave and FormAfterSave
    '   When Raised: After Save process execution.
    '------------------------------------------------------------------------------

    '------------------------------------------------------------------------------
    '   Event      : BeforeNew and FormBeforeNew
    '   When Raised: Before New process execution.
    '------------------------------------------------------------------------------

    '------------------------------------------------------------------------------
    '   Event      : BeforeDelete and FormBeforeDelete
    '   When Raised: Before Delete process execution.
    '------------------------------------------------------------------------------

    '------------------------------------------------------------------------------
    '   Event      : AfterDelete and FormAfterDelete
    '   When Raised: After Delete process execution.
    '------------------------------------------------------------------------------
    Private Event FormAfterDelete As FormAfterDeleteEventHandler

    '------------------------------------------------------------------------------
    '   Event      : AfterNew and FormAfterNew
    '------------------------------------------------------------------------------
    Private Event FormAfterNew As FormAfterNewEventHandler

    ''' <summary>
    ''' Friend, so other classes in the assembly can read and set it.
    ''' </summary>
    Friend bolConfirmSaveBeforeMove As Boolean

    '   FOR NOTIFYING WHEN USER CANCEL NEW PROCESS
    Friend bolCancelNewDialog As Boolean

    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Private objFormError As ErrorProvider

    'Used for Check Data Count
    Private tbl_MstRecruitment_Temp_Size As Long
    Private tbl_MstRecruitmenteducation_Size As Long
    Private tbl_MstRecruitmenttrainingexp_Size As Long
    Private tbl_MstRecruitmentfamily_Size As Long
    Private tbl_MstRecruitmentworkexp_Size As Long
    Private tbl_MstRecruitmentrelation_Size As Long

    ''' <summary>
    ''' Only the _Temp table has a size counter. tbl_MstRecruitment has none.
    ''' </summary>
    Private tbl_MstRecruitment As DataTable

    Private tbl_MstRecruitment_Temp As DataTable
    Private tbl_MstRecruitmenteducation As DataTable
    Private tbl_MstRecruitmenttrainingexp As DataTable
    Private tbl_MstRecruitmentfamily As DataTable
    Private tbl_MstRecruitmentworkexp As DataTable
    Private tbl_MstRecruitmentrelation As DataTable

    ''' <summary>
    ''' Lookup tables for the ComboBoxes and picker fields on the data page.
    ''' </summary>
    Private tbl_MstRecruitment_race As DataTable
    Private tbl_MstRecruitment_company As DataTable
    Private tbl_MstRecruitment_office As DataTable
    Private tbl_MstRecruitment_division As DataTable
    Private tbl_MstRecruitment_department As DataTable
    Private tbl_MstRecruitment_unit As DataTable

    Private tbl_MstRecruitment_ptkp As DataTable
    Private tbl_MstRecruitment_Recruitmenttype As DataTable
    Private tbl_MstRecruitment_Recruitmenttypedetail As DataTable
    Private tbl_MstRecruitment_grade As DataTable
    Private tbl_MstRecruitment_position As DataTable
    ''' <summary>
    ''' This table is kept apart from tbl_MstRecruitment_position. If two ComboBoxes on one form
    ''' were bound to the same DataTable, they would share one CurrencyManager and change selection
    ''' together.
    ''' </summary>
    Private tbl_MstRecruitment_position2 As DataTable
    Private tbl_MstRecruitment_education As DataTable
    Private tbl_MstRecruitment_family As DataTable
    Private tbl_MstRecruitment_gender As DataTable
    Private tbl_MstRecruitment_relation As DataTable

    '//Used for Builder
    Friend List_Criteria As String
    Friend wsDataset As wsHRMS.wsHRMS

    Friend Page As Integer

    'Used for Threading Openrow
    Private objThreadClass As clsThread_OpenRowRecruitment
    ''' <summary>
    ''' Controls on this form belong to the UI thread. Code running on objNewThread has to reach
    ''' them through Invoke or BeginInvoke.
    ''' </summary>
    Private objNewThread As Threading.Thread
    Private mdataset As DataSet
    Private worker As Boolean
    Private finish As Boolean

#End Region

    Private _PROGID As String
    Private _SESSIONID As String
    Private _company As String
    Private _CHANNEL As String

    Private _company_CANBE_CHANGED As Boolean
    Private _company_CANBE_BROWSED As Boolean

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when no designer component needed a container. When disposing is
        ' False the call comes from the finalizer, and managed members must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called on every path so the base form frees its own resources even when components is
        ' Nothing.
        MyBase.Dispose(disposing)
    End Sub
End Class
