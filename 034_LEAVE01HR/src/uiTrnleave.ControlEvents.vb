' Handles control events on the leave-transaction form, chiefly refilling the leave combo each
' time it opens with leave entries from the typed employee's unclosed leave years.
Imports System
Imports System.Data
Imports System.Math
Imports System.Data.SqlClient
Imports System.EventArgs
Imports System.Convert
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class uiTrnleave
    Inherits LEAVE01HR.uiBase

    Dim tbl_Mstthn As New DataTable
    Dim employee_id As String

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub obj_Leave_id_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles obj_Leave_id.DropDown
        obj_Leave_id.Enabled = True
        ' Single quotes in the employee text are doubled so the value stays inside the SQL
        ' literal; isclosed = 0 keeps only open years.
        DataFillFromCache(tbl_Mstthn, "gc_Mstleave_SelectComboDefault", String.Format(" leave_id in (select leave_id from master_employeeleaveyear where employee_id ='{0}' and isclosed =0 )", obj_employee_id.Text.Replace("'", "''")), "")
        ComboLink(obj_Leave_id, "leave_id", "leave_year", tbl_Mstthn, True)
    End Sub

    ''' <summary>
    ''' Having any handler here stops the grid showing its default data-error dialog.
    ''' </summary>
    Private Sub DgvTrnleave_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvTrnleave.DataError

    End Sub
End Class
