' Lets the current user withdraw their own bidder approvals from a read-only version of the
' uiTrnBidder screen. On load it adds an UnApprove button and limits the list to bidders the user
' has a committed approval for. The button sends each targeted bidder_id to wsDataset.Approved
' with False, then refreshes the visible tab.
Imports System.Data.OleDb

Partial Public Class uiTrnBidder_Unapproval
    Inherits uiTrnBidder

    ''' <summary>
    ''' Runs after the base form opens a row, so these settings override the button state it left
    ''' and leave the detail grid uneditable.
    ''' </summary>
    Private Sub uiTrnBidder_Winner_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        tbtnNew.Enabled = False
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        DgvTrnBidderdetil.ReadOnly = True
    End Sub

    Private Function uiTrnBidder_UnApproved() As Boolean
        Dim i As Integer
        Dim SelectedRows As DataGridViewSelectedRowCollection = Nothing

        Try
            ' Tab 0 acts on every selected grid row, and tab 1 on the single bidder in the detail
            ' view; with no rows selected on tab 0, nothing is sent.
            Select Case ftabMain.SelectedIndex
                Case 0  'data grid
                    For i = 0 To DgvTrnBidder.SelectedRows.Count - 1
                        SelectedRows = DgvTrnBidder.SelectedRows
                        wsDataset.Approved( _
                        SelectedRows.Item(i).Cells("bidder_id").Value, _
                        UserName, False)
                    Next
                Case 1  'data row detail
                    wsDataset.Approved(obj_Bidder_id.Text, UserName, False)
            End Select
        Catch ex As OleDbException
            Throw New Exception("OLE DB Error" & vbCrLf & ex.Message)
        Catch ex As Exception
            Throw ex
        Finally

        End Try

        Return True
    End Function

    Private Sub btnUnApproved_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnApprove.Click
        'simpan
        Try
            uiTrnBidder_UnApproved()
            MessageBox.Show("ID(s) has been UnApproved.", "UnApproved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "UnApproved", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' refresh
        Select Case ftabMain.SelectedIndex
            ' This refresh sits outside the Try, so it runs whether or not the unapproval threw.
            Case 0  'data grid
                uiTrnBidder_Retrieve()
            Case 1  'data row detail
                uiTrnBidder_OpenRow(DgvTrnBidder.CurrentRow.Index)
        End Select
    End Sub

    Private Sub uiTrnBidder_Winner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        btnUnApprove.Text = "UnApprove"
        btnUnApprove.Name = "btnUnApprove"
        ToolStrip1.Items.Add(btnUnApprove)
        ' Quotes in UserName are doubled so the name stays inside the SQL literal, e.g. a'b
        ' becomes a''b.
        List_Criteria = "bidder_id in (select bidder_id from transaksi_bidderapproval where bidderapproval_username='" & Replace(UserName, "'", "''") & "' and bidderapproval_iscommited = 1)"

    End Sub
End Class
