Imports System.Configuration
Imports Xunit

''' <summary>TransBrowser: sign-in, the programs it lists, opens and hosts, and a screen's exception.</summary>
Public Class TransBrowserShell
    ''' <summary>Opens the shell as TransBrowser.exe does, with a program named at start.</summary>
    Private Shared Function StartShell(ByVal program As String) As TransBrowser.frmBrowser
        ' StartProgram is set before Show, so the shell opens that program as it shows itself.
        Dim shell As New TransBrowser.frmBrowser With {.StartProgram = program}
        ' Answer is called before Show, so it is already in place for whatever Show and DoEvents
        ' trigger.
        Answer()
        shell.Show()
        ' DoEvents lets the posted messages run, so the program's tab exists before Hosted reads
        ' it.
        Application.DoEvents()
        Return shell
    End Function

    Private Shared Function Hosted(ByVal shell As TransBrowser.frmBrowser) As Form
        ' The hosted form is taken as the first control of the selected tab page, so the screen's
        ' tab must be the selected one.
        Return CType(Tabs(shell).SelectedTab.Controls(0), Form)
    End Function

    Private Shared Function Tabs(ByVal shell As TransBrowser.frmBrowser) As TabControl
        Return CType(Member(shell, "tabScreens"), TabControl)
    End Function

    ''' <summary>Changes one of the shell's settings in memory for the body's time.</summary>
    Private Shared Sub WithSetting(ByVal key As String, ByVal value As String, ByVal body As Action)
        ' The shell's Configuration is read by reflection from its static non-public field Config.
        ' Only the in-memory value changes, and nothing is saved.
        Dim config As Configuration = CType(GetType(TransBrowser.frmBrowser).GetField("Config", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), Configuration)
        Dim old As String = config.AppSettings.Settings(key).Value
        config.AppSettings.Settings(key).Value = value
        Try
            body()
        Finally
            ' The Finally restores the old value even when the body throws. Nested calls therefore
            ' unwind in reverse order, and later tests see the original settings.
            config.AppSettings.Settings(key).Value = old
        End Try
    End Sub

    <Fact>
    Public Sub ProgramNamedAtStartIsHostedWithTheShellsValues()
        Dim shell As TransBrowser.frmBrowser = StartShell("uiMstAsuransi")
        Dim screen As Form = Hosted(shell)
        Assert.Equal("uiMstAsuransi", screen.GetType.Name)
        ' The screen is hosted inside a tab rather than as its own window, and it receives the
        ' shell, its name and a Page of 10.
        Assert.False(screen.TopLevel)
        Assert.Equal("MainControl", screen.Name)
        Assert.Same(shell, Member(screen, "Browser"))
        Assert.Equal(10, CInt(Member(screen, "Page")))
        shell.Close()
    End Sub

    <Fact>
    Public Sub LeavingOrClosingAHostedScreenWithChangesAsksToSaveThem()
        Dim shell As TransBrowser.frmBrowser = StartShell("uiTrnAbsenceSearch")
        Dim screen As Form = Hosted(shell)
        ' This covers the current month, for example March 1 through April 1 minus one day, which
        ' is March 31.
        Dim first As New Date(Now.Year, Now.Month, 1)
        CType(Member(screen, "obj_Start_Date"), DateTimePicker).Value = first
        CType(Member(screen, "obj_end_date"), DateTimePicker).Value = first.AddMonths(1).AddDays(-1)
        Click(screen, "tbtnLoad")
        Dim list As DataGridView = CType(Member(screen, "DgvMstAbsence"), DataGridView)
        ' A cell in row 0 is selected before switching to the second tab and adding a row. This
        ' leaves the screen with an unsaved change.
        list.CurrentCell = list.Item(1, 0)
        CType(Member(screen, "ftabMain"), TabControl).SelectedIndex = 1
        Click(screen, "tbtnRowAdd")
        CType(Member(screen, "DgvAbsenceovertime"), DataGridView).Focus()
        Answer(DialogResult.No)
        ' The user clicks the program list's tab.
        Tabs(shell).SelectedIndex = 0
        Application.DoEvents()
        Assert.Contains(Messages, Function(m) m.Contains("Save data changes ?"))
        ' The user right-clicks the screen's tab (not shown) and chooses Close: he is asked again; Cancel keeps the
        ' screen and its change, No closes it.
        Dim tab As Rectangle = Tabs(shell).GetTabRect(1)
        For Each answered As DialogResult In {DialogResult.Cancel, DialogResult.No}
            Answer(answered)
            ' The tab rectangle was taken before the loop, which still holds for the No pass
            ' because Cancel leaves tab 1 in place. The point 5 pixels inside it makes the right
            ' click land on the screen's tab.
            Invoke(shell, "tabScreens_MouseUp", Tabs(shell), New MouseEventArgs(MouseButtons.Right, 1, tab.X + 5, tab.Y + 5, 0))
            CType(Member(shell, "mnuClose"), ToolStripItem).PerformClick()
            Application.DoEvents()
            Assert.Contains(Messages, Function(m) m.Contains("Save data changes ?"))
            ' The screen is disposed only after No. Cancel keeps it alive for the next pass.
            Assert.Equal(answered = DialogResult.No, screen.IsDisposed)
        Next
        ' After the No pass, only the program list's tab is left.
        Assert.Equal({"Programs"}, Tabs(shell).TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        shell.Close()
    End Sub

    <Fact>
    Public Sub ScreensExceptionIsShownAndTheProgramGoesOn()
        Dim shell As TransBrowser.frmBrowser = StartShell("uiTrnPayrollPosting")
        Dim screen As Form = Hosted(shell)
        ' Record.Exception captures what the New button throws instead of failing the test.
        Dim failure As Exception = Record.Exception(Sub() Click(screen, "tbtnNew"))
        Assert.NotNull(failure)
        Answer()
        ' What the message loop does with an exception that leaves a handler.
        Application.OnThreadException(failure)
        Application.DoEvents()
        ' Exactly one message is shown, and its text equals the exception's message.
        Assert.Equal(failure.Message, Messages.Single)
        Assert.False(screen.IsDisposed)
        Assert.True(shell.Visible)
        shell.Close()
    End Sub

    <Fact>
    Public Sub OnlyAnEnabledUserWhosePasswordVerifiesIsLetIn()
        ' The staff user's stored password becomes the hash that the MD5 class's Encrypt gives for
        ' "staff1", so that sign-in with "staff1" can verify.
        Query("UPDATE master_user SET user_password = ? WHERE username = 'staff'", New IXRORA.DataHash.MD5().Encrypt("staff1"))
        Dim shell As New TransBrowser.frmBrowser
        WithSetting("UserName", "staff",
            Sub()
                WithSetting("UserPassword", "staff1", Sub() shell.LoadPrograms())
                WithSetting("UserPassword", "admin", Sub() Assert.Contains("Wrong password", Assert.Throws(Of UnauthorizedAccessException)(Function() shell.LoadPrograms()).Message))
                ' The sign-in with "staff1" filled tblPrograms, yet after the wrong password it
                ' holds 0 rows, so a failed LoadPrograms leaves no programs listed.
                Assert.Equal(0, CType(Member(shell, "tblPrograms"), DataTable).Rows.Count)
                Query("UPDATE master_user SET user_isdisabled = true WHERE username = 'staff'")
                Try
                    WithSetting("UserPassword", "staff1", Sub() Assert.Contains("disabled", Assert.Throws(Of UnauthorizedAccessException)(Function() shell.LoadPrograms()).Message))
                Finally
                    ' The user is re-enabled in the Finally, so later tests can still sign in as
                    ' staff even if the assertion fails.
                    Query("UPDATE master_user SET user_isdisabled = false WHERE username = 'staff'")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub DisabledProgramIsNotListed()
        Query("UPDATE master_program SET program_isdisabled = true WHERE program_instance = ?", "uiMstAsuransi")
        Try
            Dim shell As New TransBrowser.frmBrowser
            shell.LoadPrograms()
            ' Because the program is disabled before LoadPrograms runs, CreateProgram returns
            ' Nothing for it.
            Assert.Null(shell.CreateProgram("uiMstAsuransi"))
        Finally
            ' The program is re-enabled even when an assertion fails, so other tests can still
            ' open uiMstAsuransi.
            Query("UPDATE master_program SET program_isdisabled = false WHERE program_instance = ?", "uiMstAsuransi")
        End Try
    End Sub
End Class
