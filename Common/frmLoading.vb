''' <summary>
''' Small "please wait" window shown while a data helper waits for the service.
''' </summary>
Public Class frmLoading
    Inherits System.Windows.Forms.Form
    Private lblMessage As New Label

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.ControlBox = False
        Me.Size = New Size(300, 80)
        Me.Text = "Loading"
        lblMessage.Dock = DockStyle.Fill
        lblMessage.TextAlign = ContentAlignment.MiddleCenter
        lblMessage.Text = "Loading data ..."
        Me.Controls.Add(lblMessage)
    End Sub

    Public Sub SetMessage(ByVal message As String)
        If message <> "" Then lblMessage.Text = message
    End Sub
End Class
