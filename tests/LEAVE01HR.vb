Imports Xunit

''' <summary>034_LEAVE01HR: leave years (uiMstleave), leave requests (uiTrnleave) and their approval.</summary>
Public Class LEAVE01HR
    Private Shared Function OpenList(ByVal program As String) As Form
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    <Fact>
    Public Sub ApproverSeesThePendingRequestAndApprovesIt()
        Dim screen As Form = OpenList("uiTrnleaveApproval")
        Dim dgv As DataGridView = CType(Member(screen, "DgvTrnleave"), DataGridView)
        Dim row As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("employee_leaveid").Value) = "1")
        dgv.CurrentCell = row.Cells("employee_leaveid")
        row.Selected = True
        Answer()
        Invoke(screen, "btnApprove_Click", Nothing, EventArgs.Empty)
        Assert.True(CBool(Query("SELECT leave_isapproval FROM transaction_leave WHERE employee_leaveid = 1").Rows(0)(0)))
        screen.Close()
    End Sub
End Class
