''' <summary>
''' Lets the user pick one place of birth from a grid and returns its id and name. On load, the form
''' gives the temp table one new row and sets up the grid columns. The Load button fills
''' tbl_MstPlaceofBirth and binds it to the grid. Clicking a cell ticks only that row. OK reads the
''' ticked row, puts its id and name into a Collection, stores it in myRetObj and closes the dialog;
''' Cancel closes with DialogResult.Cancel.
''' </summary>
Public Class dlgSelect_PlaceofBirth
    ''' <summary>
    ''' Filled by btn_Load_Click and used as the grid's DataSource, so the grid shows its rows.
    ''' </summary>
    Dim tbl_MstPlaceofBirth As DataTable = clsDataset.CreateTblMstPlaceofbirth 'table data
    Dim tbl_MstPlaceofBirth_temp As DataTable = clsDataset.CreateTblMstPlaceofbirth
    ''' <summary>
    ''' Holds the value passed to dlgSetDataRequirement.
    ''' </summary>
    Dim mRequirement As String
    Dim mRequirementname As String
    '------------------------------ Base Layout ---------------------------------
    Private Function FormatDgvMstPlaceofbirth(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                    "placeofbirth_modifydate", "placeofbirth_modifydate", _
                    "placeofbirth_modifydate", 100)

        With objDgv
            ' Clearing first means calling this again replaces the columns instead of adding a
            ' second set.
            .Columns.Clear()
            ' The column names given here are the keys that later code looks up, such as check,
            ' placeofbirth_id and placeofbirth_name.
            .Columns.AddRange( _
                           CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Check", "check", 60), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_id", "ID", "placeofbirth_id", 100), _
                             CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "ID", "company_id", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_name", "Name", "placeofbirth_name", 100), _
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_description", "Description", "placeofbirth_description", 100), _
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_createby", "Create By", "placeofbirth_createby", 100), _
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_createdate", "Create Date", "placeofbirth_createdate", 100), _
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_modifyby", "Modify By", "placeofbirth_modifyby", 100), _
                     CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "placeofbirth_modifydate", "Modify Date", "placeofbirth_modifydate", 100))

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False
            ' With the grid read-only the user cannot edit the check cells; CellClick sets them
            ' from code instead.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            ' Hidden columns still hold their bound values; they are just not shown.
            .Columns("company_id").Visible = False
            .Columns("placeofbirth_createby").Visible = False
            .Columns("placeofbirth_createdate").Visible = False
            .Columns("placeofbirth_modifyby").Visible = False
            .Columns("placeofbirth_modifydate").Visible = False
        End With

        ' Returns False in every case; InitLayoutUI does not use the result.
        Return False

    End Function
    Private Function InitLayoutUI() As Boolean
        Me.FormatDgvMstPlaceofbirth(DgvPlaceofBirth)
    End Function
    'From to other
    Public Function dlgSetDataRequirement(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function
    '------------------------------- Button Manager -------------------------------
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' If anything fails while reading the ticked row, the message is shown and the dialog
            ' stays open.
            dlgPlaceofBirth_Accept()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub dlgSelect_PlaceofBirth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Empties the temp table, then adds one new row through the form's binding manager and
        ' commits it.
        tbl_MstPlaceofBirth_temp.Clear()
        Me.BindingContext(tbl_MstPlaceofBirth_temp).EndCurrentEdit()
        Me.BindingContext(tbl_MstPlaceofBirth_temp).AddNew()
        Me.BindingContext(tbl_MstPlaceofBirth_temp).EndCurrentEdit()
        Call InitLayoutUI()
    End Sub
    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Load.Click
        Dim lstr_Where = ""
        Try
            ' Loads every place-of-birth row through the gcMstPlaceofbirth_Select procedure,
            ' passing empty filter arguments.
            frmUI.DataFill(tbl_MstPlaceofBirth, "gcMstPlaceofbirth_Select", "", "")
            DgvPlaceofBirth.DataSource = tbl_MstPlaceofBirth
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub DgvPlaceofBirth_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPlaceofBirth.CellClick
        Dim i As Integer
        ' All ticks are cleared first, so at most one row is ticked afterwards. For example,
        ' clicking row 2 of 5 sets rows 0 to 4 to False, then row 2 to True. A header click has
        ' RowIndex -1, so it only clears the ticks.
        For i = 0 To DgvPlaceofBirth.Rows.Count - 1
            DgvPlaceofBirth.Rows(i).Cells("check").Value = False
        Next
        For i = 0 To DgvPlaceofBirth.Rows.Count - 1
            If e.RowIndex >= 0 Then
                DgvPlaceofBirth.Rows(e.RowIndex).Cells("check").Value = True
            End If
        Next
    End Sub
    Private Function dlgPlaceofBirth_Accept() As Boolean
        Dim lcol As New Collection
        Dim idxrow As Integer
        Dim idxselrow As Integer = -1
        Dim strsearch As String = ""
        Dim strkey As String = ""
        Dim i As Integer

        ' Only one row can be ticked, since a click clears the others. If none is ticked,
        ' nothing is returned and the dialog stays open.
        For i = 0 To DgvPlaceofBirth.RowCount - 1
            ' If more than one row were ticked, the last one found would win.
            If DgvPlaceofBirth.Rows(i).Cells("check").Value = True Then
                idxselrow = i
            End If
        Next i

        ' With no ticked row, nothing is stored in myRetObj and the dialog stays open.
        If idxselrow < 0 Then Return False

        strsearch = DgvPlaceofBirth.Rows(idxselrow).Cells("placeofbirth_id").Value
        lcol.Add(strsearch, "placeofbirth_id")

        strkey = DgvPlaceofBirth.Rows(idxselrow).Cells("placeofbirth_name").Value
        lcol.Add(strkey, "placeofbirth_name")

        ' The caller receives the selection through myRetObj, looking up the keys placeofbirth_id
        ' and placeofbirth_name.
        myRetObj = lcol
        Me.Close()

    End Function
End Class
