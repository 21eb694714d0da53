' Turns the inherited project master form into a read-only view for closing and reopening a
' project. On load it adds Close and UnClose buttons to the toolbar and turns off editing and
' saving. After each record retrieval it enables one button according to the project's status.
' Each click sends the project id and a target status to the web service through Posted.
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports System.Security
Imports System.Drawing
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports GALREZA.wsDataset
Imports FlatTabControl
Public Class uiTrnMaster_project_revisi1_Close
    Inherits uiTrnMaster_Project


#Region "Public Function and Procedures"
    ''' <summary>
    ''' Returns True only when the service call completes; any failure is rethrown, with OLE DB
    ''' errors reworded, so the click handlers show the message instead.
    ''' </summary>
    Private Function Posted(ByVal project_id As String, ByVal closed_id As Integer) As Boolean
        Try
            wsDataset.uiTrnMaster_Closed(project_id, closed_id, UserName, UserNameweb, UserPassword)
        Catch ex1 As OleDbException
            Throw New Exception("OLE DB Error" & vbCrLf & ex1.Message)
        Catch ex As Exception
            Throw ex
        Finally
        End Try
        Return True
    End Function


    Private Sub btnClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosed.Click
        Try
            ' Passes 2, the status under which the form later enables only UnClose.
            Posted(obj_Project_id.Text, 2)
            MessageBox.Show("Project has been Closed !!!")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub uiTrnMaster_project_revisi1_Close_FormAfterRetrive() Handles MyBase.FormAfterRetrive
        ' Status 1 allows only closing and 2 only reopening; 0 and 3 disable both buttons, and any
        ' other value leaves them unchanged.
        Select Case Project_Status
            Case 0
                btnClosed.Enabled = False
                btnUnClosed.Enabled = False
            Case 1
                btnClosed.Enabled = True
                btnUnClosed.Enabled = False
            Case 2
                btnClosed.Enabled = False
                btnUnClosed.Enabled = True
            Case 3
                btnClosed.Enabled = False
                btnUnClosed.Enabled = False
        End Select
    End Sub

    Private Sub uiTrnMaster_project_revisi1_Close_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnClosed.Text = "Close"
        btnClosed.Name = "btnClosed"
        ToolStrip1.Items.Add(btnClosed)

        btnUnClosed.Text = "UnClose"
        btnUnClosed.Name = "btnUnClosed"
        ToolStrip1.Items.Add(btnUnClosed)


        ' Template saving, grid editing and row actions are hidden or disabled, so this form
        ' changes only the project's status.
        Me.btnsavetemplate.Visible = False

        Me.DgvMstProject.AllowEditing = False
        Me.tbtnSave.Enabled = False
        Me.tbtnRowAdd.Enabled = False
        Me.tbtnRowDel.Enabled = False
    End Sub

    Private Sub btnUnClosed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnClosed.Click
        Try
            ' Passes 1, the status under which only Close is enabled.
            Posted(obj_Project_id.Text, 1)
            MessageBox.Show("Project has been UnClosed !!!")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
