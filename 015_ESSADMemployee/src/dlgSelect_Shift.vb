''' <summary>
''' A picker dialog that shows the shift master rows in a grid and returns the one the user ticks.
''' The grid is formatted on Load, and tbl_Shift is filled through frmUI.DataFill with
''' "gcMstShift_Select" and bound to the grid; the load button repeats the fill. Each cell click
''' clears every tick and ticks only the clicked row. OK copies the ticked rows' Shift_id and
''' Shift_name into a new table and returns it through myRetObj under the key "tblShift". Cancel
''' sets DialogResult.Cancel and closes.
''' </summary>
Public Class dlgSelect_Shift

    Inherits ESSADM_employee.dlgBase
    Private CloseButtonIsPressed As Boolean
    Private mDataFiller As clsDataFiller
    Private tbl_Shift As DataTable = clsDataset.CreateTblMstShift
    Private tbl_Shift_temp As DataTable = clsDataset.CreateTblMstShift
    Private mRequirement As String
    Private MstShift_ID As String = ""


    ''' <summary>
    ''' Columns are declared by hand with AutoGenerateColumns off, so binding tbl_Shift adds no
    ''' extra columns. ReadOnly stops the user ticking the "check" column directly, so ticks come
    ''' only from the CellClick handler.
    ''' </summary>
    Private Function FormatDgvMstShift(ByRef objDgv As DataGridView) As Boolean


        objDgv.Columns.Clear()
        objDgv.Columns.AddRange( _
               CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100), _
               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_id", "ID", "Shift_id", 100), _
               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Shift_name", "Shift Name", "Shift_name", 100), _
               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "shift_description", "Shift Description", "shift_description", 100), _
               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "shift_starttime", "Start Time", "shift_starttime", 100), _
               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "shift_endtime", "End Time", "shift_endtime", 100))
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Function

    Private Function InitLayoutUI() As Boolean
        FormatDgvMstShift(DgvShift)
    End Function

    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim Rows As DataRow
        Dim dgvRow As Integer

        Dim mainCol As New Collection
        Dim btn As Button = CType(sender, Button)
        Dim TempTable As New DataTable

        ' Any other sender name leaves TempTable with its two columns undefined and no rows. A
        ' Collection is still returned.
        If btn.Name = "OK_Button" Then
            CloseButtonIsPressed = True

            TempTable.Clear()
            TempTable.Columns.Add("Shift_id")
            TempTable.Columns.Add("Shift_name")

            For dgvRow = 0 To DgvShift.Rows.Count - 1
                ' Only cells holding True pass this test. Because CellClick leaves at most one row
                ' ticked, MstShift_ID ends as that row's ID. TempTable holds zero or one rows.
                If DgvShift.Rows(dgvRow).Cells("check").Value = True Then
                    Rows = TempTable.NewRow
                    MstShift_ID = DgvShift.Rows(dgvRow).Cells("Shift_id").Value
                    Rows("Shift_id") = DgvShift.Rows(dgvRow).Cells("Shift_id").Value
                    Rows("Shift_name") = DgvShift.Rows(dgvRow).Cells("Shift_name").Value
                    TempTable.Rows.Add(Rows)
                End If
            Next

        Else
            CloseButtonIsPressed = False
        End If

        Me.Close()

        ' A copy of TempTable is stored under "tblShift" for the caller to read through myRetObj.
        ' If no row was clicked, the copy has columns but no rows.
        mainCol.Add(Item:=TempTable.Copy, Key:="tblShift")

        myRetObj = mainCol

        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbl_Shift_temp.Clear()
        Me.BindingContext(tbl_Shift_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Shift_temp).AddNew()
        Me.BindingContext(tbl_Shift_temp).EndCurrentEdit()
        InitLayoutUI()

        Dim strError As String = ""
        Try
            ' A failed fill only shows its message, leaving the grid unbound or with earlier data.
            frmUI.DataFill(tbl_Shift, "gcMstShift_Select", "", "")
            DgvShift.DataSource = tbl_Shift

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same fill and rebind as Load, so the user can reload the list.
    ''' </summary>
    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click

        Dim strError As String = ""
        Try

            frmUI.DataFill(tbl_Shift, "gcMstShift_Select", "", "")
            DgvShift.DataSource = tbl_Shift
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DgvShift_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvShift.CellClick
        Dim gvRow As Integer

        ' Clearing every box first keeps the selection single. For example, if row 0 is ticked and
        ' the user clicks row 2, row 0 is cleared and row 2 is ticked.
        For gvRow = 0 To DgvShift.Rows.Count - 1
            DgvShift.Rows(gvRow).Cells("check").Value = False

        Next
        For gvRow = 0 To DgvShift.Rows.Count - 1

            If e.RowIndex <> -1 Then
                DgvShift.Rows(e.RowIndex).Cells("check").Value = True
            End If
        Next
        ' RowIndex is -1 for a header click, so a header click clears all ticks and ticks nothing.
        If e.RowIndex <> -1 Then

            DgvShift.Rows(e.RowIndex).Cells("check").Value = True


        End If

    End Sub

End Class
