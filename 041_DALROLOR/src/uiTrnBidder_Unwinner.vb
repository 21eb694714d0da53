' Lets a user clear the winner flag on bidders of a chosen tender, using the uiTrnBidder screen.
' Load forces the search panel into query mode and lists only bidders that are winners but not
' approved, and retrieving needs a tender first. The Cancel Winner button passes each targeted
' bidder_id to wsDataset.Winnering with False and then refreshes the visible tab, and opened rows
' are read-only.
Imports System.Data.OleDb

Partial Public Class uiTrnBidder_Unwinner
    Inherits uiTrnBidder

    ''' <summary>
    ''' Returns True without retrieving when no tender is chosen, so the base load runs only after a
    ''' retrieve done under the wait cursor.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        If uiTrnBidder_RetrieveFormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiTrnBidder_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' The thrown exception only routes the missing-tender case into the warning box, which then
    ''' yields True. Otherwise any earlier error mark on the name box is cleared and False is
    ''' returned.
    ''' </summary>
    Private Function uiTrnBidder_RetrieveFormError() As Boolean
        Try
            If objSearchTender_id.Text = "" Then
                objFormError.SetError(objSearchTender_name, "Please choose the tender first!")
                Throw New Exception("Please choose the tender first!")
            End If
            objFormError.SetError(objSearchTender_name, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function

    Private Function uiTrnBidder_unWinnering() As Boolean
        Dim i As Integer
        Dim SelectedRows As DataGridViewSelectedRowCollection = Nothing

        Try
            ' Tab 0 acts on every selected grid row and tab 1 on the bidder in the detail view;
            ' OLE DB errors are rethrown with an "OLE DB Error" prefix for the click handler to
            ' show.
            Select Case ftabMain.SelectedIndex
                Case 0  'data grid
                    For i = 0 To DgvTrnBidder.SelectedRows.Count - 1
                        SelectedRows = DgvTrnBidder.SelectedRows
                        wsDataset.Winnering( _
                        SelectedRows.Item(i).Cells("bidder_id").Value, False)
                    Next
                Case 1  'data row detail
                    wsDataset.Winnering(obj_Bidder_id.Text, False)
            End Select
        Catch ex As OleDbException
            Throw New Exception("OLE DB Error" & vbCrLf & ex.Message)
        Catch ex As Exception
            Throw ex
        Finally

        End Try

        Return True
    End Function

    Private Sub btnUnWinner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnWinner.Click
        'simpan
        Try
            uiTrnBidder_unWinnering()
            MessageBox.Show("ID(s) has been canceled as Winner.", "Winnering", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Winnering", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' refresh
        Select Case ftabMain.SelectedIndex
            ' Reached even when the update threw, so the list or row is reloaded either way.
            Case 0  'data grid
                uiTrnBidder_Retrieve()
            Case 1  'data row detail
                uiTrnBidder_OpenRow(DgvTrnBidder.CurrentRow.Index)
        End Select
    End Sub


    Private Sub uiTrnBidder_unWinner_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        tbtnNew.Enabled = False
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        DgvTrnBidderdetil.ReadOnly = True
    End Sub

    Private Sub uiTrnBidder_Winner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Query mode is switched on and its toggle disabled, so the user cannot leave the filtered
        ' search where the tender must be picked.
        chkSearchTender.Enabled = False
        tbtnQuery.Enabled = False
        tbtnQuery.CheckState = CheckState.Checked
        FILTER_QUERY_MODE = True
        PnlDfSearch.Visible = True

        btnUnWinner.Text = "Cancel Winner"
        btnUnWinner.Name = "btnUnWinner"

        ToolStrip1.Items.Add(btnUnWinner)
        List_Criteria = "bidder_isapprove = 0 and bidder_iswinner = 1"

    End Sub
End Class
