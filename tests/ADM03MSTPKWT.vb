Imports Xunit

''' <summary>006_ADM03MSTPKWT: the twenty master screens of one template, driven through uiMstUmr.</summary>
Public Class ADM03MSTPKWT
    Private Shared Function Grid(ByVal screen As Form) As DataGridView
        Return CType(Member(screen, "DgvMstUmr"), DataGridView)
    End Function

    Private Shared Function Umr(ByVal city As String) As DataTable
        Return Query("SELECT * FROM master_umr WHERE umr_city = ?", city)
    End Function

    <Fact>
    Public Sub UmrIsListedSavedOpenedAndDeleted()
        Dim screen As Form = Open("uiMstUmr")
        Click(screen, "tbtnLoad")
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM master_umr").Rows(0)("n")), Grid(screen).Rows.Count)
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Umr_city", Sub(c) c.Text = "Bogor")
        Enter(screen, "obj_umr_year", Sub(c) c.Text = "2026")
        Enter(screen, "obj_Umr_amount", Sub(c) c.Text = "4800000")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal("2026", Umr("Bogor").Rows(0)("umr_year").ToString)
        Assert.Equal("admin", Umr("Bogor").Rows(0)("createby").ToString)
        screen.Close()

        screen = Open("uiMstUmr")
        Click(screen, "tbtnLoad")
        Dim i As Integer = (From r As DataGridViewRow In Grid(screen).Rows Where r.Cells("umr_city").Value.ToString = "Bogor").Single.Index
        Grid(screen).CurrentCell = Grid(screen).Item(1, i)
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 1
        Application.DoEvents()
        Assert.Equal("Bogor", CType(Member(screen, "obj_Umr_city"), Control).Text)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Umr("Bogor").Rows.Count)
        screen.Close()
    End Sub
    <Theory>
    <InlineData("uiMstArea", "DgvMstArea", "master_area")>
    <InlineData("uiMstDivision", "DgvMstDivision", "master_division")>
    <InlineData("uiMstGrade", "DgvMstGrade", "master_grade")>
    <InlineData("uiMstShift", "DgvMstShift", "master_shift")>
    <InlineData("uiMstPkwt", "DgvMstPkwt", "master_employeepkwt")>
    Public Sub ListShowsTheMasterRows(ByVal program As String, ByVal grid As String, ByVal table As String)
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM " & table).Rows(0)("n")), CType(Member(screen, grid), DataGridView).Rows.Count)
        screen.Close()
    End Sub
    ' Leaving a changed new record and answering Yes writes it through the screen's OleDb procedures.
    <Theory>
    <InlineData("uiMstArea", "obj_Area_name", "master_area", "area_name")>
    <InlineData("uiMstDepartment", "obj_Department_name", "master_department", "department_name")>
    <InlineData("uiMstDivision", "obj_Division_name", "master_division", "division_name")>
    <InlineData("uiMstEmployeetype", "obj_Employeetype_name", "master_employeetype", "employeetype_name")>
    <InlineData("uiMstGrade", "obj_Grade_name", "master_grade", "grade_name")>
    <InlineData("uiMstLocation", "obj_Location_name", "master_location", "location_name")>
    <InlineData("uiMstOvertime", "obj_Overtime_name", "master_overtime", "overtime_name")>
    <InlineData("uiMstPkp", "obj_Pkp_name", "master_pkp", "pkp_name")>
    <InlineData("uiMstPlaceofbirth", "obj_Placeofbirth_name", "master_placeofbirth", "placeofbirth_name")>
    <InlineData("uiMstPtkp", "obj_Ptkp_name", "master_ptkp", "ptkp_name")>
    <InlineData("uiMstRace", "obj_Race_name", "master_race", "race_name")>
    <InlineData("uiMstShift", "obj_Shift_Name", "master_shift", "shift_name")>
    <InlineData("uiMstThr", "obj_Thr_religion", "master_thr", "thr_religion")>
    <InlineData("uiMstUmr", "obj_Umr_city", "master_umr", "umr_city")>
    Public Sub MoveAwayYesSavesTheRecord(ByVal program As String, ByVal field As String, ByVal table As String, ByVal column As String)
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        Click(screen, "tbtnNew")
        Click(screen, "tbtnNew")
        Enter(screen, field, Sub(c) c.Text = "Moved " & program)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNew")
        Assert.Contains("Data Saved", Messages)
        Assert.Equal(1, Query("SELECT * FROM " & table & " WHERE " & column & " = ?", "Moved " & program).Rows.Count)
        screen.Close()
    End Sub
End Class
