Imports Xunit

''' <summary>002_RALNETRO: uiMstEmployeeabsen (attendance) and uiMstEmployeeinsentif (incentive) month rows.</summary>
Public Class RALNETRO
    ''' <summary>
    ''' Failure holds an exception thrown by a dialog action on the timer tick. ClickPicking and
    ''' Printed rethrow it after their click returns.
    ''' </summary>
    Private Shared Failure As Exception
    ''' <summary>
    ''' Pending holds the fits test and the action for the next matching dialog. It is Nothing when
    ''' no dialog is expected.
    ''' </summary>
    Private Shared Pending As Tuple(Of Func(Of Form, Boolean), Action(Of Form))

    Shared Sub New()
        ' After each test Pending is cleared, so an action that never found its form cannot run on
        ' a form of a later test.
        DropAfterEachTest(Sub() Pending = Nothing)
    End Sub
    ''' <summary>
    ''' The timer's Tick looks for the expected dialog while a click is shown modally. WithEvents
    ''' lets the Handles clause attach to each timer assigned to the field.
    ''' </summary>
    Private Shared WithEvents DialogTimer As Timer

    ''' <summary>Runs action on the next visible form that fits (taken before it runs: a list load pumps the timer).</summary>
    Private Shared Sub OnDialog(ByVal fits As Func(Of Form, Boolean), ByVal action As Action(Of Form))
        Failure = Nothing
        Pending = Tuple.Create(fits, action)
        ' Assigning to the WithEvents field attaches DialogTimer_Tick to the timer that
        ' OnThisThread returns.
        DialogTimer = OnThisThread(DialogTimer)
    End Sub

    Private Shared Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        ' Pending is copied to a local, so the action runs with the tuple that was current when
        ' the tick began.
        Dim p As Tuple(Of Func(Of Form, Boolean), Action(Of Form)) = Pending
        Dim f As Form = If(p Is Nothing, Nothing, Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso p.Item1(x)))
        ' When no visible form fits yet, the tick does nothing and the next tick tries again.
        If f Is Nothing Then Return
        ' Clearing Pending before the action means a tick raised while the action pumps messages
        ' finds nothing to run, so the action runs only once.
        Pending = Nothing
        Try
            p.Item2.Invoke(f)
        Catch ex As Exception
            ' The exception is kept and the form closed, so the modal click returns and the caller
            ' can rethrow on the test's own path.
            Failure = ex
            f.Close()
        End Try
    End Sub

    ''' <summary>Clicks a toolbar item while the next dlgSelect_Employee loads its list and picks the employee of that NIK.</summary>
    Friend Shared Sub ClickPicking(ByVal screen As Form, ByVal item As String, ByVal nik As String)
        OnDialog(Function(f) f.Name = "dlgSelect_Employee",
                 Sub(dlg)
                     Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                     Dim dgv As DataGridView = CType(Member(dlg, "DgvEmployee"), DataGridView)
                     ' The row is found by employee_personalid, the NIK, after Trim. First throws
                     ' if the loaded list lacks that NIK.
                     Dim i As Integer = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("employee_personalid").Value).Trim = nik).Index
                     ' The cell click on row i selects that employee before OK_Button_Click closes
                     ' the dialog.
                     Invoke(dlg, "DgvEmployee_CellClick", dgv, New DataGridViewCellEventArgs(1, i))
                     Invoke(dlg, "OK_Button_Click", Nothing, EventArgs.Empty)
                 End Sub)
        Click(screen, item)
        If Failure IsNot Nothing Then Throw Failure
    End Sub

    ''' <summary>Selects the listed employees with these ids, clicks Print; the table the preview's report viewer was given.</summary>
    Friend Shared Function Printed(ByVal screen As Form, ParamArray ids() As String) As DataTable
        For Each r As DataGridViewRow In Grid(screen, "DgvMstEmployee").Rows
            ' Every listed row is set, so after the loop exactly the rows whose trimmed
            ' employee_id is in ids are selected.
            r.Selected = ids.Contains(CStr(r.Cells("employee_id").Value).Trim)
        Next
        Dim shown As DataTable = Nothing
        ' viewer finds a direct child control whose type is named ReportViewer and returns it as
        ' Object, so the LocalReport access below is late bound.
        Dim viewer As Func(Of Form, Object) = Function(f) f.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.GetType.Name = "ReportViewer")
        OnDialog(Function(f) viewer(f) IsNot Nothing,
                 Sub(f)
                     ' The first data source of the local report is the table the test returns.
                     ' Closing the preview lets the Print click return.
                     shown = CType(viewer(f).LocalReport.DataSources(0).Value, DataTable)
                     f.Close()
                 End Sub)
        Click(screen, "tbtnPrint")
        ' shown stays Nothing if the preview never opened. A failure in the action is rethrown
        ' first.
        If Failure IsNot Nothing Then Throw Failure
        Return shown
    End Function

    Private Shared Function Shown(ByVal screen As Form) As String
        Return CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim
    End Function

    Private Shared Function IdAt(ByVal screen As Form, ByVal i As Integer) As String
        Return CStr(Grid(screen, "DgvMstEmployee").Rows(i).Cells("employee_id").Value).Trim
    End Function

    ''' <summary>
    ''' From the first listed employee open on the data tab: Next, Last, Prev, First open their rows;
    ''' after change, Next asks to save, Cancel stays and No moves on.
    ''' </summary>
    Friend Shared Sub Navigates(ByVal screen As Form, ByVal change As Action(Of Form))
        ' last is the index of the final listed employee. The Prev step expects the row before it,
        ' so the list needs at least two rows.
        Dim last As Integer = Grid(screen, "DgvMstEmployee").Rows.Count - 1
        Click(screen, "tbtnNext")
        Assert.Equal(IdAt(screen, 1), Shown(screen))
        Click(screen, "tbtnLast")
        Assert.Equal(IdAt(screen, last), Shown(screen))
        Click(screen, "tbtnPrev")
        Assert.Equal(IdAt(screen, last - 1), Shown(screen))
        Click(screen, "tbtnFirst")
        Assert.Equal(IdAt(screen, 0), Shown(screen))
        ' change leaves unsaved data on the current employee, which makes the next move ask first.
        change(screen)
        ' With Cancel the screen stays on employee 0 after its one "Data has been changed."
        ' message.
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.StartsWith("Data has been changed.", Messages.Single)
        Assert.Equal(IdAt(screen, 0), Shown(screen))
        ' With No the move goes on without saving, to employee 1.
        Answer(DialogResult.No)
        Click(screen, "tbtnNext")
        Assert.Equal(IdAt(screen, 1), Shown(screen))
        screen.Close()
    End Sub

    Private Shared Function OpenList(ByVal program As String) As Form
        Dim screen As Form = Open(program)
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>Opens employee row i on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenRecord(ByVal screen As Form, ByVal i As Integer)
        ' The current cell is set to row i before the double-click handler runs, as a real
        ' double-click would leave it.
        Grid(screen, "DgvMstEmployee").CurrentCell = Grid(screen, "DgvMstEmployee").Item(1, i)
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, i))
        ' DoEvents lets work queued while opening the record finish before the test reads the data
        ' tab.
        Application.DoEvents()
    End Sub

    ''' <summary>Adds a month row (Add Row) with these values and makes it the current row.</summary>
    Private Shared Sub AddMonth(ByVal screen As Form, ByVal table As String, ByVal tahun As String, ByVal bulan As String, ByVal column As String, ByVal value As Decimal)
        Click(screen, "tbtnRowAdd")
        Dim rows As DataTable = CType(Member(screen, table), DataTable)
        ' After Add Row, the binding's Current is the new row, so the values go into that row
        ' through its DataRowView.
        Dim row As DataRowView = CType(screen.BindingContext(rows).Current, DataRowView)
        row("tahun") = tahun
        row("bulan") = bulan
        row(column) = value
        ' EndCurrentEdit commits the pending edit into the DataTable before the save reads it.
        screen.BindingContext(rows).EndCurrentEdit()
        Dim dgv As DataGridView = Grid(screen, "DgvMstabsen")
        ' The grid row is taken from the table's last index, so the table rows are taken to appear
        ' in the grid in the same order with the new row last. The grid is always DgvMstabsen, for
        ' incentives too.
        dgv.CurrentCell = dgv.Rows(rows.Rows.Count - 1).Cells("tahun")
    End Sub

    <Fact>
    Public Sub AbsenListsEmployeesAndOpensOneWithItsMonths()
        Dim screen As Form = OpenList("uiMstEmployeeabsen")
        Dim employees As Integer = CInt(Query("SELECT count(*) AS n FROM master_employee").Rows(0)("n"))
        ' The list shows at most 20 employees. With fewer in master_employee, it shows them all.
        Assert.Equal(Math.Min(20, employees), Grid(screen, "DgvMstEmployee").Rows.Count)
        OpenRecord(screen, 0)
        Assert.Equal("Budi Santoso", CType(Member(screen, "obj_Employee_name"), TextBox).Text)
        Assert.Equal("Personalia", CType(Member(screen, "obj_Department_name"), TextBox).Text)
        Dim months As DataGridView = Grid(screen, "DgvMstabsen")
        ' The first month line of Budi Santoso holds 21 in hdr.
        Assert.Equal(21D, CDec(months.Rows(0).Cells("hdr").Value))
        screen.Close()
    End Sub

    <Fact>
    Public Sub AbsenMonthIsSavedForAnOpenPayrollMonth()
        Dim screen As Form = OpenList("uiMstEmployeeabsen")
        OpenRecord(screen, 0)
        AddMonth(screen, "tbl_MstAbsen", "2024", "2", "sakit", 2)
        Answer()
        Click(screen, "tbtnSave")
        ' Messages are joined with "|", so any extra message makes the comparison fail.
        Assert.Equal("Data Saved", String.Join("|", Messages))
        Dim saved As DataTable = Query("SELECT sakit, absen_createby FROM master_absen WHERE employee_personalid = ? AND tahun = '2024' AND bulan = '2'", "E0001")
        Assert.Equal(2D, CDec(saved.Rows(0)("sakit")))
        Assert.Equal("admin", saved.Rows(0)("absen_createby").ToString)
        Answer()
        Click(screen, "tbtnSave")
        ' A second save with nothing changed reports "All changes has been saved" instead of
        ' saving again.
        Assert.Equal("All changes has been saved", Messages.Single)
        ' An edit of the saved line stores the changed value and leaves the rest as stored.
        Dim rows As DataTable = CType(Member(screen, "tbl_MstAbsen"), DataTable)
        CType(screen.BindingContext(rows).Current, DataRowView)("sakit") = 3D
        screen.BindingContext(rows).EndCurrentEdit()
        Answer()
        Click(screen, "tbtnSave")
        saved = Query("SELECT sakit, izin, absen_createby FROM master_absen WHERE employee_personalid = ? AND tahun = '2024' AND bulan = '2'", "E0001")
        ' Read as invariant strings, the row must give sakit 3.00, izin 0.00 and the original
        ' createby "admin", so only the edited column changed.
        Assert.Equal({"3.00", "0.00", "admin"}, saved.Rows(0).ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
        screen.Close()
    End Sub

    <Fact>
    Public Sub AbsenSaveIsRefusedForPostedOrMissingPayroll()
        Dim screen As Form = OpenList("uiMstEmployeeabsen")
        OpenRecord(screen, 0)
        AddMonth(screen, "tbl_MstAbsen", "2024", "1", "sakit", 3)
        Answer()
        Click(screen, "tbtnSave")
        ' Month 1 of 2024 is already posted, so the save is refused with "Data sudah Posting".
        Assert.Equal("Data sudah Posting", Messages.Single.Trim)
        ' The same unsaved line is moved to month 5, which has no payroll. The save is then
        ' refused with "Data payroll tidak ada !!".
        With CType(Member(screen, "tbl_MstAbsen"), DataTable) : .Rows(.Rows.Count - 1)("bulan") = "5" : End With
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data payroll tidak ada !!", Messages.Single.Trim)
        ' Neither refused month may have reached master_absen with sakit 3.
        Assert.Equal(0, Query("SELECT * FROM master_absen WHERE tahun = '2024' AND bulan IN ('1', '5') AND sakit = 3").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub InsentifMonthIsSavedForTheOpenedEmployee()
        Dim screen As Form = OpenList("uiMstEmployeeinsentif")
        ' List row 1 is Siti Rahayu, whose month is saved under employee_id E0002.
        OpenRecord(screen, 1)
        Assert.Equal("Siti Rahayu", CType(Member(screen, "obj_Employee_name"), TextBox).Text)
        AddMonth(screen, "tbl_Insentif", "2024", "2", "insentif", 75000)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", String.Join("|", Messages))
        Assert.Equal(75000D, CDec(Query("SELECT insentif FROM master_insentif WHERE employee_id = ? AND tahun = '2024' AND bulan = '2'", "E0002").Rows(0)(0)))
        screen.Close()
    End Sub

    <Theory>
    <InlineData("uiMstEmployeeabsen", "tbl_MstAbsen", "2", "sakit", "SELECT sakit FROM master_absen WHERE employee_personalid = ? AND tahun = '2024' AND bulan = '2'")>
    <InlineData("uiMstEmployeeinsentif", "tbl_Insentif", "4", "insentif", "SELECT insentif FROM master_insentif WHERE employee_id = ? AND tahun = '2024' AND bulan = '4'")>
    Public Sub NewMonthOfAPickedEmployeeIsSaved(ByVal program As String, ByVal table As String, ByVal bulan As String, ByVal column As String, ByVal saved As String)
        Dim screen As Form = OpenList(program)
        ' NIK "2018.002" picks Siti Rahayu in the dialog. The saved query then finds her month
        ' under E0002.
        ClickPicking(screen, "tbtnNew", "2018.002")
        Assert.Equal("Siti Rahayu", CType(Member(screen, "obj_Employee_name"), TextBox).Text)
        AddMonth(screen, table, "2024", bulan, column, 4)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", String.Join("|", Messages))
        Assert.Equal(4D, CDec(Query(saved, "E0002").Rows(0)(0)))
        screen.Close()
    End Sub

    <Theory>
    <InlineData("uiMstEmployeeabsen", "tbl_MstAbsen", "sakit")>
    <InlineData("uiMstEmployeeinsentif", "tbl_Insentif", "insentif")>
    Public Sub FirstPrevNextLastOpenTheirEmployeeAndAskToSaveChanges(ByVal program As String, ByVal table As String, ByVal column As String)
        Dim screen As Form = OpenList(program)
        OpenRecord(screen, 0)
        ' The change adds a 2024/2 month line, which is what makes Next ask to save.
        Navigates(screen, Sub(s) AddMonth(s, table, "2024", "2", column, 1))
    End Sub

    <Theory>
    <InlineData("uiMstEmployeeabsen", "SELECT employee_personalid FROM master_absen WHERE employee_personalid IN (?, ?)")>
    <InlineData("uiMstEmployeeinsentif", "SELECT employee_id FROM master_insentif WHERE employee_id IN (?, ?)")>
    Public Sub PrintPreviewsTheMonthsOfTheSelectedEmployees(ByVal program As String, ByVal rows As String)
        Dim screen As Form = OpenList(program)
        Dim shown As DataTable = Printed(screen, "E0001", "E0002")
        ' The preview must hold as many rows as the two employees have in the database. Its first
        ' column carries the employee id.
        Assert.Equal(Query(rows, "E0001", "E0002").Rows.Count, shown.Rows.Count)
        Assert.Contains(shown.Rows.Cast(Of DataRow), Function(r) CStr(r(0)).Trim = "E0002")
        screen.Close()
    End Sub

    <Fact>
    Public Sub InsentifMonthOfAnEmployeePickedBeforeAnyLoadIsSavedOnce()
        Dim screen As Form = Open("uiMstEmployeeinsentif")
        ' No list is loaded before the pick, so the employee comes only from the dialog.
        ClickPicking(screen, "tbtnNew", "2018.002")
        AddMonth(screen, "tbl_Insentif", "2024", "6", "insentif", 6)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", String.Join("|", Messages))
        Assert.Equal("Siti Rahayu", CType(Member(screen, "obj_Employee_name"), TextBox).Text)
        Answer()
        Click(screen, "tbtnSave")
        ' The second save must also report "Data Saved" and still show the picked employee.
        Assert.Equal("Data Saved", String.Join("|", Messages))
        ' The DELETE returns one row per deleted record, so a count of 1 shows the two saves
        ' stored the month once. It also removes that row for later tests.
        Assert.Equal(1, Query("DELETE FROM master_insentif WHERE employee_id = ? AND tahun = '2024' AND bulan = '6' AND insentif = 6 RETURNING 1", "E0002").Rows.Count)
        screen.Close()
    End Sub
End Class
