' This is the approval version of the bidder form. It inherits uiTrnBidder, adds an Approve
' toolbar button and uses List_Criteria to limit the list to winning bidders that still have an
' uncommitted approval entry for the current user. Rows opened here are read-only. Approve sends
' each selected grid row, or the open record, to wsDataset.Approved and then reloads the view.
Imports System.Data.OleDb
Imports System.Web.Services.Protocols
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class uiTrnBidder_Approval
    Inherits DALROLOR.uiTrnBidder

#  Region "Function"

    ''' <summary>
    ''' Runs after a row opens and turns off all editing buttons and the line grid, overriding what
    ''' the base form enables.
    ''' </summary>
    Private Sub uiTrnBidder_Winner_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        Me.tbtnNew.Enabled = False
        Me.tbtnSave.Enabled = False
        Me.tbtnDel.Enabled = False
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
        Me.DgvTrnBidderdetil.ReadOnly = True

    End Sub
#End Region

#Region " Approved "

    Private Function uiTrnBidder_Approved() As Boolean
        Dim i As Integer
        Dim rowArr As DataGridViewSelectedRowCollection = Nothing
        Try
            Select Case ftabMain.SelectedIndex
                Case 0  'grid
                    ' Each selected row is approved by its own call; an exception stops the loop,
                    ' so rows already sent stay approved and later rows are not sent. OLE DB
                    ' errors are rethrown with a prefix.
                    For i = 0 To Me.DgvTrnBidder.SelectedRows.Count - 1
                        rowArr = Me.DgvTrnBidder.SelectedRows
                        wsDataset.Approved(rowArr(i).Cells("bidder_id").Value, UserName, True)
                    Next

                Case 1
                    wsDataset.Approved(Me.obj_Bidder_id.Text, UserName, True)
            End Select

        Catch ex As OleDbException
            Throw New Exception("OLE DB Error" + ControlChars.CrLf + ex.Message)
        Catch ex As Exception
            Throw ex
        Finally

        End Try
        Return True
    End Function

    Private Sub btnApproved_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApprove.Click
        Try
            uiTrnBidder_Approved()
            MessageBox.Show("ID(s) has been Approved.", "Approved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Approved", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The reload runs whether or not the approval succeeded; on tab 1, the grid's current row
        ' is reopened.
        Select Case ftabMain.SelectedIndex
            Case 0
                Call uiTrnBidder_Retrieve()
            Case 1
                Call uiTrnBidder_OpenRow(Me.DgvTrnBidder.CurrentRow.Index)
        End Select
    End Sub

#End Region

    Private Sub uiTrnBidder_Winner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        btnApprove.Text = "Approve"
        btnApprove.Name = "btnApprove"
        ToolStrip1.Items.Add(btnApprove)
        ' Single quotes in UserName are doubled before it goes into the SQL text, so a'b becomes
        ' a''b.
        List_Criteria = "bidder_id in (select bidder_id from transaksi_bidderapproval where bidderapproval_username='" & Replace(UserName, "'", "''") & "' and bidderapproval_iscommited = 0) and bidder_iswinner = 1"
    End Sub
End Class
