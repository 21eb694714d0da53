Imports Xunit

''' <summary>036_RENROVEX: uiRenroVex, the contract articles (pasal) master.</summary>
Public Class RENROVEX
    ''' <summary>
    ''' Friend, so ListPagesAndOpensTheCurrentRow, which other test classes can call, reaches it as
    ''' RENROVEX.Grid.
    ''' </summary>
    Friend Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    Private Shared Function OpenList() As Form
        Dim screen As Form = Open("uiRenroVex")
        ' bnrow sets the rows per page. With 100, the pasal rows this class looks for sit on the
        ' first page, which OpenPasal needs because it searches only the loaded rows.
        CType(Member(screen, "bnrow"), ToolStripItem).Text = "100"
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    ''' <summary>Opens the listed pasal id on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenPasal(ByVal screen As Form, ByVal id As String)
        Dim dgv As DataGridView = Grid(screen, "DgvPasal")
        ' First throws when the id is not listed. The comparison is exact, with no Trim.
        Dim i As Integer = (From r As DataGridViewRow In dgv.Rows Where CStr(r.Cells("pasal_id").Value) = id).First.Index
        dgv.CurrentCell = dgv.Item(1, i)
        ' The handler's name differs from the grid's name. It is invoked with the grid as sender
        ' and column 1 of row i, the same cell made current just before.
        Invoke(screen, "DgvMstPkp_CellDoubleClick", dgv, New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Each stored line becomes "line:description" in pasal_line order, for example "10:Cuti
    ''' tahunan". The Save tests compare these strings with the lines they expect.
    ''' </summary>
    Private Shared Function Lines(ByVal id As String) As List(Of String)
        Return (From r As DataRow In Query("SELECT * FROM master_pasaldetail WHERE pasal_id = ? ORDER BY pasal_line", id).Rows
                Select r("pasal_line").ToString & ":" & r("pasal_description").ToString).ToList
    End Function

    ''' <summary>Types text into the description cell of detail row i.</summary>
    Private Shared Sub Describe(ByVal screen As Form, ByVal i As Integer, ByVal text As String)
        Dim dgv As DataGridView = Grid(screen, "Dgvpasaldetil")
        ' The cell is made current and then written. EndEdit commits the value to its row before
        ' Save reads the grid.
        dgv.CurrentCell = dgv.Rows(i).Cells("pasal_description")
        dgv.CurrentCell.Value = text
        dgv.EndEdit()
    End Sub

    <Fact>
    Public Sub ListSearchesByName()
        Dim screen As Form = Open("uiRenroVex")
        Click(screen, "tbtnQuery")
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "NAME"
        CType(Member(screen, "txtSearchID"), TextBox).Text = "Upah"
        Click(screen, "tbtnLoad")
        Assert.Equal("PS0002", CStr(Grid(screen, "DgvPasal").Rows.Cast(Of DataGridViewRow).Single.Cells("pasal_id").Value))
        screen.Close()
    End Sub

    ''' <summary>
    ''' Lines added to a new pasal are expected to be numbered 10 and 20 in the order added, with
    ''' pasal_createby set to "admin". A second Save with nothing changed must report "All changes
    ''' has been saved".
    ''' </summary>
    <Fact>
    Public Sub NewPasalIsSavedWithItsLines()
        Dim screen As Form = OpenList()
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Pasal_name", Sub(c) c.Text = "Cuti")
        Enter(screen, "obj_Pasal_huruf", Sub(c) c.Text = "D")
        Click(screen, "tbtnRowAdd")
        Describe(screen, 0, "Cuti tahunan")
        Click(screen, "tbtnRowAdd")
        Describe(screen, 1, "Cuti sakit")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The id is read back from the data tab after Save, so the stored record is looked up by
        ' the id it was given.
        Dim id As String = CType(Member(screen, "obj_Pasal_id"), TextBox).Text
        Dim saved As DataRow = Query("SELECT * FROM master_pasal WHERE pasal_id = ?", id).Rows(0)
        Assert.Equal("Cuti", saved("pasal_name").ToString)
        Assert.Equal("admin", saved("pasal_createby").ToString)
        Assert.Equal({"10:Cuti tahunan", "20:Cuti sakit"}, Lines(id))
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("All changes has been saved", Messages.Single)
        screen.Close()
    End Sub

    <Fact>
    Public Sub MovingFromAnEditedPasalSavesOnYes()
        Dim screen As Form = OpenList()
        OpenPasal(screen, "PS0001")
        Assert.Equal("Masa Kontrak", CType(Member(screen, "obj_Pasal_name"), TextBox).Text)
        Enter(screen, "obj_Pasal_descr", Sub(c) c.Text = "Jangka waktu kontrak")
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        ' Index 1 is used because the move's own question is expected as the first message and the
        ' save's confirmation as the second.
        Assert.Equal("Data Saved", Messages(1))
        Assert.Equal("Jangka waktu kontrak", Query("SELECT * FROM master_pasal WHERE pasal_id = 'PS0001'").Rows(0)("pasal_descr").ToString)
        screen.Close()
    End Sub

    <Fact>
    Public Sub AddedLineOfAnOpenPasalGetsTheNextNumber()
        Dim screen As Form = OpenList()
        OpenPasal(screen, "PS0003")
        Click(screen, "tbtnRowAdd")
        Describe(screen, 2, "Lembur")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal({"10:Jam Kerja ayat 1", "20:Jam Kerja ayat 2", "30:Lembur"}, Lines("PS0003"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesThePasalOnlyWhenConfirmed()
        ' A fresh pasal is inserted and its generated pasal_id returned, so both deletes touch no
        ' seeded record.
        Dim id As String = Query("INSERT INTO master_pasal (pasal_name) VALUES ('hapus') RETURNING pasal_id").Rows(0)(0).ToString
        Dim screen As Form = OpenList()
        OpenPasal(screen, id)
        Answer(DialogResult.No)
        Click(screen, "tbtnDel")
        Assert.Equal(1, Query("SELECT * FROM master_pasal WHERE pasal_id = ?", id).Rows.Count)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT * FROM master_pasal WHERE pasal_id = ?", id).Rows.Count)
        screen.Close()
    End Sub

    ' Line 20 removed and line 10 renumbered 20 in one Save: the removed line goes first, 10 is stored once, under 20.
    <Fact>
    Public Sub RemovedLineIsDeletedAndRenumberedLineMovedOnSave()
        Dim id As String = Query("INSERT INTO master_pasal (pasal_name) VALUES ('baris') RETURNING pasal_id").Rows(0)(0).ToString
        Query("INSERT INTO master_pasaldetail (pasal_id, pasal_line, pasal_description) VALUES (?, 10, 'a'), (?, 20, 'b') RETURNING pasal_id", id, id)
        Dim screen As Form = OpenList()
        OpenPasal(screen, id)
        Dim dgv As DataGridView = Grid(screen, "Dgvpasaldetil")
        dgv.CurrentCell = dgv.Rows(1).Cells("pasal_description")
        Click(screen, "tbtnRowDel")
        dgv.CurrentCell = dgv.Rows(0).Cells("pasal_line")
        dgv.CurrentCell.Value = 20
        dgv.EndEdit()
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal({"20:a"}, Lines(id))
        screen.Close()
    End Sub

    ' Lines 10 and 20 swap numbers in one Save: each text is stored under its new number.
    <Fact>
    Public Sub SwappedLineNumbersAreStored()
        Dim id As String = Query("INSERT INTO master_pasal (pasal_name) VALUES ('tukar') RETURNING pasal_id").Rows(0)(0).ToString
        Query("INSERT INTO master_pasaldetail (pasal_id, pasal_line, pasal_description) VALUES (?, 10, 'a'), (?, 20, 'b') RETURNING pasal_id", id, id)
        Dim screen As Form = OpenList()
        OpenPasal(screen, id)
        Dim dgv As DataGridView = Grid(screen, "Dgvpasaldetil")
        ' After both edits the grid holds 20 "a" and 10 "b". Lines reads them back in line order
        ' as {"10:b", "20:a"}.
        dgv.CurrentCell = dgv.Rows(0).Cells("pasal_line")
        dgv.CurrentCell.Value = 20
        dgv.EndEdit()
        dgv.CurrentCell = dgv.Rows(1).Cells("pasal_line")
        dgv.CurrentCell.Value = 10
        dgv.EndEdit()
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal({"10:b", "20:a"}, Lines(id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub EmployeePickerTakesAColumnHeaderClick()
        Dim screen As Form = Open("uiRenroVex")
        ' The dialog type is taken from the screen's assembly by its full name and created through
        ' reflection. CallByName with CallType.Let then sets its frmUI property to the screen
        ' before the dialog is shown.
        Dim dlg As Form = CType(Activator.CreateInstance(screen.GetType.Assembly.GetType("RENROVEX.dlgSelect_Employee")), Form)
        CallByName(dlg, "frmUI", CallType.Let, screen)
        dlg.Show()
        ' The employee list is filtered to department DEP2 and must return at least one row, so
        ' the header click below has rows to act on.
        CType(Member(dlg, "txtdept_id"), TextBox).Text = "DEP2"
        CType(Member(dlg, "btn_load"), Button).PerformClick()
        Dim dgv As DataGridView = Grid(dlg, "DgvEmployee")
        Assert.NotEqual(0, dgv.Rows.Count)
        ' Row index -1 is the header row, so this is a click on the header of column 1. Afterwards
        ' no row may be ticked; a check value of Nothing is read as False.
        Invoke(dlg, "DgvEmployee_CellClick", dgv, New DataGridViewCellEventArgs(1, -1))
        Assert.True(dgv.Rows.Cast(Of DataGridViewRow).All(Function(r) Not CBool(If(r.Cells("check").Value, False))))
        dlg.Close()
        screen.Close()
    End Sub

    ''' <summary>One row a page: the page count is the table's row count, Next shows the second row, the data tab opens it.</summary>
    Friend Shared Sub ListPagesAndOpensTheCurrentRow(ByVal program As String, ByVal table As String, ByVal column As String, ByVal grid As String, ByVal field As String)
        Dim screen As Form = Open(program)
        ' Worked example: if the table holds 3 rows, the page count reads "3", Next shows the row
        ' at index 1 of the table sorted by column, and tab 1 must show that id in field. The list
        ' must therefore order its rows as ORDER BY column does.
        CType(Member(screen, "bnrow"), ToolStripItem).Text = "1"
        Click(screen, "tbtnLoad")
        Dim all As DataTable = Query("SELECT " & column & " FROM " & table & " ORDER BY " & column)
        Assert.Equal(all.Rows.Count.ToString, CType(Member(screen, "bntotalPages"), ToolStripItem).Text)
        Click(screen, "bnMoveNextItem")
        ' RENROVEX is written out because the String parameter grid hides the Grid function, since
        ' Visual Basic names are case-insensitive.
        Dim id As String = CStr(RENROVEX.Grid(screen, grid).Rows.Cast(Of DataGridViewRow).Single.Cells(column).Value)
        Assert.Equal(all.Rows(1)(0).ToString, id)
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 1
        Assert.Equal(id, CType(Member(screen, field), TextBox).Text)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ListPagesAndOpensTheCurrentRowOnTheDataTab()
        ListPagesAndOpensTheCurrentRow("uiRenroVex", "master_pasal", "pasal_id", "DgvPasal", "obj_Pasal_id")
    End Sub
End Class
