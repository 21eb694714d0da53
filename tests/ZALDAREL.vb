Imports Xunit
Imports Tests.ADM03MSTTRAINING

''' <summary>028_ZALDAREL: the newer salary component screen and the training master.</summary>
Public Class ZALDAREL
    <Fact>
    Public Sub ComponentKeepsEveryFlagAndIsEditedOnMoveAndDeleted()
        Dim screen As Form = OpenList("ZALDAREL", "uiMstComponent")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Component_name", Sub(c) c.Text = "Uang Shift")
        Enter(screen, "obj_Component_isdaily", Sub(c) CType(c, CheckBox).Checked = True)
        ' Answer with no results clears Messages and the answer queue, so every message box the
        ' save shows is answered OK and Messages.Single fails unless exactly one box was shown.
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = Text(screen, "obj_Component_id")
        ' The daily flag is read back from master_component rather than from the screen, so it
        ' checks what the save wrote, using the id the screen shows after saving.
        Assert.True(CBool(Query("SELECT component_isdaily FROM master_component WHERE component_id = ?", id).Rows(0)(0)))
        Enter(screen, "obj_Component_name", Sub(c) c.Text = "Uang Shift Malam")
        Enter(screen, "obj_Component_isfix", Sub(c) CType(c, CheckBox).Checked = True)
        ' Yes is queued for the box the screen shows when leaving an edited record; with that
        ' answer, moving to the first record is expected to save both the new name and the fix
        ' flag.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnFirst")
        Dim moved As DataRow = Query("SELECT component_name, component_isfix, component_isdaily FROM master_component WHERE component_id = ?", id).Rows(0)
        ' The three columns are joined into one string so a single comparison covers them; the
        ' booleans format as True and False, in the order name, fix, daily.
        Assert.Equal("Uang Shift Malam|True|True", String.Join("|", moved(0), moved(1), moved(2)))
        ' The new component is expected to be the record reached by the last-record button, which
        ' is the one the delete below removes.
        Click(screen, "tbtnLast")
        Assert.Equal(id, Text(screen, "obj_Component_id"))
        ' Yes answers the delete confirmation; a row count of zero afterwards shows the delete
        ' reached the table.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT * FROM master_component WHERE component_id = ?", id).Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ComponentListPagesAndSearchesByName()
        ' The total is counted before the screen opens so page sizes are checked against the
        ' table: with 13 components the first page shows 10 rows and the next shows 3, so the
        ' second assert expects more than 10 and at most 20 components.
        Dim total As Integer = CInt(Query("SELECT count(*) FROM master_component").Rows(0)(0))
        Dim screen As Form = OpenList("ZALDAREL", "uiMstComponent")
        Dim grid As DataGridView = CType(Member(screen, "DgvMstComponent"), DataGridView)
        Assert.Equal(Math.Min(total, 10), grid.Rows.Count)
        Click(screen, "bnMoveNextItem")
        Assert.Equal(total - 10, grid.Rows.Count)
        ' The search fields are set directly, without focus, and the list is only read again after
        ' the first-page button is clicked; Single then expects exactly one component with that
        ' name.
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "DESCRIPTION"
        CType(Member(screen, "txtSearchID"), TextBox).Text = "Lembur"
        Click(screen, "bnMoveFirstItem")
        Assert.Equal("Lembur", grid.Rows.Cast(Of DataGridViewRow).Single.Cells("component_name").Value)
        screen.Close()
    End Sub

    <Fact>
    Public Sub TrainingOpensWithItsLines()
        Dim screen As Form = OpenList("ZALDAREL", "uiMstTraining")
        ' The first listed training is opened through its double-click handler; its name and its
        ' two detail lines come from the test database.
        OpenRecord(screen, "DgvMstTraining", "DgvMstTraining_CellDoubleClick", 0)
        Assert.Equal("Dasar K3", Text(screen, "obj_Training_name"))
        Assert.Equal(2, CType(Member(screen, "DgvMstTrainingdetail"), DataGridView).Rows.Count)
        ' Moving to the next record is expected to load the following training in place of the
        ' first.
        Click(screen, "tbtnNext")
        Assert.Equal("Excel Lanjut", Text(screen, "obj_Training_name"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub TrainingNeedsItsFieldsAndIsSavedWithLinesThenDeleted()
        Dim screen As Form = OpenList("ZALDAREL", "uiMstTraining")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Training_name", Sub(c) c.Text = "Negosiasi")
        Answer()
        ' With only the name filled, the save is expected to be refused with exactly this one
        ' message.
        Click(screen, "tbtnSave")
        Assert.Equal("Nama Vendor Harus di isi!!!", Messages.Single)
        ' The four remaining fields are filled through Enter, so each is focused and the one left
        ' before it is validated, as when a user types them.
        For Each f As String In {"vendor", "trainer", "materi", "location"}
            Enter(screen, "obj_Training_" & f, Sub(c) c.Text = "x")
        Next
        ' Row Add gives the detail grid its first line, whose name cell is then set directly on
        ' the grid.
        Click(screen, "tbtnRowAdd")
        Dim lines As DataGridView = CType(Member(screen, "DgvMstTrainingdetail"), DataGridView)
        lines.Rows(0).Cells("trainingdetail_name").Value = "Sesi"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = Text(screen, "obj_Training_id")
        ' The detail line is checked in its own table, by the training id the save assigned.
        Assert.Equal("Sesi", Query("SELECT trainingdetail_name FROM master_trainingdetail WHERE training_id = ?", id).Rows(0)(0))
        Enter(screen, "obj_Training_location", Sub(c) c.Text = "Bogor")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnFirst")
        Assert.Equal("Bogor", Query("SELECT training_location FROM master_training WHERE training_id = ?", id).Rows(0)(0))
        ' Reopened, its line is removed by Row Delete and Save.
        Click(screen, "tbtnLast")
        ' Row Delete acts on the line holding the current cell, here the only line.
        lines.CurrentCell = lines.Rows(0).Cells("trainingdetail_name")
        Click(screen, "tbtnRowDel")
        Answer()
        ' Saving after the removal is expected to delete the line from the table, not only from
        ' the grid.
        Click(screen, "tbtnSave")
        Assert.Equal(0, Query("SELECT * FROM master_trainingdetail WHERE training_id = ?", id).Rows.Count)
        Answer(DialogResult.Yes)
        ' Yes confirms the delete, and the last query shows the training is gone.
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT * FROM master_training WHERE training_id = ?", id).Rows.Count)
        screen.Close()
    End Sub
End Class
