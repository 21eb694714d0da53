' Extends the project master form with Close and UnClose toolbar buttons that set a project's
' closed state through the web service, and makes the form read-only by turning off grid editing,
' saving and row changes. After each retrieve, the loaded project status decides which button is
' enabled: status 2 allows closing and status 3 allows unclosing. Both buttons take the project id
' from the form and show either a confirmation or the error message.
Imports C1.Win.C1FlexGrid
Public Class uiTrnMaster_project_revisi2_Close
    Inherits uiTrnMaster_Project
    
    ''' <summary>
    ''' Sends the id, the target status and the stored credentials to the service. OLE DB errors are
    ''' rethrown with an "OLE DB Error" prefix and others are rethrown as they are, so True is
    ''' returned only when the call does not throw.
    ''' </summary>
    Private Function Posted(ByVal project_id As String, ByVal closed_id As Int32) As Boolean
        Try
            wsDataset.uiTrnMaster_Closed(project_id, closed_id, UserName, UserNameweb, UserPassword)

        Catch ex As OleDb.OleDbException
            Throw New Exception("OLE DB Error" & vbCrLf & ex.Message)
        Catch ex As Exception
            Throw ex
        Finally
        End Try
        Return True
    End Function

    Private Sub btnClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosed.Click
        Try
            Dim project_id As String = obj_Project_id.Text

            ' Status 3 is the value that the retrieve handler treats as closed, where only UnClose
            ' is enabled.
            Posted(project_id, 3)


            MessageBox.Show("Project has been Closed !!!")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
 
    Private Sub uiTrnMaster_project_revisi2_Close_FormAfterRetrive() Handles Me.FormAfterRetrive

        ' Statuses 0 and 1 disable both buttons. Values outside 0 to 3 leave the buttons as they
        ' were.
        Select Case Project_Status
            Case 0
                btnClosed.Enabled = False
                btnUnClosed.Enabled = False
            Case 1
                btnClosed.Enabled = False
                btnUnClosed.Enabled = False
            Case 2
                btnClosed.Enabled = True
                btnUnClosed.Enabled = False
            Case 3
                btnClosed.Enabled = False
                btnUnClosed.Enabled = True
        End Select

    
    End Sub

    Private Sub uiTrnMaster_project_revisi2_Close_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnClosed.Text = "Close"
        btnClosed.Name = "btnClosed"
        ' Both buttons are appended after the items the toolbar already holds.
        ToolStrip1.Items.Add(btnClosed)


        btnUnClosed.Text = "UnClose"
        btnUnClosed.Name = "btnUnClosed"
        ToolStrip1.Items.Add(btnUnClosed)

        btnsavetemplate.Visible = False
        DgvMstProject.AllowEditing = False
        tbtnSave.Enabled = False
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

    End Sub

    Private Sub btnUnClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnClosed.Click
        Try
            Dim project_id As String = obj_Project_id.Text

            ' Status 2 is the value under which Close is enabled again on the next retrieve.
            Posted(project_id, 2)


            MessageBox.Show("Project has been UnClosed !!!")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
