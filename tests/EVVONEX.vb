Imports Xunit

''' <summary>035_EVVONEX: uiMstMedicalType, uiMstmedicalplafon and the report uiRptMedical (on uiRptBase).</summary>
Public Class EVVONEX
    ''' <summary>
    ''' Each screen is loaded before use, so its grid holds the stored rows.
    ''' </summary>
    Private Shared Function OpenList(ByVal program As String) As Form
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    Private Shared Function Grid(ByVal screen As Form) As DataGridView
        ' Any screen not named uiMstMedicalType is taken to be the ceiling screen.
        Return CType(Member(screen, If(screen.GetType.Name = "uiMstMedicalType", "DgvMstMedicaltype", "DgvMstMedicalplafon")), DataGridView)
    End Function

    ''' <summary>Opens the grid row holding id on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal column As String, ByVal id As String)
        ' First throws when no row's trimmed value equals id, so a missing seed row fails here
        ' rather than in a later assertion.
        Dim i As Integer = Grid(screen).Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value).Trim = id).Index
        ' CurrentCell and the event args both point at column 1 of the found row, so the handler
        ' sees that row whichever one it reads.
        Grid(screen).CurrentCell = Grid(screen).Item(1, i)
        Invoke(screen, Grid(screen).Name & "_CellDoubleClick", Grid(screen), New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    Private Shared Function Text(ByVal screen As Form, ByVal name As String) As String
        Return CType(Member(screen, name), Control).Text
    End Function

    Private Shared Function Row(ByVal table As String, ByVal key As String, ByVal id As String) As DataRow
        ' table and key are joined into the SQL text, while id is passed as a parameter.
        Dim rows As DataTable = Query("SELECT * FROM " & table & " WHERE " & key & " = ?", id)
        ' Returns Nothing when no row matches, which the delete tests check with Assert.Null.
        Return If(rows.Rows.Count = 0, Nothing, rows.Rows(0))
    End Function

    <Fact>
    Public Sub TypeListOpensARecordAndQueryTogglesTheSearchPanel()
        Dim screen As Form = OpenList("uiMstMedicalType")
        ' Needs at least four seeded types, with RI among them.
        Assert.True(Grid(screen).Rows.Count >= 4)
        OpenRecord(screen, "medicaltype_id", "RI")
        Assert.Equal("Rawat Inap", Text(screen, "obj_Medicaltype_name"))
        screen.Close()
        ' A fresh screen, so tbtnQuery is tried on an unloaded list.
        screen = Open("uiMstMedicalType")
        Click(screen, "tbtnQuery")
        Assert.True(CType(Member(screen, "PnlDfSearch"), Panel).Visible)
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewTypeIsSavedUnchangedSaveSaysSoAndAnEditKeepsItsCreateDate()
        ' "N" plus six hex digits of a new Guid gives a seven-character id that a rerun is
        ' unlikely to repeat.
        Dim id As String = "N" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim screen As Form = OpenList("uiMstMedicalType")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Medicaltype_id", Sub(c) c.Text = id)
        Enter(screen, "obj_Medicaltype_name", Sub(c) c.Text = "Fisioterapi")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal("Fisioterapi", Row("master_medicaltype", "medicaltype_id", id)("medicaltype_name").ToString)
        ' Saving again with nothing changed gives a different message instead of "Data Saved".
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("All changes has been saved", Messages.Single)
        Enter(screen, "obj_Medicaltype_name", Sub(c) c.Text = "Fisioterapi anak")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim saved As DataRow = Row("master_medicaltype", "medicaltype_id", id)
        Assert.Equal("Fisioterapi anak", saved("medicaltype_name").ToString)
        ' The create date stays filled after the name edit is saved.
        Assert.False(IsDBNull(saved("medicaltype_createdate")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub MovingFromAnEditedTypeAsksAndSavesOnYes()
        Dim screen As Form = OpenList("uiMstMedicalType")
        OpenRecord(screen, "medicaltype_id", "KG")
        Enter(screen, "obj_Medicaltype_description", Sub(c) c.Text = "Lensa dan bingkai")
        Enter(screen, "obj_Medicaltype_name", Sub(c) c.Text = "Kacamata")
        ' Cancel on the question keeps the edited KG record on screen.
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnFirst")
        Assert.Equal("KG", Text(screen, "obj_Medicaltype_id").Trim)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnFirst")
        ' Contains is used because Messages also holds the question asked before saving.
        Assert.Contains("Data Saved", Messages)
        Assert.Equal("Lensa dan bingkai", Row("master_medicaltype", "medicaltype_id", "KG")("medicaltype_description").ToString)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheTypeOnlyWhenConfirmed()
        ' The type is inserted here so that deleting it touches no seeded data.
        Query("INSERT INTO master_medicaltype (medicaltype_id, medicaltype_name) VALUES ('ZDEL', 'Hapus') RETURNING *")
        Dim screen As Form = OpenList("uiMstMedicalType")
        OpenRecord(screen, "medicaltype_id", "ZDEL")
        ' No is tried first, so the row must still exist; only Yes deletes it.
        Answer(DialogResult.No)
        Click(screen, "tbtnDel")
        Assert.NotNull(Row("master_medicaltype", "medicaltype_id", "ZDEL"))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Null(Row("master_medicaltype", "medicaltype_id", "ZDEL"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewCeilingGetsAnIdAndPositionsFollowTheGrade()
        Dim screen As Form = OpenList("uiMstmedicalplafon")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Medicaltype_id", Sub(c) CType(c, ComboBox).SelectedValue = "RI")
        Enter(screen, "obj_Grade_id", Sub(c) CType(c, ComboBox).SelectedValue = "2")
        ' The drop-down handler runs after the grade is chosen, so the position list it builds
        ' should follow grade 2 and leave POS1 out.
        Invoke(screen, "obj_Position_id_DropDown", Nothing, EventArgs.Empty)
        Dim positions As DataTable = CType(CType(Member(screen, "obj_Position_id"), ComboBox).DataSource, DataTable)
        Assert.DoesNotContain("POS1", From r As DataRow In positions.Rows Select CStr(r("position_id")).Trim)
        Enter(screen, "obj_Position_id", Sub(c) CType(c, ComboBox).SelectedValue = "POS2")
        Enter(screen, "obj_Employeetype_id", Sub(c) CType(c, ComboBox).SelectedValue = "1")
        Enter(screen, "obj_Medicalplafon_year", Sub(c) c.Text = "2025")
        Enter(screen, "obj_Medicalplafon_amount", Sub(c) c.Text = "1500000")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The id is read back from the screen because Save fills it in.
        Dim id As String = Text(screen, "obj_Medicalplafon_id").Trim
        Dim saved As DataRow = Row("master_medicalplafon", "medicalplafon_id", id)
        Assert.Equal(1500000D, CDec(saved("medicalplafon_amount")))
        Assert.Equal("POS2", saved("position_id").ToString.Trim)
        screen.Close()
    End Sub

    <Fact>
    Public Sub CeilingIsOpenedAndDeletedOnlyWhenConfirmed()
        ' medicalplafon_id is taken from the RETURNING row because the insert does not supply it.
        Dim id As String = Query("INSERT INTO master_medicalplafon (medicaltype_id, medicalplafon_year, medicalplafon_amount) VALUES ('GG', 2024, 400000) RETURNING *").Rows(0)("medicalplafon_id").ToString.Trim
        Dim screen As Form = OpenList("uiMstmedicalplafon")
        OpenRecord(screen, "medicalplafon_id", id)
        Assert.Equal(id, Text(screen, "obj_Medicalplafon_id").Trim)
        Answer(DialogResult.No)
        Click(screen, "tbtnDel")
        Assert.NotNull(Row("master_medicalplafon", "medicalplafon_id", id))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Null(Row("master_medicalplafon", "medicalplafon_id", id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportShowsTheEmployeesYearWithUseAndRestAndPages()
        Dim screen As Form = Open("uiRptMedical")
        ' HO is already selected when the screen opens, before any input.
        Assert.Equal("HO", CStr(CType(Member(screen, "cboSearchChannel"), ComboBox).SelectedValue).Trim)
        CType(Member(screen, "objid"), TextBox).Text = "E0001"
        CType(Member(screen, "objyear"), TextBox).Text = "2024"
        Click(screen, "tbtnLoad")
        ' The viewer's first data source is an ArrayList of row objects, read late-bound for
        ' medicaltype_name and the totals below.
        Dim rows As ArrayList = CType(Member(screen, "ReportViewer1").LocalReport.DataSources(0).Value, ArrayList)
        ' E0001 has two types in 2024. Rawat Jalan shows 1,000,000 used and 2,000,000 left.
        Assert.Equal(2, rows.Count)
        Dim rj As Object = rows.Cast(Of Object).Single(Function(r) r.medicaltype_name = "Rawat Jalan")
        Assert.Equal(1000000.0, CDbl(rj.medicalreimbursement_totaluse))
        Assert.Equal(2000000.0, CDbl(rj.medicalreimbursement_sisa))
        ' First is disabled on the first page and Next after Last. CurrentPage still being 1 means
        ' the report fits on one page.
        Assert.False(CType(Member(screen, "tbtnFirst"), ToolStripItem).Enabled)
        Click(screen, "tbtnLast")
        Assert.False(CType(Member(screen, "tbtnNext"), ToolStripItem).Enabled)
        Assert.Equal(1, CInt(Member(screen, "ReportViewer1").CurrentPage))
        screen.Close()
    End Sub
End Class
