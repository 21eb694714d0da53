''' <summary>
''' The fields of uiTrnleave (uiTrnleaveBersama holds the same set), its constructor with the joins
''' of its unwired handlers, and the header read of OpenRow.
''' </summary>
Partial Public Class uiTrnleave
    Private Const mUiName As String = "Master Transaction Leave"

    Private components As System.ComponentModel.IContainer

    Private FILTER_QUERY_MODE As Boolean
    Private DATA_ISLOCKED As Boolean
    Private tbl_Leave_Temp_Size As Long
    Private tbl_Leavedetil_Size As Long
    Private tbl_leave As DataTable = CreateTblLeave()
    Private tbl_leave_Temp As DataTable = CreateTblLeave()
    Private tbl_Leavedetil As DataTable = CreateTblLeavedetil()
    Private tbl_LeaveApproval As DataTable = CreateTblLeaveApproval()
    Private tbl_Mstcuti As New DataTable
    Private tbl_cuti As New DataTable

    Friend bolConfirmSaveBeforeMove As Boolean = True
    Private bolCancelNewDialog As Boolean = True
    Friend List_Criteria As String = ""
    Friend wsDataset As New wsreport.wsCuti
    Friend Page As Integer

    Dim mdataset As DataSet
    Dim worker As Boolean = True
    Dim finish As Boolean = False

    Private _PROGID As String = ""
    Private _SESSIONID As String = ""
    Private _CHANNEL As String = ""

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf uiTrnleave_Load
        AddHandler Me.FormBeforeOpenRow, AddressOf uiTrnleave_FormBeforeOpenRow
        AddHandler Me.FormAfterOpenRow, AddressOf uiTrnOvertime_FormAfterOpenRow
        AddHandler Me.FormAfterSave, AddressOf uiTrnOvertime_FormAfterSave
        AddHandler Me.FormBeforeNew, AddressOf uiTrnleave_FormBeforeNew
        AddHandler chkDepartment.CheckedChanged, AddressOf chkDepartment_CheckedChanged
    End Sub

    ''' <summary>Reads the request's header into tbl_leave_Temp, which the header controls show
    ''' (bound while it is empty, so the values reach them through the bindings' formatting).</summary>
    Private Function uiTrnLeave_OpenRowMaster(ByVal employee_leaveid As String, ByVal dbConn As OleDbConnection) As Boolean
        Dim tempDs As New DataSet
        wsDataset.uiTrnleave_OpenRowHeader(tempDs, employee_leaveid, UserName, UserNameweb, UserPassword)
        BindingStop()
        tbl_leave_Temp.Clear()
        BindingStart()
        tbl_leave_Temp.Merge(tempDs.Tables(0))
        tbl_leave_Temp.AcceptChanges()
        Return True
    End Function
End Class
