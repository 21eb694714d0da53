Imports Xunit

''' <summary>021_EMP01HRINFO: uiMstEmployee, the employee master, with 015's place-of-birth and race pickers.</summary>
Public Class EMP01HRINFO
    ''' <summary>
    ''' A Windows Forms timer ticks through the thread's message loop, so it still fires while a
    ''' modal dialog's ShowDialog holds up the test's call, and its Tick handler runs the queued
    ''' actions against that dialog. Because the field is WithEvents, the Handles clause follows
    ''' whichever timer is stored in it.
    ''' </summary>
    Private Shared WithEvents DialogTimer As Timer
    ''' <summary>
    ''' The actions are taken first in, first out, so they must be queued in the order the dialogs
    ''' will appear. The queue is shared by every test in the class.
    ''' </summary>
    Private Shared DialogActions As New Queue(Of Action(Of Form))

    Shared Sub New()
        ' The clearing is handed to DropAfterEachTest so that actions a test queued for a dialog
        ' that never opened cannot drive a later test's dialog.
        DropAfterEachTest(Sub() DialogActions.Clear())
    End Sub

    ''' <summary>The next dialogs shown (pickers or the print preview) are driven by these actions.</summary>
    Private Shared Sub OnDialogs(ParamArray actions() As Action(Of Form))
        ' Every action is queued before the timer is set up, so the first tick already sees the
        ' whole sequence.
        For Each a In actions : DialogActions.Enqueue(a) : Next
        ' The previous timer is passed to OnThisThread and its result is stored back in the field,
        ' which rewires the Tick handler to that result.
        DialogTimer = OnThisThread(DialogTimer)
    End Sub

    Private Shared Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        ' OpenForms is copied with ToList because an action may close a form, and that would
        ' change the collection while it is being enumerated.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            ' Only visible modal forms qualify, and message boxes (form type MessageBoxForm) are
            ' skipped, so the actions reach only the pickers and the print preview. Each matching
            ' form takes one action per tick. Once the queue is empty, the forms are left alone.
            If f.Modal AndAlso f.Visible AndAlso f.GetType.Name <> "MessageBoxForm" AndAlso DialogActions.Count > 0 Then DialogActions.Dequeue()(f)
        Next
    End Sub

    Private Shared Function Grid(ByVal screen As Form, Optional ByVal name As String = "DgvMstEmployee") As DataGridView
        ' CType throws InvalidCastException if the named member is not a grid. Without a name, the
        ' main employee list is used.
        Return CType(Member(screen, name), DataGridView)
    End Function

    Private Shared Function Text(ByVal screen As Form, ByVal name As String) As String
        ' Works for any control member, including text boxes and labels.
        Return CType(Member(screen, name), Control).Text
    End Function

    Private Shared Function RowOf(ByVal screen As Form, ByVal id As String) As Integer
        ' Cell values are trimmed before comparing, so stored ids with trailing padding still
        ' match. First throws if no row on the loaded page holds the id, and the test fails there.
        Return (From r As DataGridViewRow In Grid(screen).Rows Where CStr(r.Cells("employee_id").Value).Trim = id).First.Index
    End Function

    ''' <summary>Loads the list (only the employee when searched by id) and opens the employee on the data tab, as a double-click does.</summary>
    Private Shared Function OpenEmployee(ByVal id As String, Optional ByVal search As Boolean = False) As Form
        ' With search set, the list is filtered by ID before loading. This matters for an employee
        ' that would not be on the first page, which holds 10 rows (see ListPagesAndSearches).
        Dim screen As Form = Open("uiMstEmployee")
        If search Then
            CType(Member(screen, "chkCategories"), CheckBox).Checked = True
            CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "ID"
            CType(Member(screen, "txtSearch"), TextBox).Text = id
        End If
        Click(screen, "tbtnLoad")
        Dim i As Integer = RowOf(screen, id)
        ' The current cell is moved to the target row before the handler runs. That way anything
        ' the handler reads from the current row agrees with the row index in the event arguments.
        Grid(screen).CurrentCell = Grid(screen).Item(1, i)
        ' Calling the handler by name with column 1 and row i stands in for a mouse double-click
        ' on that cell.
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", Grid(screen), New DataGridViewCellEventArgs(1, i))
        ' DoEvents processes the messages the handler queued before the caller starts asserting on
        ' the opened record.
        Application.DoEvents()
        Return screen
    End Function

    <Fact>
    Public Sub ListPagesAndSearches()
        ' The total is counted before loading so the page count can be checked. With "/" the
        ' division is floating point, so 23 employees give Ceiling(2.3) = 3 and the label must
        ' read "3".
        Dim total As Integer = CInt(Query("SELECT count(*) AS n FROM master_employee").Rows(0)("n"))
        Dim screen As Form = Open("uiMstEmployee")
        Click(screen, "tbtnLoad")
        ' The first page holds exactly 10 rows, so this needs at least 10 employees in the table.
        Assert.Equal(10, Grid(screen).Rows.Count)
        Assert.Equal(CStr(Math.Ceiling(total / 10)), CType(Member(screen, "bntotalPages"), ToolStripItem).Text)
        Click(screen, "tbtnQuery")
        CType(Member(screen, "chkCategories"), CheckBox).Checked = True
        CType(Member(screen, "cboCategories"), ComboBox).SelectedItem = "NAME"
        CType(Member(screen, "txtSearch"), TextBox).Text = "Lestari"
        Click(screen, "tbtnLoad")
        ' Single fails unless the name search returns exactly one row.
        Assert.Equal("E0011", CStr(Grid(screen).Rows.Cast(Of DataGridViewRow).Single.Cells("employee_id").Value).Trim)
        ' The category search is unchecked so that only the advanced condition, a SQL fragment,
        ' filters the next load.
        CType(Member(screen, "chkCategories"), CheckBox).Checked = False
        CType(Member(screen, "chkAdvSearch"), CheckBox).Checked = True
        CType(Member(screen, "txtAdvSearch"), TextBox).Text = "office_id = 'JKT'"
        Click(screen, "tbtnLoad")
        Assert.All(Grid(screen).Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("JKT", CStr(r.Cells("office_id").Value).Trim))
        ' The link handler is invoked with Nothing for both sender and arguments, so it must not
        ' read them.
        Invoke(screen, "lnkClear_LinkClicked", Nothing, Nothing)
        Assert.Equal("", Text(screen, "txtAdvSearch"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub OpenShowsTheRecordAndItsLines()
        Dim screen As Form = OpenEmployee("E0001")
        ' Index 1 is the data tab the double-click switches to. Index 0 is the list, which
        ' PhotoUploadedAfterTheSaveIsServedToThePrint returns to.
        Assert.Equal(1, CType(Member(screen, "ftabMain"), TabControl).SelectedIndex)
        Assert.Equal("Budi Santoso", Text(screen, "obj_Employee_name"))
        ' The place of birth and race names shown are resolved from the ids stored on the
        ' employee.
        Assert.Equal("Jakarta", Text(screen, "obj_Employee_placeofbirthname"))
        Assert.Equal("Islam", Text(screen, "obj_race_name"))
        ' Each detail grid shows this employee's lines, and row 0 is checked in each.
        Assert.Equal("Universitas Indonesia", CStr(Grid(screen, "DgvMstEmployeeeducation").Rows(0).Cells("employeeeducation_name").Value))
        Assert.Equal("Ani Santoso", CStr(Grid(screen, "DgvMstEmployeefamily").Rows(0).Cells("employeefamily_name").Value))
        Assert.Equal("Penempatan awal", CStr(Grid(screen, "DgvMstEmployeemutation").Rows(0).Cells("employeemutation_description").Value))
        Assert.Equal("BCA", CStr(Grid(screen, "DgvMstEmployeeRekening").Rows(0).Cells("bank_id").Value).Trim)
        ' Next moves to the following employee and reloads every detail grid for that employee.
        Click(screen, "tbtnNext")
        Assert.Equal("Siti Rahayu", Text(screen, "obj_Employee_name"))
        ' The blank new-row placeholder of an editable grid is excluded, so an employee without
        ' education lines counts 0.
        Assert.Equal(0, Grid(screen, "DgvMstEmployeeeducation").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        screen.Close()
    End Sub

    <Fact>
    Public Sub EditedRecordIsSavedAndAMoveAsksFirst()
        Dim screen As Form = OpenEmployee("E0012")
        ' A place of birth picked, then an address typed into the box that keeps the focus: Save stores both.
        OnDialogs(Pick("DgvPlaceofBirth", "placeofbirth_id", "BDG"))
        Invoke(screen, "btn_placeofbirth_Click", Nothing, EventArgs.Empty)
        CType(Member(screen, "ftabDataDetil"), TabControl).SelectedTab = CType(Member(screen, "ftabDataDetil_Address"), TabPage)
        Enter(screen, "obj_Employee_address1", Sub(c) c.Text = "Jl. Merdeka 21")
        ' Answer comes before the click whose message box it answers.
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The record is read back from the database, not from the screen, to prove the save wrote
        ' both the picked id and the typed address.
        Dim saved As DataRow = Query("SELECT * FROM master_employee WHERE employee_id = ?", "E0012").Rows(0)
        Assert.Equal("Jl. Merdeka 21", saved("employee_address1").ToString)
        Assert.Equal("BDG", saved("employee_placeofbirthid").ToString.Trim)
        ' The modifier column carries the user the tests run as.
        Assert.Equal("admin", saved("employee_modifyby").ToString)
        Enter(screen, "obj_Employee_address1", Sub(c) c.Text = "Jl. Sudirman 5")
        ' After Cancel on the question, the move still happens and the next employee is shown.
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.Equal("Eko Prasetyo", Text(screen, "obj_Employee_name"))
        ' Yes on the following move saves the pending address change. The save notice is the
        ' second recorded message, and the E0012 row then holds the new address.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Equal("Data Saved", Messages(1))
        Assert.Equal("Jl. Sudirman 5", Query("SELECT employee_address1 FROM master_employee WHERE employee_id = ?", "E0012").Rows(0)(0).ToString)
        Assert.Equal("Fitri Handayani", Text(screen, "obj_Employee_name"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewEmployeeTakesTheNextIdAndIsDeletedOnYes()
        Dim screen As Form = Open("uiMstEmployee")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Employee_name", Sub(c) c.Text = "Rina Marlina")
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The new id is read back by name because the screen generates it. Seeded employees here
        ' use E00 ids, while a new one is expected to start with E1.
        Dim rows As DataTable = Query("SELECT * FROM master_employee WHERE employee_name = ?", "Rina Marlina")
        Dim id As String = rows.Rows(0)("employee_id").ToString.Trim
        Assert.StartsWith("E1", id)
        Assert.Equal("admin", rows.Rows(0)("employee_createby").ToString)
        screen.Close()

        ' The record is reopened through the ID search, so the new row is found even when it would
        ' not be on the first 10-row page.
        screen = OpenEmployee(id, True)
        ' No on the delete question must leave the row in the table.
        Answer(DialogResult.No)
        Click(screen, "tbtnDel")
        Assert.Equal(1, Query("SELECT 1 FROM master_employee WHERE employee_id = ?", id).Rows.Count)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT 1 FROM master_employee WHERE employee_id = ?", id).Rows.Count)
        ' FindIndex returns -1 only if no row in the list still carries the deleted id.
        Assert.Equal(-1, Grid(screen).Rows.Cast(Of DataGridViewRow).ToList.FindIndex(Function(r) CStr(r.Cells("employee_id").Value).Trim = id))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PlaceOfBirthAndRaceArePicked()
        Dim screen As Form = OpenEmployee("E0002")
        ' A place of birth is chosen by its id. Its name then appears beside the id once the
        ' picker closes.
        OnDialogs(Pick("DgvPlaceofBirth", "placeofbirth_id", "BDG"))
        Invoke(screen, "btn_placeofbirth_Click", Nothing, EventArgs.Empty)
        Assert.Equal("BDG", Text(screen, "obj_Employee_placeofbirthid").Trim)
        Assert.Equal("Bandung", Text(screen, "obj_Employee_placeofbirthname"))
        ' The race is matched by the trimmed text of its id cell.
        OnDialogs(Pick("DgvRace", "race_id", "2"))
        Invoke(screen, "btn_race_Click", Nothing, EventArgs.Empty)
        Assert.Equal("Kristen", Text(screen, "obj_race_name"))
        screen.Close()
    End Sub

    Private Shared Function Pick(ByVal grid As String, ByVal column As String, ByVal value As String) As Action(Of Form)
        ' The returned action loads the picker's list and clicks column 1 of the first row whose
        ' trimmed cell in the given column equals value. It then invokes the picker's own OK
        ' handler with the OK button as sender. First throws if no listed row has that value.
        Return Sub(dlg)
                   Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                   Dim dgv As DataGridView = CType(Member(dlg, grid), DataGridView)
                   Dim i As Integer = (From r As DataGridViewRow In dgv.Rows Where CStr(r.Cells(column).Value).Trim = value).First.Index
                   Invoke(dlg, grid & "_CellClick", dgv, New DataGridViewCellEventArgs(1, i))
                   Invoke(dlg, "OK_Button_Click", Member(dlg, "OK_Button"), EventArgs.Empty)
               End Sub
    End Function

    <Fact>
    Public Sub PrintPreviewShowsTheSelectedEmployeeAndNeedsASelection()
        Dim screen As Form = Open("uiMstEmployee")
        Click(screen, "tbtnLoad")
        ' With no row selected, Print does not open a preview. It sets the screen's WarningMessage
        ' member, which is read here instead of a message box.
        Grid(screen).ClearSelection()
        Click(screen, "tbtnPrint")
        Assert.Equal("Belum ada data yang dipilih", CStr(Member(screen, "WarningMessage")))
        ' Print works from the grid's selected rows, so exactly one row is selected rather than a
        ' current cell set.
        Grid(screen).Rows(RowOf(screen, "E0001")).Selected = True
        Dim shown As New Dictionary(Of String, Integer)
        ' The preview action records the item count of each report data source under its name. It
        ' then closes the preview so the Print click returns. Each data source value must be an
        ' ArrayList or CType throws.
        OnDialogs(Sub(f)
                      Dim viewer = f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Single
                      For Each ds As Microsoft.Reporting.WinForms.ReportDataSource In viewer.LocalReport.DataSources
                          shown(ds.Name) = CType(ds.Value, ArrayList).Count
                      Next
                      f.Close()
                  End Sub)
        Click(screen, "tbtnPrint")
        ' Selecting one employee gives one employee item, and one item in each of the education
        ' and mutation sources.
        Assert.Equal(1, shown("EMP01HRINFO_Datasource_clsMstEmployee"))
        Assert.Equal(1, shown("EMP01HRINFO_Datasource_clsMstEmployeeeducation"))
        Assert.Equal(1, shown("EMP01HRINFO_Datasource_clsMstEmployeeMutation"))
        screen.Close()
    End Sub

    ''' <summary>An employee stored without place of birth or race opens, with both names empty.</summary>
    <Fact>
    Public Sub EmployeeWithoutPlaceOfBirthOrRaceOpens()
        ' A guard on the seed data: E0010 must have neither a race id nor a place of birth id, or
        ' the test would not cover the empty case.
        Assert.Equal(0, Query("SELECT * FROM master_employee WHERE employee_id = 'E0010' AND (race_id IS NOT NULL OR employee_placeofbirthid IS NOT NULL)").Rows.Count)
        Dim screen As Form = OpenEmployee("E0010")
        Assert.Equal("Agus Wijaya", Text(screen, "obj_Employee_name"))
        Assert.Equal("", Text(screen, "obj_Employee_placeofbirthname"))
        Assert.Equal("", Text(screen, "obj_race_name"))
        screen.Close()
    End Sub

    ''' <summary>A photo uploaded after the save is the one the host serves to the print (its imageURL).</summary>
    <Fact>
    Public Sub PhotoUploadedAfterTheSaveIsServedToThePrint()
        Dim photo As String = IO.Path.Combine(IO.Path.GetTempPath(), "emp021.png")
        ' A 4×4 PNG is written to the temp folder, and the Using block disposes the bitmap once it
        ' is saved.
        Using bmp As New Drawing.Bitmap(4, 4) : bmp.Save(photo, Drawing.Imaging.ImageFormat.Png) : End Using
        Dim screen As Form = OpenEmployee("E0002")
        ' Setting the photo box to a file path is what Save acts on.
        Enter(screen, "obj_Employee_photo", Sub(c) c.Text = photo)
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The list tab is shown again, and only E0002 is left selected, so the print covers just
        ' that employee.
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 0
        Grid(screen).ClearSelection()
        Grid(screen).Rows(RowOf(screen, "E0002")).Selected = True
        Dim url As String = Nothing
        OnDialogs(Sub(f)
                      Dim report As Object = f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Single.LocalReport
                      ' The report's parameters, and each parameter's Name and Value, are reached
                      ' by member name. Single fails unless exactly one parameter is named
                      ' imageURL.
                      url = CStr(Member(CType(Member(report, "Parameters"), IList).Cast(Of Object).Single(Function(p) CStr(Member(p, "Name")) = "imageURL"), "Value"))
                      f.Close()
                  End Sub)
        Click(screen, "tbtnPrint")
        ' Downloading the URL must return exactly the bytes of the file that was saved.
        Assert.Equal(IO.File.ReadAllBytes(photo), New Net.WebClient().DownloadData(url))
        ' The stored photo is cleared so that other tests find E0002 without one. RETURNING 1
        ' makes the UPDATE yield a row set, like the SELECTs passed to Query.
        Query("UPDATE master_employee SET employee_photo = NULL WHERE employee_id = 'E0002' RETURNING 1")
        screen.Close()
    End Sub

    <Fact>
    Public Sub NewEmployeeStaysShownAndListedAfterSave()
        Dim screen As Form = Open("uiMstEmployee")
        Click(screen, "tbtnLoad")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Employee_name", Sub(c) c.Text = "Maya Anggraini")
        Answer()
        Click(screen, "tbtnSave")
        ' max picks the newest id in case rows with the same name are already in the table.
        Dim id As String = Query("SELECT max(employee_id) FROM master_employee WHERE employee_name = ?", "Maya Anggraini").Rows(0)(0).ToString.Trim
        Assert.Equal("Maya Anggraini", Text(screen, "obj_Employee_name"))
        ' After the save, the list's current row must be the new employee.
        Assert.Equal(id, CStr(Grid(screen).CurrentRow.Cells("employee_id").Value).Trim)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Assert.Equal(0, Query("SELECT 1 FROM master_employee WHERE employee_id = ?", id).Rows.Count)
        ' E0001 still existing shows that the delete removed only the new row.
        Assert.Equal(1, Query("SELECT 1 FROM master_employee WHERE employee_id = ?", "E0001").Rows.Count)
        screen.Close()
    End Sub

    ''' <summary>A new employee's photo, place of birth and race are picked with the screen's buttons; Save stores the ids and uploads the photo.</summary>
    <Fact>
    Public Sub PickedPhotoPlaceOfBirthAndRaceAreSaved()
        Dim photo As String = IO.Path.Combine(IO.Path.GetTempPath(), "emp021-picked.png")
        Using bmp As New Drawing.Bitmap(5, 3) : bmp.Save(photo, Drawing.Imaging.ImageFormat.Png) : End Using
        Dim screen As Form = Open("uiMstEmployee")
        Click(screen, "tbtnNew")
        Enter(screen, "obj_Employee_name", Sub(c) c.Text = "Nanda Pratama")
        ' The personal tab is selected because a button on a hidden tab page reports Visible as
        ' False. PerformClick also raises Click only on a button that can be selected.
        CType(Member(screen, "ftabDataDetil"), TabControl).SelectedTab = CType(Member(screen, "ftabDataDetil_Personal"), TabPage)
        Assert.All({"btn_placeofbirth", "btn_race", "btnPhoto"}, Sub(b) Assert.True(CType(Member(screen, b), Button).Visible))
        OnDialogs(Pick("DgvPlaceofBirth", "placeofbirth_id", "BDG"))
        ' PerformClick goes through the button's Click event, so the screen's own wiring to the
        ' picker is exercised as well.
        CType(Member(screen, "btn_placeofbirth"), Button).PerformClick()
        OnDialogs(Pick("DgvRace", "race_id", "2"))
        CType(Member(screen, "btn_race"), Button).PerformClick()
        OnDialogs(Sub(f)
                      ' The modal form btnPhoto shows keeps its FileDialog in a non-public field
                      ' named owner. The dialog's file name box and open button are reached by
                      ' reflection on FileDialog's non-public fields, then the path is typed and
                      ' the button clicked.
                      Dim dlg As Object = f.GetType.GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
                      Dim field = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dlg)
                      CType(field("fileNameComboBox"), ComboBox).Text = photo
                      CType(field("openSaveButton"), Button).PerformClick()
                  End Sub)
        CType(Member(screen, "btnPhoto"), Button).PerformClick()
        Answer()
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        Dim saved As DataRow = Query("SELECT employee_id, employee_placeofbirthid, race_id FROM master_employee WHERE employee_name = ? ORDER BY employee_id DESC", "Nanda Pratama").Rows(0)
        ' The upload is looked for under the web services' TransientStorage folder, relative to
        ' the test's base directory, named after the new id with ".png".
        Dim stored As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "stubs", "WebServices", "bin", "TransientStorage", saved(0).ToString.Trim & ".png")
        Assert.Equal(IO.File.ReadAllBytes(photo), IO.File.ReadAllBytes(stored))
        ' Both stored ids are joined into one string, so the assert shows them together.
        Assert.Equal("BDG 2", saved(1).ToString.Trim & " " & saved(2).ToString.Trim)
        Assert.Equal("Bandung", Text(screen, "obj_Employee_placeofbirthname"))
        screen.Close()
    End Sub

    ''' <summary>A saved photo stays: the next record opens without a question and the record keeps its photo.</summary>
    <Fact>
    Public Sub SavedPhotoStaysWhenMovingOn()
        Dim photo As String = IO.Path.Combine(IO.Path.GetTempPath(), "emp021-kept.png")
        Using bmp As New Drawing.Bitmap(4, 4) : bmp.Save(photo, Drawing.Imaging.ImageFormat.Png) : End Using
        Dim screen As Form = OpenEmployee("E0015")
        Enter(screen, "obj_Employee_photo", Sub(c) c.Text = photo)
        Answer()
        Click(screen, "tbtnSave")
        ' The stored photo value is taken right after the save, so the move can be shown to leave
        ' it unchanged.
        Dim stored As Object = Query("SELECT employee_photo FROM master_employee WHERE employee_id = ?", "E0015").Rows(0)(0)
        ' Yes is ready in case a question comes up. Assert.Empty then shows that moving on raised
        ' none.
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        Assert.Empty(Messages)
        Assert.Equal("Indra Kusuma", Text(screen, "obj_Employee_name"))
        Assert.Equal(stored, Query("SELECT employee_photo FROM master_employee WHERE employee_id = ?", "E0015").Rows(0)(0))
        screen.Close()
    End Sub
End Class
