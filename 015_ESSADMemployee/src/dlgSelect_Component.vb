''' <summary>
''' Lets the user tick pay components in a grid and returns the ticked IDs and names through
''' myRetObj. The Load handler lays out DgvComponent with a Select tick column followed by the
''' component columns. btn_load fills tbl_Component through frmUI.DataFill and binds it, so the grid
''' shows nothing until that button is pressed. Each click on a data row flips its tick. OK_Button
''' gathers the ticked rows into a component_id/component_name table and puts a copy in a Collection
''' under "tblComp" before closing. Cancel only sets DialogResult.Cancel and closes.
''' </summary>
Public Class dlgSelect_Component
    Inherits dlgBase
    Private CloseButtonIsPressed As Boolean
    Dim mDataFiller As clsDataFiller
    Dim tbl_Component As DataTable = clsDataset.CreateTblMstComponent
    Dim tbl_Component_temp As DataTable = clsDataset.CreateTblMstComponent
    Dim mRequirement As String

    Private Function FormatDgvMstComponent(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn _
                    (New DataGridViewCheckBoxColumn, "component_isplus", "component_isplus", "component_isplus", 100)
        With objDgv

            .Columns.Clear()
            ' The names "check", "component_id" and "component_name" are what OK_Button_Click uses
            ' to read cells. Clearing the collection first keeps a repeated call from stacking a
            ' second set of columns.
            .Columns.AddRange(
                 CreateDataGridViewColumn _
                    (New DataGridViewCheckBoxColumn, "check", "Select", "check", 100),
                 CreateDataGridViewColumn _
                    (New DataGridViewTextBoxColumn, "component_id", "ID", "component_id", 100),
                 CreateDataGridViewColumn _
                    (New DataGridViewTextBoxColumn, "component_name", "Component", "component_name", 100),
                 CreateDataGridViewColumn _
                    (New DataGridViewCheckBoxColumn, "component_istax", "IsTax", "component_istax", 100),
                 CreateDataGridViewColumn _
                    (New DataGridViewCheckBoxColumn, "component_isplus", "IsPlus", "component_isplus", 100)
            )
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' This keeps binding from adding extra columns for other fields of tbl_Component
            ' beyond the five defined here.
            .AutoGenerateColumns = False
            ' The user cannot toggle ticks directly. A row is ticked only by the CellClick
            ' handler, and clicking a ticked row again clears its tick.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
    End Function
    Private Function InitLayoutUI() As Boolean

        FormatDgvMstComponent(DgvComponent)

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
            ' The result table holds only these two untyped columns, whatever types the grid cells
            ' hold.
            temptbl.Columns.Add("component_id")
            temptbl.Columns.Add("component_name")
            ' Every grid row is a component because adding rows is disabled. If the grid was never
            ' loaded, the loop does not run and an empty table is returned.
            For inti = 0 To DgvComponent.Rows.Count - 1

                ' A row that was never clicked has no True value and is skipped.
                If DgvComponent.Rows(inti).Cells("check").Value = True Then

                    DR = temptbl.NewRow
                    DR.Item("component_id") = DgvComponent.Rows(inti).Cells("component_id").Value
                    DR.Item("component_name") = DgvComponent.Rows(inti).Cells("component_name").Value
                    temptbl.Rows.Add(DR)

                End If

            Next
        Else
            CloseButtonIsPressed = False
        End If
        Me.Close()
        ' Callers must look up the result by "tblComp", not the "tblBank" key used by the bank
        ' dialog. Copy detaches the returned table from temptbl.
        mCollection.Add(temptbl.Copy(), "tblComp")
        myRetObj = mCollection
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tbl_Component_temp.Clear()
        ' This commits pending edits on tbl_Component_temp, appends one blank row through the
        ' binding manager and commits it. Because the table was cleared just before, it holds
        ' exactly that row afterwards.
        BindingContext(tbl_Component_temp).EndCurrentEdit()
        BindingContext(tbl_Component_temp).AddNew()
        BindingContext(tbl_Component_temp).EndCurrentEdit()

        InitLayoutUI()
    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim Message As String = ""
        Try
            ' Any exception from the fill or the binding is caught and shown in a message box, and
            ' the grid's previous DataSource stays in place.
            frmUI.DataFill(tbl_Component, "gcMstComponent_Select", "", "")

            DgvComponent.DataSource = tbl_Component

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Dgvcomponent_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvComponent.CellClick
        ' Clicks on the column header arrive with RowIndex -1 and are ignored.
        If e.RowIndex <> -1 Then
            Dim checkCell As DataGridViewCell = DgvComponent.Rows.Item(e.RowIndex).Cells("check")
            ' Any value that is not a Boolean, such as Nothing or DBNull, is treated as unticked.
            ' For example, Nothing becomes True, and True becomes False.
            checkCell.Value = Not (TypeOf checkCell.Value Is Boolean AndAlso CBool(checkCell.Value))
        End If
    End Sub
End Class
