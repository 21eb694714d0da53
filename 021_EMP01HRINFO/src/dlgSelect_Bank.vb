' Lets the user pick banks and returns them to the caller. On form load the grid's five columns
' are defined. The Load button fills tbl_Bank through frmUI.DataFill and binds it to the grid, and
' clicking a row ticks its check cell. OK copies the id and name of each ticked row into a new
' table and stores it in myRetObj, wrapped in a Collection under the key "tblBank".
Imports System.Windows.Forms
Public Class dlgSelect_Bank
  Inherits dlgBase
  Private CloseButtonIsPressed As Boolean
  Private tbl_Bank As DataTable = clsDataset.CreateTblMstBank
  Private tbl_Bank_temp As DataTable = clsDataset.CreateTblMstBank
  Private mRequirement As String
#Region "Format UI"
  Private Function FormatDgvMstBank(ByRef objDgv As DataGridView) As Boolean
    CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "Bank_isplus", "Bank_isplus", "Bank_isplus", 100)

    objDgv.Columns.Clear()

    With objDgv.Columns
      'Add columns to your DataGridView
      .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "check", "Select", "check", 100) _
                                         , CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Bank_id", "ID", "Bank_id", 100) _
                                         , CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Bank_name", "Bank", "Bank_name", 100) _
                                         , CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "Bank_istax", "IsTax", "Bank_istax", 100) _
                                         , CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "Bank_isplus", "IsPlus", "Bank_isplus", 100) _
                                         })
    End With

    objDgv.AllowUserToAddRows = False
    objDgv.AllowUserToDeleteRows = False
    objDgv.AllowUserToResizeRows = False
    objDgv.AutoGenerateColumns = False
    ' Because the grid is read-only, the check column is set only by DgvBank_CellClick, which can
    ' tick a row but never untick it.
    objDgv.ReadOnly = True

    objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
  End Function
  Private Function InitLayoutUI() As Boolean
    FormatDgvMstBank(DgvBank)
  End Function
#End Region

#Region "Button Click"
  Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
    mRequirement = requirement_id
  End Function
  Private Sub OK_Button_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles OK_Button.Click
    Dim myCol As New Collection
    Dim objButton As Button = CType(sender, Button)
    Dim LoopVar As Integer

    Dim tbl_Bank_select As New DataTable


    If objButton.Name = "OK_Button" Then
      CloseButtonIsPressed = True
      Dim myDataRow As DataRow

      tbl_Bank_select.Clear()

      tbl_Bank_select.Columns.Add("bank_id")
      tbl_Bank_select.Columns.Add("bank_name")

      For LoopVar = 0 To DgvBank.Rows.Count - 1
        ' A row that was never clicked has no True value in its check cell, so it is left out.
        If DgvBank.Rows(LoopVar).Cells("check").Value = True Then
          myDataRow = tbl_Bank_select.NewRow
          ' Grid column lookup by name ignores case, so "bank_id" finds the column named
          ' "Bank_id".
          myDataRow.Item("bank_id") = DgvBank.Rows(LoopVar).Cells("bank_id").Value
          myDataRow.Item("bank_name") = DgvBank.Rows(LoopVar).Cells("bank_name").Value
          tbl_Bank_select.Rows.Add(myDataRow)
        End If
      Next LoopVar
    Else
      CloseButtonIsPressed = False
    End If
    Me.Close()
    ' Copy gives the caller its own table, separate from the local one.
    myCol.Add(tbl_Bank_select.Copy, "tblBank") 'one dgv 1 table
    myRetObj = myCol
    Me.Close()
  End Sub
  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub
  Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Clears the temp table, then appends one blank row through its binding manager and commits
    ' it, so the table holds exactly one empty row.
    Me.tbl_Bank_temp.Clear()
    Me.BindingContext(tbl_Bank_temp).EndCurrentEdit()
    Me.BindingContext(tbl_Bank_temp).AddNew()
    Me.BindingContext(tbl_Bank_temp).EndCurrentEdit()
    InitLayoutUI()
  End Sub
#End Region

#Region "Private Button Click"
  Private Sub btn_Load_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_load.Click
    Dim Msg As String = ""
    Try

      ' Refills tbl_Bank with the "gcMstBank_Select" query, passing two empty arguments. If this
      ' throws, the message box shows the error and the grid keeps its earlier data source.
      Call frmUI.DataFill(Me.tbl_Bank, "gcMstBank_Select", "", "")
      Me.DgvBank.DataSource = Me.tbl_Bank

    Catch ex As Exception
      MsgBox(ex.Message)

    End Try
  End Sub
#End Region


  Private Sub DgvBank_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvBank.CellClick
    Dim selectIndex As Integer

    selectIndex = e.RowIndex
    ' A click on the column header gives RowIndex -1, which would be out of range for Rows.
    If selectIndex <> -1 Then
      Me.DgvBank.Rows(selectIndex).Cells("check").Value = True
    End If

  End Sub
End Class
