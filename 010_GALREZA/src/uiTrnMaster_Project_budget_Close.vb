' Lets a user close or reopen a project by sending a closed flag through
' wsDataset.uiTrnMaster_Closed, while the grid and the save, add-row and delete-row buttons stay
' disabled. After each retrieve, Project_Status decides which of the two toolbar buttons is
' enabled. Each click sends the project id with flag 1 or 0 and reports either success or the
' error message.
Imports System.Data.Sql
Imports System.Data.OleDb

Public Class uiTrnMaster_Project_budget_Close

    Private Sub uiTrnMaster_Project_budget_Close_FormAfterRetrive() Handles Me.FormAfterRetrive
        ' Status 0 allows only Close, 1 allows only UnClose, and 2 or 3 allow neither; any other
        ' value leaves the buttons as they were.
        Select Case Project_Status
            Case 0
                btnClosed.Enabled = True
                btnUnClosed.Enabled = False
            Case 1
                btnClosed.Enabled = False
                btnUnClosed.Enabled = True
            Case 2
                btnClosed.Enabled = False
                btnUnClosed.Enabled = False
            Case 3
                btnClosed.Enabled = False
                btnUnClosed.Enabled = False
        End Select
    End Sub

    Private Sub uiTrnMaster_Project_budget_Close_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is read-only, so Close and UnClose are the only actions added to the toolbar.
        btnClosed.Text = "Close" : btnClosed.Name = "btnClosed"
        ToolStrip1.Items.Add(btnClosed)
        btnUnClosed.Text = "UnClose" : btnUnClosed.Name = "btnUnClosed"
        ToolStrip1.Items.Add(btnUnClosed)
        btnsavetemplate.Visible = False
        DgvMstProject.AllowEditing = False
        Me.tbtnSave.Enabled = False
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False

    End Sub

    ''' <summary>
    ''' Returns True whenever the call completes, so failures surface only as exceptions, and OLE DB
    ''' errors get an "OLE DB Error" line in front.
    ''' </summary>
    Private Function Posted(ByVal project_id As String, ByVal closed_id As Integer) As Boolean
        Try
            wsDataset.uiTrnMaster_Closed(project_id, closed_id, UserName, UserNameweb, UserPassword)
        Catch oExcept As OleDb.OleDbException
            Throw New Exception("OLE DB Error" & vbCrLf & oExcept.Message)
        Catch Ex As Exception
            Throw Ex
        Finally
        End Try
        Return True
    End Function

    Private Sub btnClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosed.Click
        Try
            ' Flag 1 closes the project; the return value is ignored because errors arrive as
            ' exceptions, which are caught below.
            Posted(Me.obj_Project_id.Text, 1)
            MessageBox.Show("Project has been Closed !!!")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Sub

    Private Sub btnUnClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnClosed.Click
        Try
            ' Flag 0 reverses the close through the same call.
            Posted(Me.obj_Project_id.Text, 0)
            MessageBox.Show("Project has been UnClosed !!!")
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try

    End Sub
End Class
