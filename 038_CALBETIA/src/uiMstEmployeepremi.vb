' Implements the form's toolbar commands by overriding the uiBase button handlers. Most handlers
' show a wait cursor, call the matching uiMstPremi_ routine, restore the arrow cursor and return
' the base handler's result. The query button instead toggles the search panel together with the
' shared FILTER_QUERY_MODE flag. The new button first moves to the second tab or asks whether to
' save before creating data, and save is blocked when the form reports an error.
Imports System
Imports System.Math
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports Microsoft.Win32
Imports System.Web.Mail
Imports System.Drawing
Imports System.Drawing.Bitmap
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Net.Mail

Partial Public Class uiMstEmployeepremi
    Inherits uiBase

#Region "Public Events"
    ' Events raised against main form, allowing user defined processing
#End Region

#Region "Public Properties"

#End Region

#Region "Toolbar Button Click"

    Public Overrides Function btnQuery_Click() As Boolean
        ' Toogle filter mode
        PnlDfSearch.Visible = IIf(PnlDfSearch.Visible = True, False, True)
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        Return MyBase.btnQuery_Click()
    End Function

    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' When tab 0 is showing, the form just switches to tab 1; on any other tab the user is
        ' asked to confirm saving first.
        If ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        Else
            Dim vParam As String = "Data has been changed. " & vbCrLf _
                      & "Save data changes ?"
            Dim vbAsk As Boolean = uiMstPremi_ConfirmSaveBeforeMove(vParam)
            ' A False answer restores the cursor and exits, returning the default False, so no new
            ' data is created, no employees are loaded and the base handler is skipped.
            If vbAsk = False Then Me.Cursor = Cursors.Arrow : Exit Function
        End If
        uiMstPremi_NewData()

        ' Runs after uiMstPremi_NewData, so the employee load happens once the new record has been
        ' set up.
        Load_Employee()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean
        ' If uiMstPremi_FormError returns True, the handler returns True at once, without saving,
        ' changing the cursor or calling the base handler.
        If uiMstPremi_FormError() = True Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function

    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_Print(True)
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function

    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_RowDetilAdd()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstPremi_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region


End Class
