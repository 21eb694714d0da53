Imports Xunit

''' <summary>027_EMPMUTASI: uiMstEmpUpdate (employee transfers and contracts) with dlgSelect_Mutation.</summary>
Public Class EMPMUTASI
    ''' <summary>
    ''' Actions wait here in the order OnDialog queued them. The tick hands the oldest one to a
    ''' ready dlgSelect_Mutation, so a test that opens the dialog twice queues two actions.
    ''' </summary>
    Private Shared ReadOnly DialogActions As New Queue(Of Action(Of Form))

    ''' <summary>
    ''' The reset given to DropAfterEachTest empties the queue and clears the preview flag, so an
    ''' action or preview request that one test left unused cannot act on another test's dialog.
    ''' </summary>
    Shared Sub New()
        DropAfterEachTest(Sub()
                              DialogActions.Clear()
                              WantPreview = False
                          End Sub)
    End Sub
    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on DialogTimer_Tick follows whichever timer
    ''' is assigned to this field.
    ''' </summary>
    Private Shared WithEvents DialogTimer As Timer
    ''' <summary>
    ''' The tick fills this from the report viewer's first tab, and the preview test reads it after
    ''' its click returns.
    ''' </summary>
    Private Shared Preview As DataTable
    ''' <summary>
    ''' A test sets this just before it opens a preview. The tick clears it when it captures, so one
    ''' preview is read per request.
    ''' </summary>
    Private Shared WantPreview As Boolean

    ''' <summary>
    ''' Queue the action before the click that opens the dialog. The timer field is reassigned each
    ''' time so that a tick is running while the dialog is up.
    ''' </summary>
    Private Shared Sub OnDialog(ByVal action As Action(Of Form))
        DialogActions.Enqueue(action)
        DialogTimer = OnThisThread(DialogTimer)
    End Sub

    ''' <summary>Acts on the dialog once its Load filled its last combo; keeps and closes a preview.</summary>
    Private Shared Sub DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DialogTimer.Tick
        ' ToList copies the open forms first, because closing a viewer inside the loop changes
        ' Application.OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList
            ' Waiting until obj_mutation has items stops the action from setting combos before the
            ' dialog's Load has filled them. At most one action is used for each dialog on each
            ' tick.
            If f.Name = "dlgSelect_Mutation" AndAlso DialogActions.Count > 0 AndAlso CType(Member(f, "obj_mutation"), ComboBox).Items.Count > 0 Then DialogActions.Dequeue()(f)
            Dim viewer As Control = f.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.GetType.Name = "ReportViewer")
            If viewer IsNot Nothing AndAlso WantPreview Then
                WantPreview = False
                ' The data is read through the viewer's one TabControl, its first page and that
                ' page's one DataGridView, whose DataSource must be a DataTable. Single throws if
                ' the viewer holds more than one TabControl or grid.
                Preview = CType(viewer.Controls.OfType(Of TabControl).Single.TabPages(0).Controls.OfType(Of DataGridView).Single.DataSource, DataTable)
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Fills the dialog as a user does (combo name, value, ...) and clicks OK.</summary>
    Private Shared Function Fill(ByVal sk As String, ByVal fromDate As Date, ByVal toDate As Date, ParamArray combos() As String) As Action(Of Form)
        Return Sub(dlg)
                   ' combos must hold name/value pairs, so an odd count fails on the last index.
                   ' For example, four entries set two combos.
                   For i As Integer = 0 To combos.Length - 1 Step 2
                       CType(Member(dlg, combos(i)), ComboBox).SelectedValue = combos(i + 1)
                   Next
                   CType(Member(dlg, "obj_sk_no"), TextBox).Text = sk
                   ' fromDate goes to the struktur date picker and toDate to the mutation date
                   ' picker. The transfer test expects 3/25/2026 saved as the effective date, and
                   ' the contract test expects 1/31/2028 as the end date.
                   CType(Member(dlg, "obj_struktur_date"), DateTimePicker).Value = fromDate
                   CType(Member(dlg, "obj_Mutation_date"), DateTimePicker).Value = toDate
                   ' OK runs through its click handler with the button as sender, as a real click
                   ' would pass it.
                   Invoke(dlg, "OK_Button_Click", Member(dlg, "OK_Button"), EventArgs.Empty)
               End Sub
    End Function

    Private Shared Function Grid(ByVal screen As Form, ByVal name As String) As DataGridView
        Return CType(Member(screen, name), DataGridView)
    End Function

    ''' <summary>
    ''' Trimmed so that comparisons with ids like "M0001" ignore padding in the text box.
    ''' </summary>
    Private Shared Function Shown(ByVal screen As Form) As String
        Return CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim
    End Function

    ''' <summary>Lists the employees the advanced search finds.</summary>
    Private Shared Function List(ByVal criteria As String) As Form
        ' The advanced search box is used only after Query is clicked and the check box is ticked.
        ' Load then fills DgvMstEmployee from the criteria text.
        Dim screen As Form = Open("uiMstEmpUpdate")
        Click(screen, "tbtnQuery")
        CType(Member(screen, "chkAdvSearch"), CheckBox).Checked = True
        CType(Member(screen, "txtAdvSearch"), TextBox).Text = criteria
        Click(screen, "tbtnLoad")
        Return screen
    End Function

    ''' <summary>Opens the first listed employee on the data tab, as a double-click does.</summary>
    Private Shared Function OpenEmployee(ByVal criteria As String) As Form
        Dim screen As Form = List(criteria)
        ' Cell (column 1, row 0) is in the first listed row, so with "LIKE 'M%'" the screen opens
        ' M0001, which the tests then step on from with tbtnNext.
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, 0))
        ' Lets messages queued by the double-click run before the caller reads the screen.
        Application.DoEvents()
        Return screen
    End Function

    <Fact>
    Public Sub ListShowsPagesOfEmployees()
        ' Counted before the screen loads. For example, 14 employees give 2 pages and 4 rows on
        ' page two, so this test holds only while the table has 11 to 20 rows.
        Dim total As Integer = CInt(Query("SELECT count(*) AS n FROM master_employee").Rows(0)("n"))
        Dim screen As Form = Open("uiMstEmpUpdate")
        Click(screen, "tbtnLoad")
        Assert.Equal(10, Grid(screen, "DgvMstEmployee").Rows.Count)
        Assert.Equal(CStr(Math.Ceiling(total / 10)), CType(Member(screen, "bntotalPages"), ToolStripItem).Text)
        Click(screen, "bnMoveNextItem")
        Assert.Equal(total - 10, Grid(screen, "DgvMstEmployee").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub OpenedEmployeeShowsRecordAndTransfers()
        ' The answer is set up and Messages is then asserted empty, so opening the record must
        ' show no message at all.
        Answer()
        Dim screen As Form = OpenEmployee("employee_id = 'M0001'")
        Assert.Empty(Messages)
        Assert.Equal("M0001", Shown(screen))
        Assert.Equal("SK/001/2021", CType(Member(screen, "obj_sk_no"), TextBox).Text)
        ' The grid's new-row placeholder is left out, so the count matches only stored transfers.
        Assert.Equal(Query("SELECT * FROM master_employeemutation WHERE employee_id = 'M0001'").Rows.Count, Grid(screen, "DgvMstmutation").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        screen.Close()
    End Sub

    <Fact>
    Public Sub AddedTransferIsSavedWithTheDialogDates()
        Dim photo As String = IO.Path.Combine(IO.Path.GetTempPath(), "m0001-unsaved.png")
        Using picture As New Bitmap(4, 4) : picture.Save(photo, Imaging.ImageFormat.Png) : End Using
        ' "LIKE 'M%'" opens M0001 first, so the next click lands on M0002, the employee the saved
        ' transfer must belong to.
        Dim screen As Form = OpenEmployee("employee_id LIKE 'M%'")
        ' A photo picked for M0001 (what btnPhoto_Click keeps of it) and left unsaved is not uploaded with M0002's save.
        screen.GetType.GetField("nmfl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(screen, photo)
        Click(screen, "tbtnNext")
        OnDialog(Fill("SK/027/T", #3/25/2026#, #12/31/2026#, "obj_mutation", "Mutasi", "obj_Office_id", "JKT", "obj_Unit_id", "UNT1", "obj_Grade_id", "G2"))
        Click(screen, "tbtnRowAdd")
        Answer()
        Click(screen, "tbtnSave")
        ' Single proves that Save showed one message, so no upload result was shown for the photo
        ' path left in nmfl.
        Assert.Equal("Data Saved", Messages.Single)
        Dim saved As DataRow = Query("SELECT * FROM master_employeemutation WHERE employeemutation_sk = 'SK/027/T'").Rows(0)
        ' Joining the three columns lets one assertion report all of them when any of them
        ' differs.
        Assert.Equal("M0002|JKT|UNT1", String.Join("|", saved("employee_id"), saved("office_id"), saved("unit_id")))
        Assert.Equal(#3/25/2026#, CDate(saved("employeemutation_effectivedate")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub PermanentAddsAContractThatIsSavedAlone()
        Dim screen As Form = OpenEmployee("employee_id = 'M0002'")
        ' Index 1 is the second detail tab. With it selected, the dialog's row goes to
        ' master_employeecontract instead of the transfers.
        CType(Member(screen, "ftabDataDetil"), TabControl).SelectedIndex = 1
        OnDialog(Fill("PKWT/027", #2/1/2026#, #1/31/2028#, "obj_mutation", "Permanent", "obj_status_id", "1", "obj_statusdetail_id", "TD1"))
        Click(screen, "tbtnRowAdd")
        Answer()
        Click(screen, "tbtnSave")
        ' A single "Data Saved" means the contract save ran alone, with no further message from
        ' the same Save.
        Assert.Equal("Data Saved", Messages.Single)
        Dim saved As DataRow = Query("SELECT * FROM master_employeecontract WHERE employeecontract_no = 'PKWT/027'").Rows(0)
        Assert.Equal("M0002|1", String.Join("|", saved("employee_id"), saved("employeetype_id")))
        Assert.Equal(#1/31/2028#, CDate(saved("employeecontract_enddate")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub CancelledDialogAddsNoRow()
        Dim screen As Form = OpenEmployee("employee_id = 'M0001'")
        ' Read before the cancelled dialog and compared after it, so the placeholder row counts on
        ' both sides.
        Dim before As Integer = Grid(screen, "DgvMstmutation").Rows.Count
        ' Cancel is invoked through its handler and OK never runs, so no row is added.
        OnDialog(Sub(dlg) Invoke(dlg, "Cancel_Button_Click", Nothing, EventArgs.Empty))
        Click(screen, "tbtnRowAdd")
        Assert.Equal(before, Grid(screen, "DgvMstmutation").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub MovingFromAnEditedTransferAsksAndSavesOnYes()
        Dim screen As Form = OpenEmployee("employee_id LIKE 'M%'")
        Dim dgv As DataGridView = Grid(screen, "DgvMstmutation")
        Dim id As String = CStr(dgv.Rows(0).Cells("employeemutation_id").Value)
        ' Edits the first transfer's description through the grid's editor, the same path a typed
        ' edit takes. The row's id is kept so the stored row can be read back.
        dgv.CurrentCell = dgv.Rows(0).Cells("employeemutation_description")
        dgv.BeginEdit(True)
        dgv.EditingControl.Text = "Promosi (revisi)"
        dgv.EndEdit()
        ' Cancel on the question about the unsaved edit keeps the screen on M0001.
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        Assert.Equal("M0001", Shown(screen))
        Answer(DialogResult.Yes)
        Click(screen, "tbtnNext")
        ' Index 1 is used because the question asked before saving comes first in Messages and the
        ' save message follows it.
        Assert.Equal("Data Saved", Messages(1))
        Assert.Equal("Promosi (revisi)", Query("SELECT * FROM master_employeemutation WHERE employeemutation_id = ?", id).Rows(0)("employeemutation_description"))
        Assert.Equal("M0002", Shown(screen))
        screen.Close()
    End Sub

    ''' <summary>A transfer or a contract added from the dialog and not saved is asked about on moving on.</summary>
    <Fact>
    Public Sub AddedTransferOrContractAsksBeforeMovingOn()
        Dim screen As Form = OpenEmployee("employee_id LIKE 'M%'")
        OnDialog(Fill("SK/027/A", #3/25/2026#, #12/31/2026#, "obj_mutation", "Mutasi", "obj_Office_id", "JKT", "obj_Unit_id", "UNT1", "obj_Grade_id", "G2"))
        Click(screen, "tbtnRowAdd")
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnNext")
        ' One question (Messages.Count 1) and the screen still on M0001 show that the unsaved
        ' transfer was asked about and Cancel kept the record.
        Assert.Equal("M0001|1", Shown(screen) & "|" & Messages.Count)
        ' No leaves the added transfer unsaved and moves on to M0002, where the contract is tried
        ' next.
        Answer(DialogResult.No)
        Click(screen, "tbtnNext")
        CType(Member(screen, "ftabDataDetil"), TabControl).SelectedIndex = 1
        OnDialog(Fill("PKWT/027/A", #2/1/2026#, #1/31/2028#, "obj_mutation", "Permanent", "obj_status_id", "1", "obj_statusdetail_id", "TD1"))
        Click(screen, "tbtnRowAdd")
        Answer(DialogResult.Cancel)
        Click(screen, "tbtnPrev")
        ' Going back with an unsaved contract also asks once, and Cancel keeps M0002 on screen.
        Assert.Equal("M0002|1", Shown(screen) & "|" & Messages.Count)
        screen.Close()
    End Sub

    ''' <summary>A picked photo is uploaded on Save; the record reopened after it keeps its photo, so moving on asks nothing.</summary>
    <Fact>
    Public Sub PickedPhotoIsUploadedOnSave()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "m0001.png")
        Using picture As New Bitmap(4, 4)
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
        ' The photo file is written first so there is a real file to upload when Save runs.
        Dim screen As Form = OpenEmployee("employee_id LIKE 'M%'")
        ' What btnPhoto_Click keeps of the picked file.
        screen.GetType.GetField("nmfl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(screen, file)
        Enter(screen, "obj_Employee_photo", Sub(c) c.Text = file)
        Answer()
        Click(screen, "tbtnSave")
        ' Messages(1) is checked because the save message comes first and the upload status
        ' follows it.
        Assert.StartsWith("File upload status: OK", Messages(1))
        ' The stored name is M0001.png, with the upper-case id, while the picked file is
        ' m0001.png.
        Assert.Equal("M0001.png", Query("SELECT * FROM master_employee WHERE employee_id = 'M0001'").Rows(0)("employee_photo"))
        Answer()
        Click(screen, "tbtnNext")
        ' Messages stays empty on moving on, which means the reopened record holds its saved photo
        ' and counts as unchanged.
        Assert.Empty(Messages)
        screen.Close()
    End Sub

    <Fact>
    Public Sub PreviewWarnsWithoutSelectionAndShowsTheTransfer()
        Dim screen As Form = List("employee_id = 'M0001'")
        ' With no row selected, Print Preview only sets WarningMessage and opens nothing.
        Grid(screen, "DgvMstEmployee").ClearSelection()
        Click(screen, "tbtnPrintPreview")
        Assert.Equal("Belum ada data yang dipilih", CStr(Member(screen, "WarningMessage")))
        Grid(screen, "DgvMstEmployee").Rows(0).Selected = True
        WantPreview = True
        ' No dialog was queued, so the timer is reassigned here to make sure a tick runs to
        ' capture and close the viewer.
        DialogTimer = OnThisThread(DialogTimer)
        Click(screen, "tbtnPrintPreview")
        ' Unit_Name and Unit_Namemutasi are two unit columns of the same preview row.
        Assert.Equal("M0001|Payroll|Pajak", String.Join("|", Preview.Rows(0)("employee_id"), Preview.Rows(0)("Unit_Name"), Preview.Rows(0)("Unit_Namemutasi")))
        screen.Close()
    End Sub

    ''' <summary>With the list sorted by a column header, a deleted employee leaves the list and the other stays.</summary>
    <Fact>
    Public Sub SortedListLosesTheDeletedEmployee()
        ' Copies company_id from M0001 into two test employees. Sorted descending by name, "Zz
        ' Satu" comes above "Zz Dua", so row 0 becomes T7002.
        Query("INSERT INTO master_employee (employee_id, employee_name, company_id) SELECT t.id, t.name, company_id FROM master_employee, (VALUES ('T7001', 'Zz Dua'), ('T7002', 'Zz Satu')) t (id, name) WHERE employee_id = 'M0001' RETURNING 1")
        Dim screen As Form = List("employee_id LIKE 'T7%'")
        Dim g As DataGridView = Grid(screen, "DgvMstEmployee")
        g.Sort(g.Columns("employee_name"), System.ComponentModel.ListSortDirection.Descending)
        ' Opens the top sorted row, so the delete hits T7002 and not the first row in load order.
        Invoke(screen, "DgvMstEmployee_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, 0))
        Application.DoEvents()
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
        Dim listed = g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("employee_id").Value).Trim).ToList
        Dim stored = Query("SELECT employee_id FROM master_employee WHERE employee_id LIKE 'T7%'").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)).Trim).ToList
        ' The test rows are deleted before the assertion, so the test employees do not stay behind
        ' if it fails.
        Query("DELETE FROM master_employee WHERE employee_id LIKE 'T7%' RETURNING 1")
        Assert.Equal(stored, listed)
        screen.Close()
    End Sub
End Class
