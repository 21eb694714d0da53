''' <summary>
''' Builds an advanced-search criteria over the columns of a list's table: pick a column, an
''' operator and a value, Add appends the condition (joined with AND), OK returns the text.
''' </summary>
Public Class dlgQueryBuilder
    Inherits System.Windows.Forms.Form
    Friend cboColumn As New ComboBox
    Friend cboOperator As New ComboBox
    Friend txtValue As New TextBox
    Friend WithEvents btnAdd As New Button
    Friend txtCriteria As New TextBox
    Friend btnOK As New Button
    Friend btnCancel As New Button
    Private mTable As DataTable
    ''' <summary>
    ''' Keeps the criteria handed to Init, so that OpenDialog can return it unchanged when the
    ''' dialog is cancelled and any edits in the box are dropped.
    ''' </summary>
    Private mCriteria As String = ""

    Public Sub New()
        Me.Text = "Query Builder"
        Me.ClientSize = New Size(460, 220)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        cboColumn.DropDownStyle = ComboBoxStyle.DropDownList
        cboColumn.SetBounds(10, 10, 160, 21)
        cboOperator.DropDownStyle = ComboBoxStyle.DropDownList
        cboOperator.Items.AddRange(New Object() {"=", "<>", ">", ">=", "<", "<=", "LIKE"})
        cboOperator.SelectedIndex = 0
        cboOperator.SetBounds(175, 10, 60, 21)
        txtValue.SetBounds(240, 10, 140, 21)
        btnAdd.Text = "Add"
        btnAdd.SetBounds(385, 9, 65, 23)
        txtCriteria.Multiline = True
        txtCriteria.SetBounds(10, 40, 440, 135)
        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(295, 185, 75, 25)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(375, 185, 75, 25)
        Me.Controls.AddRange(New Control() {cboColumn, cboOperator, txtValue, btnAdd, txtCriteria, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    ''' <summary>
    ''' Init must run before Add is clicked, because btnAdd_Click looks up its column in mTable. The
    ''' column list is rebuilt on each call, and a table with no columns leaves nothing selected, so
    ''' Add then does nothing.
    ''' </summary>
    Public Sub Init(ByVal criteria As String, ByVal table As DataTable)
        mCriteria = criteria
        mTable = table
        txtCriteria.Text = criteria
        cboColumn.Items.Clear()
        For Each col As DataColumn In table.Columns
            cboColumn.Items.Add(col.ColumnName)
        Next
        If cboColumn.Items.Count > 0 Then cboColumn.SelectedIndex = 0
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        If cboColumn.SelectedItem Is Nothing Then Exit Sub
        Dim col As DataColumn = mTable.Columns(CStr(cboColumn.SelectedItem))
        Dim value As String = txtValue.Text
        ' A column of any type other than String, DateTime or Boolean is written bare. Those three
        ' types, and any LIKE value, are quoted with single quotes doubled, so O'Neil becomes
        ' 'O''Neil'.
        Dim numeric As Boolean = col.DataType IsNot GetType(String) AndAlso col.DataType IsNot GetType(DateTime) AndAlso col.DataType IsNot GetType(Boolean)
        If Not numeric OrElse CStr(cboOperator.SelectedItem) = "LIKE" Then value = "'" & Replace(value, "'", "''") & "'"
        Dim condition As String = col.ColumnName & " " & CStr(cboOperator.SelectedItem) & " " & value
        ' The first condition replaces a blank box and later ones are appended with AND, giving,
        ' for example, "qty > 5 AND name LIKE 'A%'".
        txtCriteria.Text = IIf(Trim(txtCriteria.Text) = "", condition, txtCriteria.Text & " AND " & condition).ToString
    End Sub

    Public Function OpenDialog(ByVal owner As IWin32Window) As String
        ' OK returns the box's text as it stands, including anything typed into it by hand.
        If Me.ShowDialog(owner) = DialogResult.OK Then Return txtCriteria.Text
        Return mCriteria
    End Function
End Class
