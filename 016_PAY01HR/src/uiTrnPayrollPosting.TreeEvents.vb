' Handles the button cells of the payroll posting grid. A column 6 click posts the payroll of the
' row's department, year and month. It loads that period's employee rows through wsDataset,
' inserts a posting for each employee, then records the result and reloads the grid through
' uiTrnPayrollPosting_Retrieve. A column 0 click stores the row's keys in the form's fields and
' reloads.
Imports System.Data

Partial Public Class uiTrnPayrollPosting
    Inherits PAY01HR.uiBase

#Region "Save,Delete,Event Command On Form"

    Private Sub DgvMstProject_CellButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles DgvMstProject.CellButtonClick

        Dim TblPayroll As New DataTable
        Dim DSPayroll As New DataSet

        Dim vBlnID As String
        Dim vDepID As String
        Dim vThnID As String

        Dim EmployeeID As String
        Dim FlagSave As Boolean
        Dim Message As String
        Dim CountSukses As Integer = 0

        Select Case e.Col

            ' Keys come from the clicked row: column 3 is the department, 7 the year and 8 the
            ' month.
            Case 6
                vDepID = DgvMstProject.Item(e.Row, 3)
                vThnID = DgvMstProject.Item(e.Row, 7)
                vBlnID = DgvMstProject.Item(e.Row, 8)

                ' A blank department leaves the click with no effect.
                If vDepID = "" Then

                Else

                    ' Column 5 only chooses the word shown in the message box; the service calls
                    ' below are the same either way.
                    If DgvMstProject.Item(e.Row, 5) = True Then
                        Message = "UNPOSTING"
                    Else
                        Message = "POSTING"
                    End If

                    'Insert Payroll
                    TblPayroll.Clear()
                    Try

                        fLoadingIndicator.SetMessage("Posting Payroll")
                        fLoadingIndicator.Refresh()
                        ' Fills DSPayroll with tbl_payrollposting, whose rows carry the
                        ' employee_id values posted below.
                        wsDataset.uiTrn03Payroll_Posting(DSPayroll, vBlnID, vThnID, vDepID)
                        TblPayroll = DSPayroll.Tables("tbl_payrollposting")

                        For i = 0 To TblPayroll.Rows.Count - 1

                            CountSukses += 1
                            EmployeeID = TblPayroll.Rows(i).Item("employee_id").ToString
                            FlagSave = wsDataset.uiTrnPayroll_PostingInsert(vBlnID, vThnID, EmployeeID)

                            ' A failed insert throws and ends the loop; employees already inserted
                            ' are not undone, and PostingResult is skipped.
                            If FlagSave = False Then
                                Throw New System.Exception("Cannot Posting Data")
                            End If
                        Next

                        ' Reached only after every employee insert returned true.
                        wsDataset.uiTrnPayroll_PostingResult(vBlnID, vThnID, vDepID)

                        MessageBox.Show("Payroll has been " & Message, Message, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        uiTrnPayrollPosting_Retrieve()
                        Cursor = Cursors.Default
                    Catch ex As OleDb.OleDbException
                        ' OleDb errors get their own caption; any other exception shows its bare
                        ' message.
                        MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Cursor = Cursors.Default
                    Catch ex As System.Exception
                        MessageBox.Show(ex.Message)
                        Cursor = Cursors.Default
                    Finally
                    End Try

                End If

            Case 0
                vDepID = DgvMstProject.Item(e.Row, 3)
                vThnID = DgvMstProject.Item(e.Row, 7)
                vBlnID = DgvMstProject.Item(e.Row, 8)
                If vDepID = "" Then

                Else
                    ' These form fields hold the selection that uiTrnPayrollPosting_Retrieve
                    ' reloads.
                    DepID = vDepID
                    BlnID = vBlnID
                    ThnID = vThnID
                    uiTrnPayrollPosting_Retrieve()
                End If
        End Select
    End Sub

#End Region
#Region "Internal Function"

#End Region

    Private Sub PnlDfSearch_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlDfSearch.Paint

    End Sub

    Private Sub DgvMstProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvMstProject.Click

    End Sub

End Class
