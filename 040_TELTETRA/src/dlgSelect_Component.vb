' Dialog for picking one salary component from the master list. On load it resets a scratch table
' to a single blank row and builds the grid columns. The Load button fills the master table
' through frmUI.DataFill and binds it to the grid. Clicks keep at most one row checked. OK copies
' that row's id, name and uang_makan into a keyed Collection, assigns it to myRetObj, and closes
' the dialog.
#Region " Imports "

Imports C1.Win.C1Input

#End Region

Public Class dlgSelect_Component

#Region " Objects "
    Private mDataFiller As clsDataFiller
    ''' <summary>
    ''' Built from the CreateTblMstGaji schema, filled by btn_Load_Click and bound to DgvComponent.
    ''' </summary>
    Private tbl_MstComponent As DataTable = clsDataset.CreateTblMstGaji
    ''' <summary>
    ''' Same schema as tbl_MstComponent, but only the load handler touches it.
    ''' </summary>
    Private tbl_MstComponent_temp As DataTable = clsDataset.CreateTblMstGaji
    Dim mRequirement As String
    Dim mRequirementname As String

#End Region


#Region " Private Function "

    Private Function FormatDgvMstComponent(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "salary_modifydate", "salary_modifydate", "salary_modifydate", 100)
        ' The grid is cleared before AddRange, so calling this more than once does not duplicate
        ' columns.
        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() { _
           CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Check", "check", 60), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "salary_id", "ID", "salary_id", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Salary_name", "Name", "Salary_name", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "gaji_pokok", "Gaji Pokok", "gaji_pokok", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "uang_makan", "Uang Makan", "uang_makan", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "uang_transport", "Uang Transport", "uang_transport", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "ump", "UMP", "ump", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "rayon", "Rayon", "rayon", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "tunj_shift", "Tunj Shift", "tunj_shift", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "salary_createby", "salary_createby", "salary_createby", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "salary_createdate", "salary_createdate", "salary_createdate", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "salary_modifyby", "salary modifyby", "salary_modifyby", 100), _
           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "salary_modifydate", "Salary modifydate", "salary_modifydate", 100)})

        End With

        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' Turning off auto-generation keeps the later table binding from adding columns beyond
            ' the ones declared above.
            .AutoGenerateColumns = False
            ' ReadOnly only blocks user edits. The CellClick handler still sets the check cells
            ' from code.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Hidden columns still hold their bound values, and dlgComponent_Accept reads
            ' salary_id from this hidden column.
            .Columns("salary_id").Visible = False
            .Columns("salary_createby").Visible = False
            .Columns("salary_createdate").Visible = False
            .Columns("salary_modifyby").Visible = False
            .Columns("salary_modifydate").Visible = False
        End With
    End Function

    Private Function InitLayoutUI() As Boolean
        FormatDgvMstComponent(DgvComponent)

    End Function

#End Region

#Region " Public Funcion "

    ''' <summary>
    ''' The caller sets this before showing the dialog. It only stores the id in mRequirement.
    ''' </summary>
    Public Function dlgSetDataRequirement(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function

#End Region

#Region " Control Event "

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            dlgComponent_Accept()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Setting Cancel lets a caller that checks the ShowDialog result tell a cancel apart from
        ' OK.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Component_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbl_MstComponent_temp.Clear()
        ' The first EndCurrentEdit commits any pending edit. AddNew then adds a blank row, and the
        ' second EndCurrentEdit commits it, so the scratch table ends up holding exactly one empty
        ' row.
        Me.BindingContext(tbl_MstComponent_temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstComponent_temp).AddNew()
        Me.BindingContext(tbl_MstComponent_temp).EndCurrentEdit()

        InitLayoutUI()
    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Load.Click
        Dim StrErr As String = ""

        Try
            ' The named select routine is run with two empty arguments. On failure only the
            ' message is shown and the grid keeps its previous contents.
            frmUI.DataFill(tbl_MstComponent, "gcMstGaji_Select", "", "")
            DgvComponent.DataSource = tbl_MstComponent
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DgvComponent_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvComponent.CellClick
        ' Every check is cleared first, so the checkbox column behaves as a single selection.
        For A As Integer = 0 To DgvComponent.Rows.Count - 1
            DgvComponent.Rows(A).Cells("check").Value = False
        Next
        ' A header click has RowIndex -1, so it only clears the checks.
        If e.RowIndex >= 0 Then
            For A As Integer = 0 To DgvComponent.Rows.Count - 1
                DgvComponent.Rows(e.RowIndex).Cells("check").Value = True
            Next
        End If

    End Sub


#End Region


    Private Function dlgComponent_Accept() As Boolean
        Dim coldata As Collection = New Collection
        Dim a As Integer
        Dim b As Integer = -1
        Dim salaryId As String = ""
        Dim salaryname As String = ""

        ' Keeps the last checked row. If no row is checked, b stays -1 and the dialog stays
        ' open.
        For a = 0 To DgvComponent.RowCount - 1
            If DgvComponent.Rows(a).Cells("check").Value = True Then
                b = a
            End If
        Next
        ' An empty grid has no checked row, so it is handled here as well.
        If b < 0 Then Exit Function
        ' The id comes from the hidden salary_id column, not from anything the user sees.
        salaryId = DgvComponent.Rows(b).Cells("salary_id").Value
        coldata.Add(salaryId, "salary_id")

        salaryname = DgvComponent.Rows(b).Cells("salary_name").Value
        coldata.Add(salaryname, "salary_name")

        Dim uang_makan As String = DgvComponent.Rows(b).Cells("uang_makan").Value
        coldata.Add(uang_makan, "uang_makan")

        ' The caller reads the result by the keys salary_id, salary_name and uang_makan. For
        ' example, if row 2 is checked, it gets that row's three values.
        myRetObj = coldata


        ' The dialog closes only on this path. When no row is checked, the earlier exit leaves it
        ' open.
        Me.Close()

    End Function

End Class
