''' <summary>
''' The shell: lists the programs the database grants the user and opens them.
''' Usage: TransBrowser.exe [program_instance | program_id] opens that program at start.
''' </summary>
Module Program
    Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Dim browser As New frmBrowser
        If args.Length > 0 Then browser.StartProgram = args(0)
        Application.Run(browser)
    End Sub
End Module
