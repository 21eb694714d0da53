''' <summary>
''' Lets the user tick banks in a grid and passes the ticked IDs and names back through myRetObj. On
''' Load, DgvBank gets a Select tick column ahead of the bank columns, and the grid stays empty
''' until btn_load fills tbl_Bank through frmUI.DataFill and binds it. Clicking any data row flips
''' that row's tick. OK_Button copies the ticked rows into a new table, stores it in a Collection
''' under the key "tblBank" and closes the form. Cancel closes with DialogResult.Cancel and sets no
''' result.
''' </summary>
Public Class dlgSelect_Bank
    Inherits dlgBase
    Private CloseButtonIsPressed As Boolean
    Dim mDataFiller As clsDataFiller
    Dim tbl_Bank As DataTable = clsDataset.CreateTblMstBank
    Dim tbl_Bank_temp As DataTable = clsDataset.CreateTblMstBank
    Dim mRequirement As String

    Private Function FormatDgvMstBank(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn _
                    (New DataGridViewCheckBoxColumn, "Bank_isplus", "Bank_isplus", "Bank_isplus", 100)
        With objDgv

            .Columns.Clear()
            ' Clearing first lets a second call rebuild the same five columns without duplicates.
            ' OK_Button_Click finds cells by the names "check", "bank_id" and "bank_name", and
            ' DataGridView column-name lookup ignores case, so "Bank_id" still matches.
            .Columns.AddRange(
                 CreateDataGridViewColumn _
                    (New DataGridViewCheckBoxColumn, "check", "Select", "check", 100),
                 CreateDataGridViewColumn _
                    (New DataGridViewTextBoxColumn, "Bank_id", "ID", "Bank_id", 100),
                 CreateDataGridViewColumn _
                    (New DataGridViewTextBoxColumn, "Bank_name", "Bank", "Bank_name", 100),
                 CreateDataGridViewColumn _
                    (New DataGridViewCheckBoxColumn, "Bank_istax", "IsTax", "Bank_istax", 100),
                 CreateDataGridViewColumn _
                    (New DataGridViewCheckBoxColumn, "Bank_isplus", "IsPlus", "Bank_isplus", 100)
            )
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' Without this, binding tbl_Bank would add a column for every table field next to
            ' these five.
            .AutoGenerateColumns = False
            ' The user cannot toggle ticks directly. A row is ticked or cleared only by the
            ' CellClick handler.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
    End Function
    Private Function InitLayoutUI() As Boolean

        FormatDgvMstBank(DgvBank)

    End Function
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id

    End Function
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim DR As DataRow
        Dim mCollection As New Collection
        Dim btn As Button = CType(sender, Button)
        Dim inti As Integer
        Dim temptbl As New DataTable

        If btn.Name = "OK_Button" Then
            CloseButtonIsPressed = True
            temptbl.Clear()
            temptbl.Columns.Add("bank_id")
            temptbl.Columns.Add("bank_name")
            ' The user cannot add rows, so every grid row holds a bank. Pressing OK before loading
            ' gives an empty table.
            For inti = 0 To DgvBank.Rows.Count - 1

                ' Only cells that read True are copied. An untouched cell counts as not ticked.
                If DgvBank.Rows(inti).Cells("check").Value = True Then

                    DR = temptbl.NewRow
                    DR.Item("bank_id") = DgvBank.Rows(inti).Cells("bank_id").Value
                    DR.Item("bank_name") = DgvBank.Rows(inti).Cells("bank_name").Value
                    temptbl.Rows.Add(DR)

                End If

            Next
        Else
            CloseButtonIsPressed = False
        End If
        Me.Close()
        ' The caller reads the result by the key "tblBank". Copy hands over a separate table with
        ' the same two columns and rows.
        mCollection.Add(temptbl.Copy(), "tblBank")
        myRetObj = mCollection
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tbl_Bank_temp.Clear()
        ' Through the form's currency manager for tbl_Bank_temp, this commits any pending edit,
        ' then adds one blank row and commits it. The table is emptied first, so it ends with that
        ' single row.
        BindingContext(tbl_Bank_temp).EndCurrentEdit()
        BindingContext(tbl_Bank_temp).AddNew()
        BindingContext(tbl_Bank_temp).EndCurrentEdit()

        InitLayoutUI()
    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim Message As String = ""
        Try
            ' A failure in the fill or the bind lands in the Catch, which only shows the message.
            ' The grid keeps whatever it showed before.
            frmUI.DataFill(tbl_Bank, "gcMstBank_Select", "", "")

            DgvBank.DataSource = tbl_Bank

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DgvBank_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvBank.CellClick
        ' RowIndex is -1 for a header click, which must not toggle anything.
        If e.RowIndex <> -1 Then
            Dim chk As DataGridViewCell = DgvBank.Rows.Item(e.RowIndex).Cells("check")
            ' Nothing and DBNull count as unticked, so the first click on a fresh row sets True,
            ' and the next click sets False.
            chk.Value = Not (chk.Value IsNot Nothing AndAlso Not IsDBNull(chk.Value) AndAlso CBool(chk.Value))
        End If
    End Sub
End Class
