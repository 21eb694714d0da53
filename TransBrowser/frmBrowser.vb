Imports System.Configuration
Imports System.Data.OleDb
Imports System.Reflection

''' <summary>
''' TransBrowser's main window: the programs granted to the user through his groups (or to him
''' directly), enabled ones only. Opening one creates program_ns.program_instance from
''' program_dll and hands it what the screens read.
''' </summary>
Public Class frmBrowser
    Inherits Form
    Public StartProgram As String = ""
    Friend WithEvents dgvPrograms As New DataGridView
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
        Me.Size = New Size(600, 500)
        dgvPrograms.Dock = DockStyle.Fill
        dgvPrograms.ReadOnly = True
        dgvPrograms.AllowUserToAddRows = False
        dgvPrograms.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvPrograms.AutoGenerateColumns = False
        dgvPrograms.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "program_title", .DataPropertyName = "program_title", .HeaderText = "Program", .Width = 300})
        dgvPrograms.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "program_instance", .DataPropertyName = "program_instance", .HeaderText = "Screen", .Width = 200})
        Me.Controls.Add(dgvPrograms)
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

    Public Function LoadPrograms() As DataTable
        tblPrograms = New DataTable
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
        Dim screen As Object = asm.CreateInstance(row("program_ns").ToString & "." & row("program_instance").ToString, True)
        screen.Browser = Me
        screen.Name = "MainControl"
        screen.Parameter = "PROGID=" & row("program_id").ToString & ";SESSIONID=" & SessionId & ";" & row("program_parameter").ToString
        screen.DSN = DSN()
        screen.ServiceUrl = Setting("ServiceUrl")
        screen.UserName = Setting("UserName")
        screen.UserNameweb = Setting("UserNameweb")
        screen.UserPassword = Setting("UserPassword")
        screen.SptServer = Setting("SptServer")
        screen.DllServer = Setting("DllServer")
        screen.proxy = Setting("proxy")
        screen.proxyip = Setting("proxyip")
        screen.proxyport = Setting("proxyport")
        screen.Text = row("program_title").ToString
        Return CType(screen, Form)
    End Function

    Private Sub frmBrowser_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Try
            LoadPrograms()
            If StartProgram <> "" Then
                Dim screen As Form = CreateProgram(StartProgram)
                If screen Is Nothing Then
                    MessageBox.Show("Program " & StartProgram & " is not granted to " & Setting("UserName"), "TransBrowser")
                Else
                    screen.Show()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TransBrowser")
        End Try
    End Sub

    Private Sub dgvPrograms_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvPrograms.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            CreateProgram(CType(dgvPrograms.Rows(e.RowIndex).DataBoundItem, DataRowView).Row).Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TransBrowser")
        End Try
    End Sub
End Class
