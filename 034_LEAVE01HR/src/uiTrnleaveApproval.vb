''' <summary>
''' Turns the leave transaction form into an approval screen. On load it adds an Approve button,
''' turns off saving and new records, and limits the list to leaves that have an approval entry for
''' the current user. Approve sends the employee_leaveid of each selected grid row to the web
''' service, then reloads the list and goes back to the first tab. Each tab change disables row
''' add/delete and the detail fields.
''' </summary>
Public Class uiTrnleaveApproval

    Inherits uiTrnleave

    Private Sub uiTrnOvertimeApproval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        btnApprove.Name = "btnApprove"
        btnApprove.Text = "Approve"
        tbtnSave.Enabled = False
        tbtnNew.Enabled = False
        bolConfirmSaveBeforeMove = False

        ToolStrip1.Items.Add(btnApprove)

        ' Doubling single quotes in UserName stops a name with an apostrophe from ending the SQL
        ' string literal early.
        List_Criteria = " employee_leaveid in (select employee_leaveid from Transaction_leaveApproval where Leaveapproval_username ='" & Replace(UserName, "'", "''") & "' )"

    End Sub

    Private Sub btnApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApprove.Click
        Try
            Dim intc As Integer = 0
            ' With no rows selected, nothing is sent and no message or reload happens.
            If DgvTrnleave.SelectedRows.Count = 0 Then Exit Sub
            For intc = 0 To DgvTrnleave.SelectedRows.Count - 1
                ' Rows are sent one call at a time. If one call fails partway, the earlier calls
                ' have already run, and control jumps to the error box without reloading.
                wsDataset.uiTrnleave_Approval(CStr(DgvTrnleave.SelectedRows(intc).Cells.Item("employee_leaveid").Value), UserName, True)
            Next
            MessageBox.Show("ID(s) has been Approved.", "Approved", MessageBoxButtons.OK, MessageBoxIcon.Information)
            uiTrnleave_Retrieve()
            ftabMain.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Approved", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        obj_Employee_leaveid.Enabled = False
        obj_employee_id.Enabled = False
        obj_employee_personalid.Enabled = False
        obj_employee_name.Enabled = False
        obj_Leave_total.Enabled = False
        obj_Leave_id.Enabled = False
        obj_Cuti_id.Enabled = False
        obj_nama_1.Enabled = False
        obj_nama_2.Enabled = False
        obj_telp.Enabled = False
        Obj_cuti_pakai.Enabled = False
        obj_sisa_cuti.Enabled = False

        obj_Leave_isapproval.Enabled = False
    End Sub
End Class
