Imports Xunit

''' <summary>013_EMPINSTALLCASH + 014_EMPINSTALMENT: uiEmpInstallment (cash payment of a loan's lines, dlgSelect_installment).</summary>
Public Class EMPINSTALLCASH
    ''' <summary>
    ''' The timer ticks while the modal picker blocks the tbtnNew click, and its handler runs the
    ''' pending action.
    ''' </summary>
    Private Shared WithEvents Picker As Timer
    ''' <summary>
    ''' A single pending action, not a queue, because each test drives one picker at a time.
    ''' </summary>
    Private Shared Pending As Action(Of Form)

    Shared Sub New()
        ' The pending action is dropped through DropAfterEachTest, so it cannot reach a later
        ' test's picker.
        DropAfterEachTest(Sub() Pending = Nothing)
    End Sub

    ''' <summary>The running test's action on its dlgSelect_installment once Load laid out the grid; taken before it runs (the list load pumps the timer).</summary>
    Private Shared Sub OnPicker(ByVal action As Action(Of Form))
        Pending = action
        Picker = OnThisThread(Picker)
    End Sub

    Private Shared Sub Picker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Picker.Tick
        Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "dlgSelect_installment" AndAlso f.Visible)
        ' The tick waits until the picker's DgvEmployee grid has columns. Until then Load has not
        ' laid out the grid, and the action's lookups would find nothing.
        If Pending Is Nothing OrElse dlg Is Nothing OrElse EMP01HR.Grid(dlg, "DgvEmployee").Columns.Count = 0 Then Return
        Dim action As Action(Of Form) = Pending
        ' Pending is cleared before the action runs. Otherwise a tick pumped during the action's
        ' list load would run the same action again on the same picker.
        Pending = Nothing
        action(dlg)
    End Sub

    ''' <summary>New, loan 1 picked in dlgSelect_installment, Posting.</summary>
    Private Shared Function PostLoan1() As Form
        Dim screen As Form = Open("uiEmpInstallment")
        OnPicker(Sub(dlg)
                     Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                     Dim dgv As DataGridView = EMP01HR.Grid(dlg, "DgvEmployee")
                     ' Loan 1 is matched by its untrimmed id text, and clicking column 0 of that
                     ' row ticks it.
                     Dim i As Integer = (From r As DataGridViewRow In dgv.Rows Where CStr(r.Cells("transaction_installmentid").Value) = "1").First.Index
                     Invoke(dlg, "DgvEmployee_CellClick", dgv, New DataGridViewCellEventArgs(0, i))
                     Invoke(dlg, "OK_Button_Click", Nothing, EventArgs.Empty)
                 End Sub)
        ' Answer is queued before New opens the picker. Button1_Click then posts the picked loan's
        ' lines.
        Answer()
        Click(screen, "tbtnNew")
        Invoke(screen, "Button1_Click", Nothing, EventArgs.Empty)
        Return screen
    End Function

    ''' <summary>Save after Posting; the new payment's id.</summary>
    Private Shared Function SavePayment(ByVal screen As Form) As String
        Click(screen, "tbtnSave")
        Assert.Equal("Data Saved", Messages.Single)
        ' The payment id is taken from the screen because Save generates it.
        Return CType(Member(screen, "obj_payment_id"), TextBox).Text
    End Function

    Private Shared Sub Delete(ByVal screen As Form)
        Answer(DialogResult.Yes)
        Click(screen, "tbtnDel")
    End Sub

    <Fact>
    Public Sub PostingListsThePickedLoansUnpaidLines()
        Dim screen As Form = PostLoan1()
        Assert.Equal("E0001", CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim)
        ' The grid must list as many lines as loan 1 has unpaid in the table at that moment.
        Assert.Equal(Query("SELECT * FROM transaction_installmentdetil WHERE transaction_installmentid = 1 AND NOT loan_paid").Rows.Count, EMP01HR.Grid(screen, "DgvMstAssetdetail").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub SavePaysThePostedLines()
        Dim screen As Form = PostLoan1()
        Dim id As String = SavePayment(screen)
        ' payment_id is cast to text so the string id from the screen can be compared.
        Assert.Equal(3, Query("SELECT * FROM transaction_cashinstallmentdetil WHERE payment_id::text = ?", id).Rows.Count)
        Assert.Equal(0, Query("SELECT * FROM transaction_installmentdetil WHERE transaction_installmentid = 1 AND NOT loan_paid").Rows.Count)
        ' Deleting frees the lines again, so later tests find loan 1 unpaid.
        Delete(screen)
        screen.Close()
    End Sub

    <Fact>
    Public Sub SavedPaymentIsListedAndOpened()
        Dim screen As Form = PostLoan1()
        Dim id As String = SavePayment(screen)
        screen.Close()
        screen = Open("uiEmpInstallment")
        CType(Member(screen, "chkID"), CheckBox).Checked = True
        CType(Member(screen, "cmbFilter"), ComboBox).Text = "ID"
        CType(Member(screen, "txtFilter"), TextBox).Text = id
        Click(screen, "tbtnLoad")
        ' The list shows the installment date, a column its table gains from the fill.
        Assert.Equal(CDate(Query("SELECT transaction_installmentdate FROM empcashinstallment_SelectWS WHERE payment_id = ?", id).Rows(0)(0)),
                     CDate(EMP01HR.Grid(screen, "DgvMstInstallment").Rows(0).Cells("transaction_installmentdate").Value))
        Invoke(screen, "DgvMstInstallment_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, 0))
        Assert.Equal({id, "E0001"}, {CType(Member(screen, "obj_payment_id"), TextBox).Text, CType(Member(screen, "obj_Employee_id"), TextBox).Text.Trim})
        ' The lines appear in order 1, 2, 3, compared by their formatted cell text.
        Assert.Equal("1|2|3", String.Join("|", EMP01HR.Grid(screen, "DgvMstAssetdetail").Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("transaction_installmentline").FormattedValue)))
        Delete(screen)
        screen.Close()
    End Sub

    ''' <summary>A new payment is stored with the date its picker shows; an opened one shows its stored date and its record (create by/date).</summary>
    <Fact>
    Public Sub PaymentDateAndRecordAreSavedAndShown()
        Dim screen As Form = PostLoan1()
        ' A new payment's date picker starts at today.
        Assert.Equal(Today, CType(Member(screen, "obj_Transaction_installmentdate"), DateTimePicker).Value.Date)
        Dim id As String = SavePayment(screen)
        Assert.Equal(Today, CDate(Query("SELECT transaction_installmentdate FROM empcashinstallment_SelectWS WHERE payment_id = ?", id).Rows(0)(0)))
        ' A fixed date is written straight into the table, so the reopened payment must show the
        ' stored value and not today.
        Query("UPDATE transaction_cashinstallment SET transaction_installmentdate = '2024-03-15' WHERE payment_id::text = ? RETURNING 1", id)
        screen.Close()
        screen = Open("uiEmpInstallment")
        CType(Member(screen, "chkID"), CheckBox).Checked = True
        CType(Member(screen, "txtFilter"), TextBox).Text = id
        Click(screen, "tbtnLoad")
        Invoke(screen, "DgvMstInstallment_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(1, 0))
        Assert.Equal("15/03/2024", CType(Member(screen, "obj_Transaction_installmentdate"), DateTimePicker).Text)
        Assert.Equal("admin", CType(Member(screen, "obj_Employeeexit_createby"), TextBox).Text)
        ' The create date is expected in DateTime.ToString's default form for the current culture.
        Assert.Equal(CDate(Query("SELECT transaction_installmentcreatedate FROM transaction_cashinstallment WHERE payment_id::text = ?", id).Rows(0)(0)).ToString, CType(Member(screen, "obj_Employeeexit_createdate"), TextBox).Text)
        Delete(screen)
        screen.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesThePaymentAndFreesItsLines()
        Dim screen As Form = PostLoan1()
        Dim id As String = SavePayment(screen)
        Delete(screen)
        Assert.Equal(0, Query("SELECT * FROM transaction_cashinstallment WHERE payment_id::text = ?", id).Rows.Count)
        ' After the delete, all three of loan 1's lines count as unpaid again.
        Assert.Equal(3, Query("SELECT * FROM transaction_installmentdetil WHERE transaction_installmentid = 1 AND NOT loan_paid").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub SaveWithoutALoanIsRefused()
        Dim screen As Form = Open("uiEmpInstallment")
        ' Cancel in the picker leaves the payment without any loan.
        OnPicker(Sub(dlg) Invoke(dlg, "Cancel_Button_Click", Nothing, EventArgs.Empty))
        Click(screen, "tbtnNew")
        ' OK answers the refusal message raised by Save.
        Answer(DialogResult.OK)
        Click(screen, "tbtnSave")
        Assert.Equal("Installment Can't be Empty!!!", Messages.Single)
        ' OK on the loaded list with no loan ticked picks none either.
        OnPicker(Sub(dlg)
                     Invoke(dlg, "btn_Load_Click", Nothing, EventArgs.Empty)
                     Invoke(dlg, "OK_Button_Click", Nothing, EventArgs.Empty)
                 End Sub)
        Click(screen, "tbtnNew")
        Answer(DialogResult.OK)
        Click(screen, "tbtnSave")
        Assert.Equal("Installment Can't be Empty!!!", Messages.Single)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RowDeleteDropsTheChosenUnsavedLine()
        Dim screen As Form = PostLoan1()
        Dim dgv As DataGridView = EMP01HR.Grid(screen, "DgvMstAssetdetail")
        Dim lines As DataTable = CType(Member(screen, "tbl_Installmentdetil"), DataTable)
        Dim first As Object = lines.Rows(0)("payment_installmentline")
        ' The first visible cell is used because setting CurrentCell to a hidden cell throws.
        dgv.CurrentCell = dgv.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Click(screen, "tbtnRowDel")
        ' Selecting CurrentRows leaves out rows marked deleted, which stay in the table until
        ' changes are accepted. Three lines minus one gives 2.
        Assert.Equal(2, lines.Select("", "", DataViewRowState.CurrentRows).Length)
        Assert.DoesNotContain(first, lines.Select("", "", DataViewRowState.CurrentRows).Select(Function(r) r("payment_installmentline")))
        ' A line chosen by its row header goes too.
        Dim header As Rectangle = dgv.GetCellDisplayRectangle(-1, 1, False)
        ' A left press and release inside row 1's header rectangle, offset 5 pixels, selects that
        ' whole row the way a user's click would.
        Invoke(dgv, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, header.X + 5, header.Y + 5, 0))
        Invoke(dgv, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, header.X + 5, header.Y + 5, 0))
        ' The line number is read after the header click, from the row the grid now shows at index
        ' 1.
        Dim second As Object = CType(dgv.Rows(1).DataBoundItem, DataRowView)("payment_installmentline")
        Click(screen, "tbtnRowDel")
        Assert.Equal(1, lines.Select("", "", DataViewRowState.CurrentRows).Length)
        Assert.DoesNotContain(second, lines.Select("", "", DataViewRowState.CurrentRows).Select(Function(r) r("payment_installmentline")))
        screen.Close()
    End Sub
End Class
