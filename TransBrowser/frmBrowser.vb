Imports System.Configuration
Imports System.Data.OleDb
Imports System.Reflection

''' <summary>
''' TransBrowser's main window: the programs granted to the signed-in user through his groups (or to
''' him directly), enabled ones only. Opening one creates program_ns.program_instance from
''' program_dll, hands it what the screens read and hosts it in a tab of this window, beside the list.
''' </summary>
Public Class frmBrowser
    Inherits Form
    Public StartProgram As String = ""
    Friend WithEvents dgvPrograms As New DataGridView
    Friend WithEvents tabScreens As New TabControl
    Friend WithEvents mnuClose As New ToolStripMenuItem("Close")
    Private ReadOnly tabMenu As New ContextMenuStrip
    Friend tblPrograms As New DataTable
    Private ReadOnly SessionId As String = Guid.NewGuid.ToString

    Private Const DSN_TEMPLATE As String = "User ID={0}; Password={1}; Data Source=""{2}""; Initial Catalog={3}; Tag with column collation when possible=False; Use Procedure for Prepare=1; Auto Translate=True; Persist Security Info=True; Provider=""SQLOLEDB.1""; Use Encryption for Data=False; Packet Size=4096"
    ''' <summary>
    ''' Programs ticked for the user (009's uiMstUserProgram) within a group he belongs to, that the
    ''' group still grants (009's uiMstGroup); disabled programs and groups are left out.
    ''' </summary>
    Private Const PROGRAMS_SQL As String =
        "SELECT p.program_id, p.program_title, p.program_dll, p.program_ns, p.program_instance, p.program_parameter " &
        "FROM master_program p WHERE coalesce(p.program_isdisabled, false) = false AND p.program_id IN (" &
        "SELECT up.program_id FROM master_userprogram up " &
        "JOIN master_groupuser gu ON gu.group_id = up.group_id AND gu.username = up.username " &
        "JOIN master_groupprogram gp ON gp.group_id = up.group_id AND gp.program_id = up.program_id " &
        "JOIN master_group g ON g.group_id = up.group_id " &
        "WHERE coalesce(g.group_isdisabled, false) = false AND up.username = ?) ORDER BY p.program_title"

    Public Sub New()
        Me.Text = "TransBrowser - " & Setting("UserName")
        Me.Size = New Size(1100, 800)
        dgvPrograms.Dock = DockStyle.Fill
        dgvPrograms.ReadOnly = True
        dgvPrograms.AllowUserToAddRows = False
        dgvPrograms.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvPrograms.AutoGenerateColumns = False
        dgvPrograms.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "program_title", .DataPropertyName = "program_title", .HeaderText = "Program", .Width = 300})
        dgvPrograms.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "program_instance", .DataPropertyName = "program_instance", .HeaderText = "Screen", .Width = 200})
        tabScreens.Dock = DockStyle.Fill
        tabScreens.TabPages.Add("Programs")
        tabScreens.TabPages(0).Controls.Add(dgvPrograms)
        tabMenu.Items.Add(mnuClose)
        AddHandler Me.Disposed, Sub() tabMenu.Dispose()
        Me.Controls.Add(tabScreens)
        ' An exception that leaves a screen's handler shows its message and the program goes on, as .NET's
        ' default does (under Mono it would end the program).
        If Not ErrorsShown Then AddHandler Application.ThreadException, AddressOf ShowScreenError
        ErrorsShown = True
    End Sub

    Private Shared ErrorsShown As Boolean

    Public Shared Sub ShowScreenError(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        MessageBox.Show(e.Exception.Message, "TransBrowser", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>TransBrowser's settings (TransBrowser.exe.config), also when the tests load it.</summary>
    Private Shared ReadOnly Config As Configuration = ConfigurationManager.OpenExeConfiguration(GetType(frmBrowser).Assembly.Location)

    Public Shared Function Setting(ByVal key As String) As String
        Dim item As KeyValueConfigurationElement = Config.AppSettings.Settings(key)
        Return If(item Is Nothing, "", item.Value)
    End Function

    Public Shared Function DSN() As String
        Return String.Format(DSN_TEMPLATE, Setting("DbUser"), Setting("DbPassword"), Setting("DbServer"), Setting("DbName"))
    End Function

    ''' <summary>
    ''' Signs the user of the settings in: he must exist, be enabled (009's uiMstUser) and his UserPassword must
    ''' verify against the hash uiMstUser stored (011's MD5). Returns why he is refused, or "".
    ''' </summary>
    Public Function SignIn() As String
        Dim user As New DataTable
        Dim cmd As New OleDbCommand("SELECT user_password, coalesce(user_isdisabled, false) AS user_isdisabled FROM master_user WHERE username = ?", New OleDbConnection(DSN()))
        cmd.Parameters.Add(New OleDbParameter("@username", OleDbType.VarChar, 80)).Value = Setting("UserName")
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(user)
        If user.Rows.Count = 0 Then Return "User " & Setting("UserName") & " does not exist"
        If CBool(user.Rows(0)("user_isdisabled")) Then Return "User " & Setting("UserName") & " is disabled"
        Dim verified As Boolean
        Try
            verified = New IXRORA.DataHash.MD5().Verify(Setting("UserPassword"), user.Rows(0)("user_password").ToString)
        Catch ex As Exception
            ' A hash that is not the MD5 class's (an empty one, say) verifies no password.
        End Try
        If Not verified Then Return "Wrong password for user " & Setting("UserName")
        Return ""
    End Function

    ''' <summary>The programs granted to the signed-in user; none, and an exception saying why, when he is refused.</summary>
    Public Function LoadPrograms() As DataTable
        tblPrograms = New DataTable
        Dim refused As String = SignIn()
        If refused <> "" Then
            dgvPrograms.DataSource = tblPrograms
            Throw New UnauthorizedAccessException(refused)
        End If
        Dim cmd As New OleDbCommand(PROGRAMS_SQL, New OleDbConnection(DSN()))
        cmd.Parameters.Add(New OleDbParameter("@username", OleDbType.VarChar, 80)).Value = Setting("UserName")
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(tblPrograms)
        dgvPrograms.DataSource = tblPrograms
        Return tblPrograms
    End Function

    ''' <summary>
    ''' Creates the screen of a granted program (by program_id or program_instance) as the shell
    ''' hands it over; Nothing when the program is not listed.
    ''' </summary>
    Public Function CreateProgram(ByVal program As String) As Form
        For Each row As DataRow In tblPrograms.Rows
            If row("program_id").ToString = program OrElse String.Equals(row("program_instance").ToString, program, StringComparison.OrdinalIgnoreCase) Then
                Return CreateProgram(row)
            End If
        Next
        Return Nothing
    End Function

    Public Function CreateProgram(ByVal row As DataRow) As Form
        Dim dllPath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, row("program_dll").ToString)
        Dim asm As Assembly = Assembly.LoadFrom(dllPath)
        Dim screen As Form = CType(asm.CreateInstance(row("program_ns").ToString & "." & row("program_instance").ToString, True), Form)
        screen.Name = "MainControl"
        ' The shell's values go to the screens that take them (a plain Form such as 001's uiUploadData takes none).
        For Each value As KeyValuePair(Of String, Object) In New Dictionary(Of String, Object) From {
                {"Browser", Me}, {"Parameter", "PROGID=" & row("program_id").ToString & ";SESSIONID=" & SessionId & ";" & row("program_parameter").ToString},
                {"DSN", DSN()}, {"ServiceUrl", Setting("ServiceUrl")}, {"UserName", Setting("UserName")}, {"UserNameweb", Setting("UserNameweb")},
                {"UserPassword", Setting("UserPassword")}, {"SptServer", Setting("SptServer")}, {"DllServer", Setting("DllServer")},
                {"proxy", Setting("proxy")}, {"proxyip", Setting("proxyip")}, {"proxyport", Setting("proxyport")}}
            If screen.GetType.GetMember(value.Key, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase).Length > 0 Then
                CallByName(screen, value.Key, CallType.Let, value.Value)
            End If
        Next
        screen.Text = row("program_title").ToString
        Return screen
    End Function

    ''' <summary>
    ''' Shows a created screen in a tab of this window, as the screens expect to be hosted; choosing another tab
    ''' leaves it (its Leave handlers run), closing it removes its tab.
    ''' </summary>
    Public Sub ShowProgram(ByVal screen As Form)
        screen.TopLevel = False
        screen.FormBorderStyle = FormBorderStyle.None
        screen.Dock = DockStyle.Fill
        Dim page As New TabPage(screen.Text)
        page.Controls.Add(screen)
        tabScreens.TabPages.Add(page)
        AddHandler screen.FormClosed, Sub()
                                          page.Controls.Remove(screen)
                                          tabScreens.TabPages.Remove(page)
                                      End Sub
        screen.Show()
        tabScreens.SelectedTab = page
    End Sub

    Private Sub frmBrowser_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Try
            LoadPrograms()
            If StartProgram <> "" Then
                Dim screen As Form = CreateProgram(StartProgram)
                If screen Is Nothing Then
                    MessageBox.Show("Program " & StartProgram & " is not granted to " & Setting("UserName"), "TransBrowser")
                Else
                    ShowProgram(screen)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TransBrowser")
        End Try
    End Sub

    ''' <summary>
    ''' Choosing another tab leaves the screen hosted on the page left, as focus leaving it does on .NET; Mono
    ''' raises no Leave for a form hosted in another, so the shell raises it (the screens ask to save there).
    ''' </summary>
    Private Sub tabScreens_Deselected(ByVal sender As Object, ByVal e As TabControlEventArgs) Handles tabScreens.Deselected
        Dim screen As Form = If(e.TabPage Is Nothing, Nothing, e.TabPage.Controls.OfType(Of Form).FirstOrDefault)
        If screen IsNot Nothing AndAlso Not screen.IsDisposed Then
            GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(screen, {EventArgs.Empty})
        End If
    End Sub

    ''' <summary>A right click on a screen's tab offers Close, which closes the screen (and so its tab); the Programs tab has none.</summary>
    Private Sub tabScreens_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tabScreens.MouseUp
        If e.Button <> MouseButtons.Right Then Exit Sub
        For i As Integer = 1 To tabScreens.TabPages.Count - 1
            If tabScreens.GetTabRect(i).Contains(e.Location) Then
                mnuClose.Tag = tabScreens.TabPages(i)
                tabMenu.Show(tabScreens, e.Location)
            End If
        Next
    End Sub

    ''' <summary>Closes the screen; one with changes asks to save them there and may stay open (its FormClosing).</summary>
    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClose.Click
        Dim screen As Form = CType(mnuClose.Tag, TabPage).Controls.OfType(Of Form).FirstOrDefault
        If screen IsNot Nothing Then screen.Close()
    End Sub

    Private Sub dgvPrograms_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvPrograms.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            ShowProgram(CreateProgram(CType(dgvPrograms.Rows(e.RowIndex).DataBoundItem, DataRowView).Row))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TransBrowser")
        End Try
    End Sub
End Class
