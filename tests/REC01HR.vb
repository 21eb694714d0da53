Imports Xunit

''' <summary>039_REC01HR: uiMstRecruitment, the applicant master with its five line grids.</summary>
Public Class REC01HR
    ''' <summary>
    ''' Every list test starts here. After tbtnLoad the grid holds only the first page, ten rows as
    ''' ListShowsPagesOfApplicants checks, so helpers that search the list see only those ten
    ''' applicants.
    ''' </summary>
    Private Shared Function OpenList() As Form
        Dim screen As Form = Open("uiMstRecruitment")
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    ''' <summary>
    ''' Defaults to the list grid. The five line grids are reached by passing their names.
    ''' </summary>
    Private Shared Function Grid(ByVal screen As Form, Optional ByVal name As String = "DgvMstRecruitment") As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>
    ''' Reads the Text of any named control through its base Control type, so it serves text boxes
    ''' and labels alike.
    ''' </summary>
    Private Shared Function Text(ByVal screen As Form, ByVal name As String) As String
        Return CType(Member(screen, name), Control).Text
    End Function

    ''' <summary>Opens the applicant of this id from the first list page.</summary>
    Private Shared Function OpenApplicant(ByVal id As String) As Form
        ' First throws InvalidOperationException when no row matches, so the id must be on the
        ' first list page. Each cell is trimmed before the comparison, so a padded stored id still
        ' matches.
        Dim screen As Form = OpenList()
        OpenRecord(screen, Grid(screen).Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("Recruitment_id").Value).Trim = id).Index)
        Return screen
    End Function

    ''' <summary>
    ''' Leaves out the grid's blank new row, so Single succeeds when exactly one real line exists
    ''' and Last is the line added most recently.
    ''' </summary>
    Private Shared Function Lines(ByVal screen As Form, ByVal name As String) As List(Of DataGridViewRow)
        Return Grid(screen, name).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList
    End Function

    ''' <summary>Opens list row i on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal i As Integer)
        ' Column 1 of row i is made current before the handler runs, so the grid's current row and
        ' the event arguments name the same row. DoEvents then lets the messages queued by the
        ' open run before the caller reads the data tab.
        Grid(screen).CurrentCell = Grid(screen).Item(1, i)
        Invoke(screen, "DgvMstRecruitment_CellDoubleClick", Grid(screen), New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reads the first cell of the first row, the value of a count(*) query, as an Integer. args
    ''' are handed on to Query for its ? markers in order.
    ''' </summary>
    Private Shared Function Count(ByVal sql As String, ParamArray args() As Object) As Integer
        Return CInt(Query(sql, args).Rows(0)(0))
    End Function

    Private Shared Sub SelectDetail(ByVal screen As Form, ByVal page As String)
        ' Tests call this before tbtnRowAdd and then expect the added line in the grid on that
        ' page.
        Dim tabs As TabControl = CType(Member(screen, "ftabDataDetil"), TabControl)
        tabs.SelectedTab = CType(Member(screen, page), TabPage)
    End Sub

    ''' <summary>
    ''' Worked example: with 14 applicants, page one shows 10 rows, the page count reads "2"
    ''' (Ceiling of 1.4), and page two shows 14 - 10 = 4 rows. The assertions therefore assume the
    ''' table holds between 11 and 20 applicants.
    ''' </summary>
    <Fact>
    Public Sub ListShowsPagesOfApplicants()
        Dim total As Integer = Count("SELECT count(*) FROM master_recruitment")
        Dim screen As Form = OpenList()
        Assert.Equal(10, Grid(screen).Rows.Count)
        Assert.Equal(CStr(Math.Ceiling(total / 10)), CType(Member(screen, "bntotalPages"), ToolStripItem).Text)
        Click(screen, "bnMoveNextItem")
        Assert.Equal("2", CType(Member(screen, "bnpage"), ToolStripItem).Text)
        Assert.Equal(total - 10, Grid(screen).Rows.Count)
        screen.Close()
    End Sub

    ''' <summary>
    ''' tbtnQuery comes before the filters are set. Single requires each load to return exactly one
    ''' applicant.
    ''' </summary>
    <Fact>
    Public Sub SearchFiltersByNameOfficeAndAdvancedText()
        Dim screen As Form = Open("uiMstRecruitment")
        Click(screen, "tbtnQuery")
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "NAME"
        CType(Member(screen, "txtSearch"), TextBox).Text = "Andi"
        Click(screen, "tbtnLoad")
        Assert.Equal("Andi Wijaya", Grid(screen).Rows.Cast(Of DataGridViewRow).Single.Cells("Recruitment_name").Value)
        ' The name filter is unticked before the advanced text is set, so the second load is
        ' expected to apply the advanced SQL condition alone.
        CType(Member(screen, "chkCategories"), CheckBox).Checked = False
        CType(Member(screen, "chkAdvSearch"), CheckBox).Checked = True
        CType(Member(screen, "txtAdvSearch"), TextBox).Text = "recruitment_personalid = 'P0002'"
        Click(screen, "tbtnLoad")
        Assert.Equal("Budi Santoso", Grid(screen).Rows.Cast(Of DataGridViewRow).Single.Cells("Recruitment_name").Value)
        screen.Close()
    End Sub


    ''' <summary>
    ''' R00001 is expected to have exactly one line in each of the five grids, each read by column
    ''' name.
    ''' </summary>
    <Fact>
    Public Sub OpenShowsTheHeaderAndTheFiveLineGrids()
        Dim screen As Form = OpenApplicant("R00001")
        Assert.Equal("Andi Wijaya", Text(screen, "obj_Recruitment_name"))
        Assert.Equal("Universitas Indonesia", CStr(Lines(screen, "DgvMstRecruitmenteducation").Single.Cells("Recruitmenteducation_name").Value))
        Assert.Equal("K3", CStr(Lines(screen, "DgvMstRecruitmenttrainingexp").Single.Cells("Recruitmenttrainingexp_name").Value))
        Assert.Equal("Sari", CStr(Lines(screen, "DgvMstRecruitmentfamily").Single.Cells("Recruitmentfamily_name").Value))
        Assert.Equal("PT Maju", CStr(Lines(screen, "DgvMstRecruitmentworkexp").Single.Cells("Recruitmentworkexp_company").Value))
        Assert.Equal("Rudi", CStr(Lines(screen, "DgvMstRecruitmentrelation").Single.Cells("Recruitmentrelation_name").Value))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewApplicantIsSavedWithItsLines()
        Dim screen As Form = Open("uiMstRecruitment")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Recruitment_name", Sub(c) c.Text = "Nina Kurnia")
        ' Each entry splits on "=" into three parts: the combo's control name, the prefix of its
        ' DropDown handler, and the value to select. For
        ' "obj_Department_id=obj_department_id=DEP1" the control is obj_Department_id, the handler
        ' is obj_department_id_DropDown and the value is DEP1. That is why the first two parts are
        ' kept separate although they mostly match.
        For Each combo In {"obj_Company_id=obj_Company_id=C01", "obj_Office_id=obj_Office_id=HO", "obj_Division_id=obj_Division_id=DIV1", "obj_Department_id=obj_department_id=DEP1"}
            Dim p As String() = combo.Split("="c)
            Enter(screen, p(0), Sub(c)
                                    ' The DropDown handler runs first, as a user opening the list
                                    ' would trigger it, and only then does SelectedValue pick the
                                    ' entry.
                                    Invoke(screen, p(1) & "_DropDown", c, EventArgs.Empty)
                                    CType(c, ComboBox).SelectedValue = p(2)
                                End Sub)
        Next
        SelectDetail(screen, "ftabDataDetil_Family")
        Click(screen, "tbtnRowAdd")
        Lines(screen, "DgvMstRecruitmentfamily").Single.Cells("Recruitmentfamily_name").Value = "Tono"
        ' Answer is called before the click whose dialog it replies to. The same order holds for
        ' every Save and Delete in these tests.
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The new id is found by the typed name and trimmed before it keys the family query.
        Dim id As String = CStr(Query("SELECT recruitment_id FROM master_recruitment WHERE recruitment_name = ?", "Nina Kurnia").Rows(0)(0)).Trim
        Assert.Equal("Tono", CStr(Query("SELECT recruitmentfamily_name FROM master_recruitmentfamily WHERE recruitment_id = ?", id).Rows(0)(0)))
        screen.Close()
    End Sub

    ''' <summary>
    ''' R00003 must start with no work lines. The first count expects only the added line and the
    ''' second expects none.
    ''' </summary>
    <Fact>
    Public Sub LinesAreAddedAndDeletedBySave()
        Dim screen As Form = OpenApplicant("R00003")
        SelectDetail(screen, "ftabDataDetil_WorkExp")
        Click(screen, "tbtnRowAdd")
        Lines(screen, "DgvMstRecruitmentworkexp").Single.Cells("Recruitmentworkexp_company").Value = "CV Jaya"
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(1, Count("SELECT count(*) FROM master_recruitmentworkexp WHERE recruitment_id = ?", "R00003"))
        screen.Close()
        screen = OpenApplicant("R00003")
        SelectDetail(screen, "ftabDataDetil_WorkExp")
        ' The line is matched through the cell at position 2, not by column name, so column 2 must
        ' be the company column for "CV Jaya" to be found. Making that cell current picks the line
        ' tbtnRowDel removes.
        Grid(screen, "DgvMstRecruitmentworkexp").CurrentCell = Lines(screen, "DgvMstRecruitmentworkexp").First(Function(r) CStr(r.Cells(2).Value) = "CV Jaya").Cells(2)
        Click(screen, "tbtnRowDel")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(0, Count("SELECT count(*) FROM master_recruitmentworkexp WHERE recruitment_id = ?", "R00003"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub TwoLinesAddedToASavedApplicantAreBothSaved()
        Dim screen As Form = OpenApplicant("R00005")
        SelectDetail(screen, "ftabDataDetil_WorkExp")
        For Each company In {"CV Satu", "CV Dua"}
            Click(screen, "tbtnRowAdd")
            ' Last is used, not Single, because on the second pass the grid already holds the
            ' first added line.
            Lines(screen, "DgvMstRecruitmentworkexp").Last.Cells("Recruitmentworkexp_company").Value = company
        Next
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal(2, Count("SELECT count(*) FROM master_recruitmentworkexp WHERE recruitment_id = ? AND recruitmentworkexp_company IN ('CV Satu', 'CV Dua')", "R00005"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub TypedLineIdsAreLeftOutOfTheNumbering()
        ' There are two rounds. The first adds a line typed "A1" and a blank one; the second
        ' reopens R00006 and adds one blank line. The expected "10 20 A1" shows the blanks
        ' numbered 10 and then 20 across two saves, while "A1" is kept and does not shift the
        ' numbering. ORDER BY 1 sorts the digits before the letter. R00006 must start with no work
        ' lines.
        For Each ids In {({"A1", ""}), ({""})}
            Dim screen As Form = OpenApplicant("R00006")
            SelectDetail(screen, "ftabDataDetil_WorkExp")
            For Each id In ids
                Click(screen, "tbtnRowAdd")
                Lines(screen, "DgvMstRecruitmentworkexp").Last.Cells("Recruitmentworkexp_id").Value = id
            Next
            Answer()
            Click(screen, "tbtnSave")
            screen.Close()
        Next
        Assert.Equal("10 20 A1", String.Join(" ", Query("SELECT recruitmentworkexp_id FROM master_recruitmentworkexp WHERE recruitment_id = ? ORDER BY 1", "R00006").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
    End Sub

    <Fact>
    Public Sub EditedHeaderIsSaved()
        Dim screen As Form = OpenApplicant("R00004")
        Enter(screen, "obj_Recruitment_name", Sub(c) c.Text = "Dewi A.")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal(1, Count("SELECT count(*) FROM master_recruitment WHERE recruitment_id = 'R00004' AND recruitment_name = ?", "Dewi A."))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NavigatorMovesBetweenApplicants()
        Dim screen As Form = OpenApplicant("R00001")
        ' names holds the list order at the moment the record opens. R00001 is expected in row 0,
        ' so Next shows row 1, Last shows the final row, and Prev from there shows the row before
        ' it.
        Dim names = Grid(screen).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Recruitment_name").Value)).ToList
        Click(screen, "tbtnNext")
        Assert.Equal(names(1), Text(screen, "obj_Recruitment_name"))
        Click(screen, "tbtnLast")
        Assert.Equal(names.Last, Text(screen, "obj_Recruitment_name"))
        Click(screen, "tbtnPrev")
        Assert.Equal(names(names.Count - 2), Text(screen, "obj_Recruitment_name"))
        Click(screen, "tbtnFirst")
        Assert.Equal(names(0), Text(screen, "obj_Recruitment_name"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub RacePickerSetsIdAndName()
        Dim screen As Form = OpenApplicant("R00002")
        ' A Windows Forms Timer raises Tick on the UI thread, including while a modal dialog runs
        ' its message loop. This lets it work the picker that btn_race_Click opens. It checks
        ' every 100 ms until that dialog is visible.
        Dim picker As New Timer With {.Interval = 100}
        AddHandler picker.Tick, Sub()
                                    Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "dlgSelect_Race" AndAlso f.Visible)
                                    If dlg Is Nothing Then Return
                                    ' Stopping first keeps later ticks from working the same
                                    ' dialog again.
                                    picker.Stop()
                                    CType(Member(dlg, "btn_Load"), Button).PerformClick()
                                    Dim rows As DataGridView = CType(Member(dlg, "DgvRace"), DataGridView)
                                    ' btn_Load fills the dialog's grid. The row whose trimmed
                                    ' race_id is "2" is found, and its check cell is ticked before
                                    ' OK is clicked.
                                    rows.Rows(rows.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("race_id").Value).Trim = "2").Index).Cells("check").Value = True
                                    CType(Member(dlg, "OK_Button"), Button).PerformClick()
                                End Sub
        picker.Start()
        Invoke(screen, "btn_race_Click", Nothing, EventArgs.Empty)
        Assert.Equal("2", Text(screen, "obj_Race_id").Trim)
        Assert.Equal("Kristen", Text(screen, "obj_race_name"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub SaveIsRefusedWithoutANameOrACompany()
        Dim screen As Form = Open("uiMstRecruitment")
        Click(screen, "tbtnNew")
        ' The first Save, on an empty new record, should raise the name message. The second, with
        ' a name typed and the company list opened but nothing chosen, should raise the company
        ' message. Messages must hold exactly those two in that order, and no row may be stored.
        Answer()
        Click(screen, "tbtnSave")
        Enter(screen, "obj_Recruitment_name", Sub(c) c.Text = "Oki Setiawan")
        Enter(screen, "obj_Company_id", Sub(c) Invoke(screen, "obj_Company_id_DropDown", c, EventArgs.Empty))
        Click(screen, "tbtnSave")
        Assert.Equal({"Recruitment Name Can't be Empty!!!", "Please Select Company!!!"}, Messages)
        Assert.Equal(0, Count("SELECT count(*) FROM master_recruitment WHERE recruitment_name = ?", "Oki Setiawan"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheApplicantOnlyWhenConfirmed()
        Dim screen As Form = OpenList()
        ' Row 8 is the ninth applicant of the first page. Its id is read from the data tab so both
        ' counts test that same record.
        OpenRecord(screen, 8)
        Dim id As String = Text(screen, "obj_Recruitment_id").Trim
        ' After No the record must still exist. Only the Yes that follows may delete it.
        Answer(DialogResult.No)
        Click(screen, "tbtnDel")
        Assert.Equal(1, Count("SELECT count(*) FROM master_recruitment WHERE recruitment_id = ?", id))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Count("SELECT count(*) FROM master_recruitment WHERE recruitment_id = ?", id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PlaceOfBirthPickerSetsIdAndName()
        Dim screen As Form = OpenList()
        OpenRecord(screen, 1)
        ' Same timer pattern as the race picker, here for the place-of-birth dialog and the row
        ' whose trimmed id is "SBY".
        Dim picker As New Timer With {.Interval = 100}
        AddHandler picker.Tick, Sub()
                                    Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "dlgSelect_PlaceofBirth" AndAlso f.Visible)
                                    If dlg Is Nothing Then Return
                                    picker.Stop()
                                    CType(Member(dlg, "btn_Load"), Button).PerformClick()
                                    Dim rows As DataGridView = CType(Member(dlg, "DgvPlaceofBirth"), DataGridView)
                                    rows.Rows(rows.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("placeofbirth_id").Value).Trim = "SBY").Index).Cells("check").Value = True
                                    CType(Member(dlg, "OK_Button"), Button).PerformClick()
                                End Sub
        picker.Start()
        Invoke(screen, "btn_placeofbirth_Click", Nothing, EventArgs.Empty)
        Assert.Equal("SBY", Text(screen, "obj_Recruitment_placeofbirthid").Trim)
        Assert.Equal("Surabaya", Text(screen, "obj_Recruitment_placeofbirthname"))
        screen.Close()
    End Sub
End Class
