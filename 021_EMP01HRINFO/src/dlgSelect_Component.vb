''' <summary>
''' A dialog that lets the user pick components from a grid and hands the picks back as a table. On
''' load, it adds a blank row to a temporary table and builds the grid columns. The load button then
''' fills tbl_Component and binds it to the grid. Clicking a row marks its check cell. OK copies the
''' id and name of each checked row into a new two-column table, wraps a copy of it in a Collection
''' under the key "tblComp", and stores that in myRetObj for the caller.
''' </summary>
Public Class dlgSelect_Component
    Inherits EMP01HRINFO.dlgBase
    Private CloseButtonIsPressed As Boolean
#Region "Datafiller"
    Private mDataFiller As EMP01HRINFO.clsDataFiller
#End Region
#Region "Declare Table"
    Private tbl_Component As DataTable = clsDataset.CreateTblMstComponent
    Private tbl_Component_temp As DataTable = clsDataset.CreateTblMstComponent
#End Region
#Region "Local Variables"
    Private mRequirement As String
#End Region

#Region "Create DataGridView"
    ''' <summary>
    ''' All existing columns are cleared and replaced with five fixed ones. AutoGenerateColumns is
    ''' set to False, so a later DataSource adds no extra columns for other fields in the table.
    ''' </summary>
    Private Function FormatDgvMstComponent(ByRef objDgv As DataGridView) As Boolean

        CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_isplus", "component_isplus", "component_isplus", 100)

        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100), _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_id", "ID", "component_id", 100), _
                CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "component_name", "Component", "component_name", 100), _
                         CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_istax", "IsTax", "component_istax", 100), _
                         CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "component_isplus", "IsPlus", "component_isplus", 100) _
                })
        End With

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        objDgv.AutoGenerateColumns = False
        ' The grid is read-only, so the user cannot tick the check column directly. It is set only
        ' by the CellClick handler, which only sets it to True, so a checked row stays checked.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function
#End Region
#Region "initial Layout UI"
    Private Function InitLayoutUI() As Boolean

        FormatDgvMstComponent(DgvComponent)

    End Function
#End Region

    ''' <summary>
    ''' Only stores the id in mRequirement. The function returns its default value, False.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean


        mRequirement = requirement_id


    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim myTempCol As New Collection
        Dim myButtonSender As System.Windows.Forms.Button
        myButtonSender = CType(sender, System.Windows.Forms.Button)
        Dim dgView As DataTable = New DataTable
        Dim nextrow As DataRow
        ' Only the OK button collects rows; any other sender just records that the close button
        ' was not pressed.
        If myButtonSender.Name = "OK_Button" Then
            CloseButtonIsPressed = True
            dgView.Clear()
            dgView.Columns.Add("component_id")
            dgView.Columns.Add("component_name")

            Dim row As Integer
            ' Rows are copied in grid order. For example, if rows 0 and 2 of three are checked,
            ' dgView gets two rows: row 0's values, then row 2's.
            For row = 0 To DgvComponent.Rows.Count - 1
                If DgvComponent.Rows(row).Cells("check").Value = True Then
                    nextrow = dgView.NewRow
                    nextrow("component_id") = DgvComponent.Rows(row).Cells("component_id").Value
                    nextrow("component_name") = DgvComponent.Rows(row).Cells("component_name").Value

                    dgView.Rows.Add(nextrow)

                End If
            Next
        Else
            CloseButtonIsPressed = False
        End If
        Me.Close()

        ' A copy of the table goes into the collection under "tblComp", the key the caller reads
        ' it by.
        myTempCol.Add(dgView.Copy(), "tblComp")
        myRetObj = myTempCol
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The binding manager ends any pending edit before and after AddNew, so the temp table
        ' holds exactly one committed blank row.
        tbl_Component_temp.Clear()
        BindingContext(tbl_Component_temp).EndCurrentEdit()
        BindingContext(tbl_Component_temp).AddNew()
        BindingContext(tbl_Component_temp).EndCurrentEdit()


        InitLayoutUI()

    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click

        Dim _Condition As String = ""

        ' Any failure in filling or binding is shown in a message box, and the grid keeps its
        ' previous data source.
        Try
            frmUI.DataFill(tbl_Component, "gcMstComponent_Select", "", "")

            Me.DgvComponent.DataSource = Me.tbl_Component

        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try

    End Sub

    Private Sub Dgvcomponent_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvComponent.CellClick
        ' A RowIndex of -1 is the header row, which has no check cell to mark.
        If e.RowIndex <> -1 Then
            DgvComponent.Rows(e.RowIndex).Cells("check").Value = True
        End If
    End Sub
End Class
