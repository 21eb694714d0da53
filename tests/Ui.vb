Imports System.Data.OleDb
Imports System.Reflection
<Assembly: Ui.DropsLeftDialogActions>

''' <summary>
''' Test helpers: open a screen as TransBrowser opens it, reach its controls and handlers, answer
''' its message boxes, and read the database.
''' </summary>
Public Module Ui
    Private mBrowser As TransBrowser.frmBrowser
    ''' <summary>Text of every message box shown since the last Answer call.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of DialogResult)
    Private WithEvents AnswerTimer As Timer

    Public Function Browser() As TransBrowser.frmBrowser
        If mBrowser Is Nothing Then
            mBrowser = New TransBrowser.frmBrowser
            mBrowser.LoadPrograms()
            Answer()
        End If
        Return mBrowser
    End Function

    ''' <summary>Creates a granted program's screen through TransBrowser and shows it (its Load runs).</summary>
    Public Function Open(ByVal program As String) As Form
        Dim screen As Form = Browser().CreateProgram(program)
        If screen Is Nothing Then Throw New Exception(program & " is not granted")
        AnswerOnThisThread()
        screen.Show()
        Application.DoEvents()
        Return screen
    End Function

    ''' <summary>A control, toolstrip item, table or other member of the screen, by its name.</summary>
    Public Function Member(ByVal screen As Object, ByVal name As String) As Object
        Dim t As Type = screen.GetType
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase
        While t IsNot Nothing
            Dim p As PropertyInfo = t.GetProperty(name, flags Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing AndAlso p.GetIndexParameters.Length = 0 Then Return p.GetValue(screen, Nothing)
            Dim f As FieldInfo = t.GetField(name, flags Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(screen)
            t = t.BaseType
        End While
        Throw New MissingMemberException(screen.GetType.Name, name)
    End Function

    ''' <summary>Calls a (private) method or handler of the screen.</summary>
    Public Function Invoke(ByVal screen As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim t As Type = screen.GetType
        While t IsNot Nothing
            Dim m As MethodInfo = t.GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If m IsNot Nothing Then Return m.Invoke(screen, args)
            t = t.BaseType
        End While
        Throw New MissingMethodException(screen.GetType.Name, name)
    End Function

    ''' <summary>Focuses a control of the screen and types into it, as a user does (the control left before is validated).</summary>
    Public Sub Enter(ByVal screen As Object, ByVal name As String, ByVal input As Action(Of Control))
        Dim c As Control = CType(Member(screen, name), Control)
        c.Focus()
        input(c)
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a toolbar or navigator button of the screen.</summary>
    Public Sub Click(ByVal screen As Object, ByVal name As String)
        CType(Member(screen, name), ToolStripItem).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The next message boxes are answered, in turn, with these results (OK when the queue is
    ''' empty); their texts are collected in Messages.
    ''' </summary>
    Public Sub Answer(ParamArray results() As DialogResult)
        Messages.Clear()
        Answers.Clear()
        For Each r As DialogResult In results
            Answers.Enqueue(r)
        Next
        AnswerOnThisThread()
    End Sub

    ''' <summary>
    ''' xunit may run a test on another thread than the one before (seen on a loaded machine: a message box left
    ''' open), so the answer timer is started again on the test's thread.
    ''' </summary>
    Private Sub AnswerOnThisThread()
        AnswerTimer = OnThisThread(AnswerTimer)
    End Sub

    Private ReadOnly TimerThreads As New Dictionary(Of Timer, Threading.Thread)

    ''' <summary>
    ''' A dialog timer (50 ms) ticking on the calling test's thread: the given one if it was started there, else a new
    ''' one in its place (Mono ticks a timer only in the message loop of the thread that started it).
    ''' </summary>
    Public Function OnThisThread(ByVal timer As Timer) As Timer
        If timer IsNot Nothing AndAlso TimerThreads.ContainsKey(timer) AndAlso TimerThreads(timer) Is Threading.Thread.CurrentThread Then Return timer
        If timer IsNot Nothing Then
            TimerThreads.Remove(timer)
            timer.Dispose()
        End If
        timer = New Timer With {.Interval = 50}
        TimerThreads(timer) = Threading.Thread.CurrentThread
        timer.Start()
        Return timer
    End Function

    Private Sub AnswerTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles AnswerTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim text As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue, DialogResult.OK)
            End If
        Next
    End Sub

    Private ReadOnly Drops As New List(Of Action)

    ''' <summary>A test class's way to drop the dialog actions a test queued that no dialog took; run after every test.</summary>
    Public Sub DropAfterEachTest(ByVal drop As Action)
        Drops.Add(drop)
    End Sub

    ''' <summary>
    ''' After every test the dialog actions it left are dropped (each test class's dialog timer acts on the next fitting
    ''' dialog shown, which may be a later test's, of another class).
    ''' </summary>
    <AttributeUsage(AttributeTargets.Assembly)>
    Public Class DropsLeftDialogActions
        Inherits Xunit.Sdk.BeforeAfterTestAttribute
        Public Overrides Sub After(ByVal methodUnderTest As MethodInfo)
            For Each drop As Action In Drops
                drop()
            Next
        End Sub
    End Class

    ''' <summary>Runs a query on the database (OleDb "?" parameters).</summary>
    Public Function Query(ByVal sql As String, ParamArray args() As Object) As DataTable
        Dim table As New DataTable
        Dim cmd As New OleDbCommand(sql, New OleDbConnection(TransBrowser.frmBrowser.DSN()))
        For i As Integer = 0 To args.Length - 1
            cmd.Parameters.Add(New OleDbParameter("@p" & i, OleDbType.VarChar, 80)).Value = args(i)
        Next
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(table)
        Return table
    End Function
End Module
