' Shows a modal picker over a caller-supplied table of project progress records and hands back the
' chosen row. OpenDialog stores the table, lays out the grid and blocks on ShowDialog. The Load
' event, raised inside ShowDialog, binds the stored table to the grid. The OK handler puts the
' current row's DataRow in RetObj, which OpenDialog then returns; closing any other way leaves
' RetObj unchanged.
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid

Public Class dlgSelect_ProjectProgress
    Inherits dlgBase

    ''' <summary>
    ''' Rebuilds the grid's column set from scratch. Because the columns are cleared first, the two
    ''' calls (from OpenDialog and from Load) still yield nine columns rather than duplicates.
    ''' </summary>
    Private Function FormatDgvProjectProgress(ByRef objDgv As DataGridView) As Boolean
        '----------------CLEAR DGV------------------
        objDgv.Columns.Clear()
        '----------------ADD DGV COLUMNS------------------
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "project_id", "ID", "project_id", 100) _
                                , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "project_name", "Project", "project_name", 125) _
                                , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "projectprogress_percentage", "Progress(%)", "projectprogress_percentage", 77) _
                                , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "projectprogress_date", "Date", "projectprogress_date", 77) _
                                , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "projectprogress_descr", "Descr", "projectprogress_descr", 200) _
                                , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "projectprogress_createby", "Create By", "projectprogress_createby", 100) _
                                , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "projectprogress_createdate", "Create Date", "projectprogress_createdate", 100) _
                                , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "projectprogress_modifyby", "Update by", "projectprogress_modifyby", 100) _
                                , CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "projectprogress_modifydate", "Update Date", "projectprogress_modifydate", 100) _
                                })
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' With auto-generation off, only the nine defined columns appear once Load binds the
            ' table, even if the table carries other fields.
            .AutoGenerateColumns = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .DefaultCellStyle.BackColor = Color.Gainsboro
        End With
        '----------------HIDE DGV COLUMNS------------------
        With objDgv.Columns("project_id")
            ' The id column stays bound, so the DataRow returned on OK still carries the id even
            ' though it is not shown.
            .Visible = False
        End With
    End Function

    Private Function InitLayoutUI() As Boolean
        FormatDgvProjectProgress(DgvMstProjectProgress)
    End Function

    Dim tbl_MstProjectProgress As New DataTable
    Dim RetObj As Object

    Public Function OpenDialog(ByVal tbl As DataTable, ByVal owner As IWin32Window, ByVal m_frmui As IWin32Window) As Object
        frmUI = m_frmui
        InitLayoutUI()
        ' This must be stored before ShowDialog, because the Load handler that binds the grid runs
        ' during that call.
        tbl_MstProjectProgress = tbl
        ShowDialog(owner)
        Return RetObj
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A result is taken only when a bound row is current. With no current row, RetObj is left
        ' as it was and the dialog still closes with OK.
        If DgvMstProjectProgress.CurrentRow IsNot Nothing AndAlso TypeOf DgvMstProjectProgress.CurrentRow.DataBoundItem Is DataRowView Then
            RetObj = CType(DgvMstProjectProgress.CurrentRow.DataBoundItem, DataRowView).Row
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_ProjectProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitLayoutUI()
        DgvMstProjectProgress.DataSource = tbl_MstProjectProgress
    End Sub
End Class
