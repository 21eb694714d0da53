Imports Xunit

''' <summary>018_ZALTEBEX: uiTrnpkwt, PKWT contracts with 036's employee picker.</summary>
Public Class ZALTEBEX
    ''' <summary>
    ''' Fetches a grid by name through Member, which looks for a property and then a field, up the
    ''' type chain, ignoring case.
    ''' </summary>
    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>
    ''' Opens the contract screen and loads its list, so tests can find contracts in the list grid.
    ''' </summary>
    Private Shared Function OpenList() As Form
        Dim screen As Form = Open("uiTrnpkwt")
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    ''' <summary>Opens the listed contract id on the data tab, as a double-click does.</summary>
    Private Shared Sub OpenContract(ByVal screen As Form, ByVal id As String)
        ' The row is found by its id cell; First throws if the contract is not on the loaded page,
        ' so the test fails there.
        Dim dgv As DataGridView = Grid(screen, "DgvTrnpkwt")
        Dim i As Integer = (From r As DataGridViewRow In dgv.Rows Where CStr(r.Cells("pkwt_id").Value) = id).First.Index
        ' The current cell is set to the same row and column as the event args, so the handler
        ' sees a consistent selection.
        dgv.CurrentCell = dgv.Item(1, i)
        ' The double-click handler is called through Invoke with the grid as sender; DoEvents then
        ' runs the messages the opening posted.
        Invoke(screen, "DgvTrnpkwt_CellDoubleClick", dgv, New DataGridViewCellEventArgs(1, i))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Holds an exception thrown inside an OnForm action, which runs in a timer tick outside the
    ''' test's own call, so the test can rethrow it after the click.
    ''' </summary>
    Private Shared Failure As Exception

    ''' <summary>Runs action on the next visible form of that name (a dialog the screen opens).</summary>
    Private Shared Sub OnForm(ByVal match As Func(Of Form, Boolean), ByVal action As Action(Of Form))
        ' A 100 ms timer polls the open forms, so the action runs while the click that opens the
        ' dialog is still in progress.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Only visible forms are matched, so a hidden form is never acted
                               ' on.
                               Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso match(x))
                               If f Is Nothing Then Return
                               ' The timer is stopped before the action runs, so each OnForm call
                               ' acts on one form only, even if the action pumps messages.
                               t.Stop()
                               Try
                                   action(f)
                               Catch ex As Exception
                                   Failure = ex
                                   ' On failure the dialog is closed so the click that opened it
                                   ' can return and the test can rethrow Failure.
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
    End Sub

    Private Shared Function Lines(ByVal id As String) As DataTable
        ' Lines are ordered by line number so counts and single-line reads match the screen's
        ' detail grid.
        Return Query("SELECT * FROM trn_pkwtdetail WHERE pkwt_id = ? ORDER BY pkwtdetail_line", id)
    End Function

    <Fact>
    Public Sub ListSearchesByNikAndDepartment()
        Dim screen As Form = Open("uiTrnpkwt")
        ' The query button is clicked before the search fields are set; NIK text and department
        ' together are expected to list PKWT00002 but not PKWT00001.
        Click(screen, "tbtnQuery")
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "NIK"
        CType(Member(screen, "txtSearch"), TextBox).Text = "2018.002"
        CType(Member(screen, "chkDepartment"), CheckBox).Checked = True
        CType(Member(screen, "cboDepartment"), ComboBox).SelectedValue = "DEP2"
        Click(screen, "tbtnLoad")
        Dim ids = (From r As DataGridViewRow In Grid(screen, "DgvTrnpkwt").Rows Select CStr(r.Cells("pkwt_id").Value)).ToList
        Assert.Contains("PKWT00002", ids)
        Assert.DoesNotContain("PKWT00001", ids)
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewContractTakesTheDepartmentsPickedEmployees()
        Dim screen As Form = OpenList()
        Click(screen, "tbtnNew")
        ' Enter focuses the combo, so moving on to the description validates the department
        ' choice, which the picker is expected to show as its filter.
        Enter(screen, "obj_pkwt_dept", Sub(c) CType(c, ComboBox).SelectedValue = "DEP2")
        Enter(screen, "obj_pkwt_descr", Sub(c) c.Text = "Kontrak baru")
        ' The picker action is armed before Row Add opens the dialog; inside, the department box
        ' must hold DEP2 and E0001 must be absent from the loaded list.
        OnForm(Function(f) f.Name = "dlgSelect_Employee",
               Sub(dlg)
                   Assert.Equal("DEP2", CType(Member(dlg, "txtdept_id"), TextBox).Text)
                   Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                   Dim dgv As DataGridView = CType(Member(dlg, "DgvEmployee"), DataGridView)
                   Assert.True(dgv.Rows.Cast(Of DataGridViewRow).All(Function(r) CStr(r.Cells("employee_id").Value) <> "E0001"))
                   ' The employee row is found by its trimmed personal id; clicking it and then OK
                   ' hands the pick back to the screen.
                   Dim i As Integer = (From r As DataGridViewRow In dgv.Rows Where CStr(r.Cells("employee_personalid").Value).Trim = "2018.002").First.Index
                   Invoke(dlg, "DgvEmployee_CellClick", dgv, New DataGridViewCellEventArgs(1, i))
                   Invoke(dlg, "OK_Button_Click", Member(dlg, "OK_Button"), EventArgs.Empty)
               End Sub)
        Click(screen, "tbtnRowAdd")
        ' An assertion that failed inside the dialog was stored by OnForm and is rethrown here, on
        ' the test's own stack.
        If Failure IsNot Nothing Then Throw Failure
        Assert.Equal(1, Grid(screen, "DgvTrnPkwtdetail").Rows.Count)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim id As String = CType(Member(screen, "obj_pkwt_id"), TextBox).Text
        Dim saved As DataRow = Query("SELECT * FROM trn_pkwt WHERE pkwt_id = ?", id).Rows(0)
        Assert.Equal("Kontrak baru", saved("pkwt_desc").ToString)
        Assert.Equal("DEP2", saved("department_id").ToString.Trim)
        Assert.Equal("admin", saved("pkwt_createby").ToString)
        Assert.Equal("2018.002", Lines(id).Rows.Cast(Of DataRow).Single()("employee_personalid").ToString.Trim)
        ' A second save with nothing changed is expected to show a different message than the
        ' first.
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("All changes has been saved", Messages.Single)
        screen.Close()
    End Sub

    <Fact>
    Public Sub MovingFromAnEditedContractSavesOnYes()
        Dim screen As Form = OpenList()
        OpenContract(screen, "PKWT00001")
        Assert.Equal("PKWT00001", CType(Member(screen, "obj_pkwt_id"), TextBox).Text)
        Assert.Equal(Lines("PKWT00001").Rows.Count, Grid(screen, "DgvTrnPkwtdetail").Rows.Count)
        Enter(screen, "obj_pkwt_descr", Sub(c) c.Text = "Kontrak diperpanjang")
        ' Yes answers the question shown when leaving the edited contract; Messages(1) is the
        ' second box, the save message that follows.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Equal("Data Saved", Messages(1))
        Dim saved As DataRow = Query("SELECT * FROM trn_pkwt WHERE pkwt_id = 'PKWT00001'").Rows(0)
        Assert.Equal("Kontrak diperpanjang", saved("pkwt_desc").ToString)
        Assert.Equal("admin", saved("pkwt_modifyby").ToString)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RemovedLineIsDeletedOnSave()
        Dim screen As Form = OpenList()
        OpenContract(screen, "PKWT00003")
        Dim dgv As DataGridView = Grid(screen, "DgvTrnPkwtdetail")
        ' Column 2 of the first line becomes current so Row Delete removes that line; zero lines
        ' after saving means the contract had just that one.
        dgv.CurrentCell = dgv.Item(2, 0)
        Click(screen, "tbtnRowDel")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Assert.Equal(0, Lines("PKWT00003").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheContractWithItsLines()
        ' A throwaway contract and one line are inserted straight into the database; RETURNING
        ' yields the generated id as a one-row table, which Query returns.
        Dim id As String = Query("INSERT INTO trn_pkwt (pkwt_desc, department_id) VALUES ('hapus', 'DEP1') RETURNING pkwt_id").Rows(0)(0).ToString
        Query("INSERT INTO trn_pkwtdetail (pkwt_id, pkwtdetail_line, employee_personalid) VALUES (?, 10, '2015.001') RETURNING pkwt_id", id)
        Dim screen As Form = Open("uiTrnpkwt")
        ' Page 1 with 100 rows per page is set before loading, so the new contract is on the
        ' loaded page for OpenContract to find.
        CType(Member(screen, "bnpage"), ToolStripItem).Text = "1"
        CType(Member(screen, "bnrow"), ToolStripItem).Text = "100"
        Click(screen, "tbtnLoad")
        OpenContract(screen, id)
        ' Delete is confirmed with Yes; both the contract and its line must be gone afterwards.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT * FROM trn_pkwt WHERE pkwt_id = ?", id).Rows.Count)
        Assert.Equal(0, Lines(id).Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub PreviewShowsTheSelectedContractsLinesAndNeedsASelection()
        Dim screen As Form = OpenList()
        Dim dgv As DataGridView = Grid(screen, "DgvTrnpkwt")
        ' With no row selected, the preview is expected to be refused with exactly one message.
        dgv.ClearSelection()
        Answer()
        Click(screen, "tbtnPrintPreview")
        Assert.Equal("Belum ada data yang dipilih", Messages.Single)
        dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("pkwt_id").Value) = "PKWT00002").Selected = True
        Dim shown As DataGridView = Nothing
        ' The report form is recognised by a direct child whose type name is ReportViewer; the
        ' action takes the grid on its first tab and closes the form so the click returns.
        OnForm(Function(f) f.Controls.Cast(Of Control).Any(Function(c) c.GetType.Name = "ReportViewer"),
               Sub(f)
                   shown = f.Controls(0).Controls.OfType(Of TabControl).Single.TabPages(0).Controls.OfType(Of DataGridView).Single
                   f.Close()
               End Sub)
        Click(screen, "tbtnPrintPreview")
        ' The shown rows are compared with the print view's rows for the same contract, and the
        ' first row's employee name with the test data.
        Assert.Equal(Query("SELECT * FROM pkwt_SelectPrint WHERE pkwt_id = 'PKWT00002'").Rows.Count, shown.Rows.Count)
        Assert.Equal("Siti Rahayu", CStr(shown.Rows(0).Cells("employee_name").Value))
        screen.Close()
    End Sub

    <Fact>
    Public Sub LinesNeedADepartmentFirst()
        Dim screen As Form = OpenList()
        Click(screen, "tbtnNew")
        Answer()
        ' Row Add on a new contract without a department shows one message and adds no line; the
        ' grid's placeholder new row is left out of the count.
        Click(screen, "tbtnRowAdd")
        Assert.Equal("Department Must be enter !!", Messages.Single)
        Assert.Equal(0, Grid(screen, "DgvTrnPkwtdetail").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ListPagesAndOpensTheCurrentRowOnTheDataTab()
        ' Runs the shared list-paging check with this screen's table, id column, list grid and id
        ' box.
        RENROVEX.ListPagesAndOpensTheCurrentRow("uiTrnpkwt", "trn_pkwt", "pkwt_id", "DgvTrnpkwt", "obj_pkwt_id")
    End Sub

    <Fact>
    Public Sub EmployeePickerFiltersByName()
        Dim screen As Form = OpenList()
        Click(screen, "tbtnNew")
        Enter(screen, "obj_pkwt_dept", Sub(c) CType(c, ComboBox).SelectedValue = "DEP2")
        Dim names As List(Of String) = Nothing
        OnForm(Function(f) f.Name = "dlgSelect_Employee",
               Sub(dlg)
                   ' The name filter is set before loading, so the grid lists only matching
                   ' employees; the dialog is then closed without OK.
                   CType(Member(dlg, "chkName"), CheckBox).Checked = True
                   CType(Member(dlg, "txtEmloyeeName"), TextBox).Text = "Sari"
                   Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                   names = (From r As DataGridViewRow In CType(Member(dlg, "DgvEmployee"), DataGridView).Rows Select CStr(r.Cells("employee_name").Value)).ToList
                   dlg.Close()
               End Sub)
        ' Row Add opens the picker; names is read only after the dialog has closed.
        Click(screen, "tbtnRowAdd")
        If Failure IsNot Nothing Then Throw Failure
        Assert.Equal({"Kartika Sari"}, names)
        screen.Close()
    End Sub
End Class
