' Routes the form's toolbar buttons to the uiMstEmployeeSalary_ routines of this partial class.
' Each override sets a wait cursor, calls one of those routines, restores the arrow cursor and
' returns the base class handler's result, so the base behaviour runs after the form's own work.
' Query only toggles the search panel. New and Save add checks that can end the call before the
' base handler runs.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Color
Imports System.Data.SqlClient
Imports EMP01HRNEW.modErrorHandler
Imports EMP01HRNEW.modFunction
Imports EMP01HRNEW.clsMstEmployeeSalaryNew

Partial Public Class uiMstEmployeeSalaryNew
    Inherits uiBase

#Region "Delegate"
    'Delegate 
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler
    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler
    Private Event FormBeforeSave As FormBeforeSaveEventHandler
    Private Event FormAfterSave As FormAfterSaveEventHandler
    Private Event FormBeforeNew As FormBeforeNewEventHandler
    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler
    Private Event FormAfterDelete As FormAfterDeleteEventHandler
    Private Event FormAfterNew As FormAfterNewEventHandler
#End Region

    ' Search

#Region "Search"
    Public Overrides Function btnQuery_Click() As Boolean
        ' Panel visibility flips on each click, and FILTER_QUERY_MODE and the toolbar button's
        ' check state are then set to match it, so all three stay in step.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function
#End Region


    Public Overrides Function btnNew_Click() As Boolean

        'headr
        Me.Cursor = Cursors.WaitCursor
        ' From tab 0 a new record only switches to tab 1; on any other tab the save-changes prompt
        ' runs before new data is created.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim strTest As String
            strTest = "Data has been changed. " & vbCrLf & _
                      "Save data changes ?"
            Dim ConfirmBoxNew As Boolean = uiMstEmployeeSalary_ConfirmSaveBeforeMove(strTest)
            ' A False answer restores the cursor and leaves with the function's default False, so
            ' neither the new data routine nor the base handler runs.
            If ConfirmBoxNew = False Then
                Me.Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        'detal
        uiMstEmployeeSalary_NewData()
        ' Load_Employee runs after the new data is set up, and the base handler only after both.
        Load_Employee()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    'Load
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeSalary_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    'Save
    Public Overrides Function btnSave_Click() As Boolean
        ' When the form reports an error the save is skipped and True is returned directly without
        ' calling the base handler; the wait cursor is never set on this path.
        If uiMstEmployeeSalary_FormError() = True Then
            Return True
        Else
            Me.Cursor = Cursors.WaitCursor
            uiMstEmployeeSalary_Save()
            Me.Cursor = Cursors.Arrow
            Return MyBase.btnSave_Click()
        End If
    End Function

    'print 
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeSalary_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    'delete 
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeSalary_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        ' Row add and delete follow the same pattern, calling the RowDetil routines before the
        ' base handler.
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeSalary_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowAdd_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeSalary_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnRowDel_Click()
    End Function

    ' Button Navigator
    Public Overrides Function btnFirst_Click() As Boolean
        ' Navigator buttons call the matching move routine and then defer to the base handler,
        ' like the other buttons.
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeSalary_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeSalary_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeSalary_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstEmployeeSalary_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

End Class
