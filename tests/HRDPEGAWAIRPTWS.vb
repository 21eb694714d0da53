Imports Xunit

''' <summary>032_HRDPEGAWAIRPTWS: the employee reports (rows seeded in March 2024).</summary>
Public Class HRDPEGAWAIRPTWS
    ''' <summary>Sets each named control's SelectedValue (ComboBox), Value (DateTimePicker) or Text, clicks Load;
    ''' the names of the rows the viewer was given.</summary>
    Private Shared Function Load(ByVal screen As Form, ParamArray inputs() As Object) As List(Of String)
        ' Inputs are read as name/value pairs, so the array must hold an even count. Only the
        ' named controls change, and every other control keeps what an earlier Load set.
        For i As Integer = 0 To inputs.Length - 1 Step 2
            Dim c As Object = Member(screen, CStr(inputs(i)))
            ' The order of the checks matters. A ComboBox with a DataSource is matched on its
            ' value member through SelectedValue. An unbound one takes SelectedItem only when its
            ' Items hold the value. Anything else, including an unbound combo without that item,
            ' falls through to Text.
            If TypeOf c Is DateTimePicker Then
                ' c is Object, so Value, Checked, SelectedValue and Text are bound late, when the
                ' code runs.
                c.Value = inputs(i + 1)
            ElseIf TypeOf c Is CheckBox Then
                c.Checked = inputs(i + 1)
            ElseIf TypeOf c Is ComboBox AndAlso c.DataSource IsNot Nothing Then
                c.SelectedValue = inputs(i + 1)
            ElseIf TypeOf c Is ComboBox AndAlso c.Items.Contains(inputs(i + 1)) Then
                c.SelectedItem = inputs(i + 1)
            Else
                c.Text = inputs(i + 1)
            End If
        Next
        Click(screen, "tbtnLoad")
        ' The viewer's first data source holds this run's rows. They are kept in the shared Rows
        ' field so tests can read other columns of the same run.
        Rows = CType(Member(screen, "ReportViewer1").LocalReport.DataSources(0).Value, ArrayList)
        ' Names are read by reflection. The ?. gives Nothing for a row type without employee_name
        ' instead of throwing. The list keeps Rows' order, so an index into it is also an index
        ' into Rows.
        Return (From r In Rows.Cast(Of Object)() Select CStr(r.GetType.GetProperty("employee_name")?.GetValue(r))).ToList()
    End Function
    ''' <summary>
    ''' Each Load replaces this field, so tests read it straight after the Load whose rows they
    ''' check.
    ''' </summary>
    Private Shared Rows As ArrayList

    <Fact>
    Public Sub CompleteLoadsTheMonthsStaffByDepartmentOrCategory()
        Dim screen As Form = Open("uiRptEmployeeComplete")
        Assert.DoesNotContain("Rina Wulandari", Load(screen, "obj_bulan", "2", "obj_tahun", "2024"))
        ' Only the month changes here. The year 2024 set by the previous Load stays on the screen.
        Dim all As List(Of String) = Load(screen, "obj_bulan", "3")
        Assert.Contains("Rina Wulandari", all)
        Assert.DoesNotContain("Bambang Prakoso", all)
        Dim dep2 As List(Of String) = Load(screen, "obj_department", "DEP2")
        Assert.DoesNotContain("Rina Wulandari", dep2)
        ' This works because dep2 was built in Rows' order, so IndexOf gives the matching row.
        Assert.True(CBool(Rows(dep2.IndexOf("Yusuf Hamdani")).jamsostekflag))
        ' Department "0" clears the DEP2 choice, so only the unit UNT2 narrows the March rows.
        Assert.Contains("Yusuf Hamdani", Load(screen, "obj_department", "0", "obj_unit", "UNT2"))
        Assert.Contains("Rina Wulandari", Load(screen, "obj_department", "0", "chk_category", True, "obj_category", "Posisi", "txt_category", "Staff"))
        ' Every row's position_name must start with "Staff", so the typed category text is
        ' expected to match as a prefix.
        Assert.All(Rows.Cast(Of Object)(), Sub(r) Assert.StartsWith("Staff", CStr(r.position_name)))
        ' The category checkbox stays ticked from the previous Load. Only the category and its
        ' text change, and exactly one employee is expected.
        Assert.Equal({"Yusuf Hamdani"}, Load(screen, "obj_category", "NIK", "txt_category", "2020.032"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ContractAndMutationLoadTheMonthsRowsOfTheChosenTypeOrDepartment()
        Dim screen As Form = Open("uiRptEmployeeContract")
        ' This screen names its month and year controls obj_Month and obj_Year, not obj_bulan and
        ' obj_tahun.
        Assert.Equal({"Yusuf Hamdani"}, Load(screen, "obj_Month", "3", "obj_Year", "2024", "obj_employeedetail", "TD2"))
        Assert.Equal("PKWT/032/2023", CStr(Rows(0).employeecontract_no))
        ' Month and year carry over, so only the detail type differs from the previous Load.
        Assert.Empty(Load(screen, "obj_employeedetail", "TD1"))
        screen.Close()
        screen = Open("uiRptEmployeeMutation")
        Assert.Equal({"Yusuf Hamdani"}, Load(screen, "obj_bulan", "3", "obj_tahun", "2024", "obj_Department", "DEP2"))
        Assert.Equal("Akuntansi", CStr(Rows(0).department_name))
        Assert.Empty(Load(screen, "obj_Department", "DEP1"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub GenderAndPegawaiLoadEveryEmployee()
        Dim screen As Form = Open("uiRptGenderByDept")
        Load(screen)
        ' Single fails unless exactly one Finance row comes back.
        Dim finance = Rows.Cast(Of Object)().Single(Function(r) CStr(r.division) = "Finance")
        ' The PostgreSQL FILTER clauses count males and females in one pass. coalesce treats a
        ' NULL deleted flag as not deleted.
        Dim q As DataTable = Query("SELECT count(*) FILTER (WHERE employee_gender = 'Male') AS m, count(*) FILTER (WHERE employee_gender = 'Female') AS f FROM master_employee WHERE division_id = 'DIV2' AND NOT coalesce(employee_deleted, false)")
        Assert.Equal({CInt(q.Rows(0)("m")), CInt(q.Rows(0)("f"))}, {CInt(finance.male), CInt(finance.female)})
        screen.Close()
        screen = Open("uiRptPegawai")
        Assert.Contains("Bambang Prakoso", Load(screen))
        ' This count has no deleted filter, so the report is expected to list every employee row.
        Assert.Equal(CInt(Query("SELECT count(*) AS n FROM master_employee").Rows(0)("n")), Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub HiresLeaversAndTrainingsLoadTheChosenMonth()
        Dim march As New Date(2024, 3, 15)
        ' Each pair holds a program and the only name expected for March.
        For Each report In {({"uiRptPegawaiMasuk", "Rina Wulandari"}), ({"uiRptRekapPegawaiOut", "Yusuf Hamdani"}), ({"uiRptTraining", "Yusuf Hamdani"})}
            Dim screen As Form = Open(report(0))
            ' The same Date goes to both the month control and the year control.
            Assert.Equal({report(1)}, Load(screen, "obj_bulan", march, "obj_tahun", march))
            ' AddMonths(1) gives 15 April 2024. Only the month is set again, and the year stays as
            ' set above.
            Assert.Empty(Load(screen, "obj_bulan", march.AddMonths(1)))
            screen.Close()
        Next
    End Sub

    <Fact>
    Public Sub DeletedLoadsByChosenDivisionOrSearchedName()
        Dim screen As Form = Open("uiRptEmployeeDeleted")
        Assert.Equal({"Bambang Prakoso"}, Load(screen, "cboCompany", "C01", "cboOffice", "HO", "cboSearchDivision", "DIV2"))
        Assert.Equal("admin", CStr(Rows(0).deleted_by))
        ' Company and office carry over from the previous Load, so only the division moves to
        ' DIV1.
        Assert.Empty(Load(screen, "cboSearchDivision", "DIV1"))
        ' Office and division "0" widen the search while the category box is ticked.
        Assert.Equal({"Bambang Prakoso"}, Load(screen, "cboOffice", "0", "cboSearchDivision", "0", "chkCategories", True))
        Assert.Equal({"Bambang Prakoso"}, Load(screen, "cboCompany", "0", "cboOffice", "0", "cboSearchDivision", "0", "chkCategories", True, "cboCategories", "NAME", "txtSearch", "Prakoso"))
        ' The added department and unit form a combination that matches no deleted row.
        Assert.Empty(Load(screen, "cboCompany", "C01", "cboOffice", "HO", "cboSearchDivision", "DIV2", "obj_department", "DEP2", "obj_cabang_id", "UNT1"))
        screen.Close()
    End Sub
End Class
