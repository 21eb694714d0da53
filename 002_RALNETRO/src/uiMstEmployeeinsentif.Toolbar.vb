' Toolbar handlers for the employee incentive form. Each override sets the wait cursor, runs the
' matching uiMstinsentif_ routine for this form, restores the arrow cursor, and then returns the
' result of the base class handler. Query toggles the search panel and the filter mode. New and
' Save run checks first and can stop before any data work or base call.
Imports System.Data.SqlClient
Imports System.Drawing.Color

Partial Public Class uiMstEmployeeinsentif
    Inherits RALNETRO.uiBase


#Region "Declare Event's FormBeforeOpenRow"
#End Region
#Region "Declare Event's FormAfterOpenRow"
#End Region
#Region "Declare Event's FormBeforeSave"
#End Region
#Region "Declare Event's FormAfterSave"
#End Region
#Region "Declare Event's FormBeforeNew"
#End Region
#Region "Declare Event's FormBeforeDelete"
#End Region
#Region "Declare Event's FormAfterDelete"
#End Region
#Region "Indicator Loading Layer"
#End Region


#Region "Event'S Toolbar"
    Public Overrides Function btnQuery_Click() As Boolean
        ' FILTER_QUERY_MODE and the button's check state are set from the panel's new visibility,
        ' so all three stay in step after each toggle.
        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            Me.tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            Me.tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    Public Overrides Function btnNew_Click() As Boolean
        Cursor = Cursors.WaitCursor
        ' Tab index 0 only switches to tab 1. On any other tab the user is first asked whether to
        ' save changes. If the confirmation returns False, the arrow cursor is restored and Exit
        ' Function returns the Boolean default False, skipping new-record setup and the base call.
        If Me.ftabMain.SelectedIndex = 0 Then
            Me.ftabMain.SelectedIndex = 1
        Else
            If Not uiMstinsentif_ConfirmSaveBeforeMove("Data has been changed. " & vbCrLf & "Save data changes ?") Then
                Cursor = Cursors.Arrow
                Exit Function
            End If
        End If

        ' The blank record is set up before the employees are loaded.
        uiMstinsentif_NewData()
        Load_Employee()

        Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstinsentif_Retrieve()
        Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' When validation reports an error, the handler returns True at once, without saving or
        ' calling the base handler.
        If uiMstinsentif_FormError() Then
            Return True
        End If
        Cursor = Cursors.WaitCursor
        uiMstinsentif_Save()
        Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstinsentif_Print(True)
        Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstinsentif_Delete()
        Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstinsentif_RowDetilAdd()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstinsentif_RowDetilDelete()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Cursor = Cursors.WaitCursor
        ' The record navigation handlers (First, Prev, Next, Last) all follow this pattern: move
        ' with the form routine, then call the matching base handler.
        uiMstinsentif_First()
        Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstinsentif_Prev()
        Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstinsentif_Next()
        Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Cursor = Cursors.WaitCursor
        uiMstinsentif_Last()
        Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region

End Class
