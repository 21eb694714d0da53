' Stand-in for Microsoft's ReportViewer control (Microsoft.Reporting.WinForms.ReportViewer). It
' draws no report: after RefreshReport it lists the report's parameters (name and value) above a
' tab per data source, each holding the source's rows in a grid, so a user sees what the report
' was given. A page is one such tab. Only the members that the parts call are here.
Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private mReport As New LocalReport
        Private ReadOnly mParameters As New ListView With {.View = View.Details, .Dock = DockStyle.Top,
            .FullRowSelect = True, .HeaderStyle = ColumnHeaderStyle.Nonclickable, .Visible = False}
        Private ReadOnly mPages As New TabControl With {.Dock = DockStyle.Fill}

        Public Sub New()
            mParameters.Columns.Add("Parameter", 160)
            mParameters.Columns.Add("Value", 480)
            Controls.Add(mPages)
            Controls.Add(mParameters)
        End Sub

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return mReport
            End Get
        End Property

        Public Sub RefreshReport()
            Clear()
            For Each p As ReportParameter In mReport.Parameters
                mParameters.Items.Add(New ListViewItem(New String() {p.Name, p.Value}))
            Next
            mParameters.Height = 24 + 18 * Math.Min(6, mParameters.Items.Count)
            mParameters.Visible = mParameters.Items.Count > 0
            For Each section As KeyValuePair(Of String, DataTable) In mReport.Sections()
                Dim page As New TabPage(section.Key & " (" & section.Value.Rows.Count & ")")
                page.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True,
                    .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .DataSource = section.Value})
                mPages.TabPages.Add(page)
            Next
        End Sub

        ' The page is the tab shown, from 1; a number past either end stops at it.
        Public Property CurrentPage As Integer
            Get
                Return Math.Max(1, mPages.SelectedIndex + 1)
            End Get
            Set(value As Integer)
                If mPages.TabCount > 0 Then mPages.SelectedIndex = Math.Min(Math.Max(value, 1), mPages.TabCount) - 1
            End Set
        End Property

        ' Starts again with an empty report.
        Public Sub Reset()
            mReport = New LocalReport
            Clear()
        End Sub

        Private Sub Clear()
            mParameters.Items.Clear()
            mParameters.Visible = False
            For Each page As TabPage In mPages.TabPages.Cast(Of TabPage).ToList()
                mPages.TabPages.Remove(page)
                page.Dispose()
            Next
        End Sub

    End Class

End Namespace
