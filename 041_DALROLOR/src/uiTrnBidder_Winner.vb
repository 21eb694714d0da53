' Lets a user mark bidders of a chosen tender as winners, using the uiTrnBidder screen. Load
' forces the search panel into query mode and lists only bidders that are neither approved nor
' locked, and loading needs a tender first. The Winner button passes each targeted bidder_id to
' wsDataset.Winnering with True, then refreshes the visible tab, and opened rows are read-only.
Imports System.Data.OleDb

Partial Public Class uiTrnBidder_Winner
    Inherits uiTrnBidder

    ''' <summary>
    ''' A missing tender makes this return True at once, skipping both the retrieve and the base
    ''' load.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean
        If uiTrnBidder_RetrieveFormError() Then Return True
        Me.Cursor = Cursors.WaitCursor
        uiTrnBidder_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' Returns True after marking the tender name box and showing a warning when no tender id is
    ''' set; otherwise it clears the mark and returns False.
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

    Private Function uiTrnBidder_Winnering() As Boolean
        Dim i As Integer
        Dim SelectedRows As DataGridViewSelectedRowCollection = Nothing

        Try
            ' Tab 0 sends every selected grid row, and tab 1 only the bidder open in the detail
            ' view. An empty selection sends nothing but still reports success.
            Select Case ftabMain.SelectedIndex
                Case 0  'data grid
                    For i = 0 To DgvTrnBidder.SelectedRows.Count - 1
                        SelectedRows = DgvTrnBidder.SelectedRows
                        wsDataset.Winnering( _
                        SelectedRows.Item(i).Cells("bidder_id").Value, True)
                    Next
                Case 1  'data row detail
                    wsDataset.Winnering(obj_Bidder_id.Text, True)
            End Select
        Catch ex As OleDbException
            Throw New Exception("OLE DB Error" & vbCrLf & ex.Message)
        Catch ex As Exception
            Throw ex
        Finally

        End Try

        Return True
    End Function

    Private Sub btnWinner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWinner.Click
        'simpan
        Try
            uiTrnBidder_Winnering()
            MessageBox.Show("ID(s) has been choosen as Winner.", "Winnering", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Winnering", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' refresh
        Select Case ftabMain.SelectedIndex
            ' The refresh sits outside the Try, so it also runs after a failed update; tab 1
            ' reopens the row at the grid's current index.
            Case 0  'data grid
                uiTrnBidder_Retrieve()
            Case 1  'data row detail
                uiTrnBidder_OpenRow(DgvTrnBidder.CurrentRow.Index)
        End Select
    End Sub


    Private Sub uiTrnBidder_Winner_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        tbtnNew.Enabled = False
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False
        DgvTrnBidderdetil.ReadOnly = True
    End Sub

    Private Sub uiTrnBidder_Winner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkSearchTender.Enabled = False
        tbtnQuery.Enabled = False
        tbtnQuery.CheckState = CheckState.Checked
        ' Query mode is forced on and its toggle disabled, so the list always goes through the
        ' search panel and its tender filter.
        FILTER_QUERY_MODE = True
        PnlDfSearch.Visible = True

        btnWinner.Text = "Winner"
        btnWinner.Name = "btnWinner"

        ToolStrip1.Items.Add(btnWinner)
        List_Criteria = "bidder_isapprove = 0 and bidder_islocked = 0"

    End Sub
End Class
