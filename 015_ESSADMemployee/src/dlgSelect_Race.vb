''' <summary>
''' Lets the user pick one race from a grid and hands back its id and name. Opening the dialog
''' resets a second race table to one blank row and formats the grid. Race rows are fetched only
''' when the Load button is clicked, using the "gcMstRace_Select" fill through frmUI.DataFill.
''' Clicking a row ticks only that row's check cell. OK copies the ticked row's race_id and
''' race_name into myRetObj and closes the dialog even when nothing is ticked; Cancel closes without
''' setting it.
''' </summary>
Public Class dlgSelect_Race
    Inherits dlgBase

    ' -- Private member --

    Private tbl_MstRace As DataTable = clsDataset.CreateTblMstRace()
    Private tbl_MstRace_temp As DataTable = clsDataset.CreateTblMstRace()
    Private mRequirement As String


    ''' <summary>
    ''' Clears the grid and rebuilds it with a check column plus seven race columns, hiding the four
    ''' audit columns. The click and accept handlers look cells up by the names "check", "race_id"
    ''' and "race_name", so renaming those columns breaks selection. AutoGenerateColumns is False,
    ''' so binding tbl_MstRace adds no extra columns. The grid is read-only, so check values change
    ''' only through code.
    ''' </summary>
    Private Function FormatDgvMstRace(ByRef objDgv As DataGridView) As Boolean
        Dim col As DataGridViewColumn = CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "company_id", "company_id", "company_id", 100)
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange( _
            CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Check", "check", 60), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_id", "ID", "race_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_name", "Name", "race_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_description", "Description", "race_description", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_createby", "Create By", "race_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_createdate", "Create Date", "race_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_modifyby", "Modify By", "race_modifyby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "race_modifydate", "Modify Date", "race_modifydate", 100) _
        )

        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AutoGenerateColumns = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .Columns("race_createby").Visible = False
            .Columns("race_createdate").Visible = False
            .Columns("race_modifyby").Visible = False
            .Columns("race_modifydate").Visible = False
        End With
    End Function

#Region "Layout Constructor"

    Private Function InitLayoutUI() As Boolean
        FormatDgvMstRace(Me.DgvRace)

    End Function

    Public Function dlgSetDataRequirementRace(ByVal requirement_id As String) As Boolean
        Me.mRequirement = requirement_id
    End Function

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Load.Click
        Dim mQuery As String = ""

        Try
            ' Fills tbl_MstRace first and binds it afterwards, so the grid shows the fetched rows
            ' through the columns prepared in FormatDgvMstRace.
            frmUI.DataFill(tbl_MstRace, "gcMstRace_Select", "", "")
            Me.DgvRace.DataSource = tbl_MstRace

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Every check cell is cleared before the clicked row is ticked, so at most one row is checked
    ''' at a time. A header click (RowIndex -1) leaves every row unchecked.
    ''' </summary>
    Private Sub DgvRace_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvRace.CellClick
        For i As Integer = 0 To Me.DgvRace.Rows.Count - 1
            DgvRace.Rows(i).Cells("check").Value = False
        Next

        If e.RowIndex < 0 Then Exit Sub

        For i As Integer = 0 To Me.DgvRace.Rows.Count - 1
            DgvRace.Rows(e.RowIndex).Cells("check").Value = True
        Next

    End Sub

    Private Function dlgRace_Accept() As Boolean
        Dim sqlRetObj As New Collection

        Dim tmpKeyValue As String = ""
        Dim tmpKeyID As String = ""

        Dim selectRow As Integer = -1
        Dim cntRow As Integer

        ' Keeps the last checked row found. For example, if rows 1 and 3 were both checked,
        ' selectRow ends as 3.
        For cntRow = 0 To Me.DgvRace.RowCount - 1
            If Me.DgvRace.Rows(cntRow).Cells("check").Value = True Then
                selectRow = cntRow
            End If
        Next

        ' With no checked row, it returns False and leaves myRetObj as it was.
        If selectRow < 0 Then Return False

        tmpKeyID = Me.DgvRace.Rows(selectRow).Cells("race_id").Value
        ' Results are stored in the Collection under the keys "race_id" and "race_name".
        sqlRetObj.Add(tmpKeyID, "race_id")

        tmpKeyValue = Me.DgvRace.Rows(selectRow).Cells("race_name").Value
        sqlRetObj.Add(tmpKeyValue, "race_name")

        myRetObj = sqlRetObj

        Me.Close()
    End Function
#End Region

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' The Boolean result is ignored. The dialog closes at the next step whether a row was
            ' returned or not.
            dlgRace_Accept()
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub dlgSelect_Race_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the temp table, then AddNew between two EndCurrentEdit calls commits exactly one
        ' new blank row through its binding context before the grid is formatted.
        tbl_MstRace_temp.Clear()
        Me.BindingContext(Me.tbl_MstRace_temp).EndCurrentEdit()
        Me.BindingContext(Me.tbl_MstRace_temp).AddNew()
        Me.BindingContext(Me.tbl_MstRace_temp).EndCurrentEdit()

        InitLayoutUI()
    End Sub


End Class
