' A modal picker that loads the component master list into a grid, lets the user tick one row and
' returns that row's id and name. On load the form clears a scratch table, adds one blank bound
' row to it, then builds the grid columns. The grid stays empty until the load button fills
' tbl_MstComponent and binds it. Clicking a cell moves the single tick to that row, and OK copies
' the ticked row's id and name into a keyed Collection in myRetObj before closing.
Option Strict Off
Option Explicit On
Imports system.Windows.forms

Public Class dlgSelect_Component
    Inherits dlgBase
    ''' <summary>
    ''' Filled by the load button and used as the grid's data source, so the grid columns show only
    ''' fields of this table that they are defined for.
    ''' </summary>
    Private tbl_MstComponent As DataTable = clsDataset.CreateTblMstComponent
    ''' <summary>
    ''' Scratch table that gets one blank row on load; the grid is never bound to it.
    ''' </summary>
    Private tbl_MstComponent_temp As DataTable = clsDataset.CreateTblMstComponent
    ''' <summary>
    ''' Set by dlgSetDataRequirement, which is meant to be called before the dialog is shown.
    ''' </summary>
    Private mRequirement As String
    Private mRequirementname As String

    ''' <summary>
    ''' Clears the grid's columns before adding the nine below, so calling this again does not
    ''' duplicate them.
    ''' </summary>
    Private Function FormatDgvMstComponent(ByRef objDgv As DataGridView) As Boolean
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "Component_modifydate", "Component_modifydate", "Component_modifydate", 100)

        objDgv.Columns.Clear()
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                                            {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, _
                                                                      "check", "Check", "check", 60), _
                              CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                       "Component_id", "ID", "Component_id", 100), _
                               CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                       "company_id", "ID", "company_id", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                               "Component_name", "Name", "Component_name", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                               "Component_description", "Description", "Component_description", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                               "Component_createby", "Create By", "Component_createby", 100), _
                           CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                              "Component_createdate", "Create Date", "Component_createdate", 100), _
                            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                               "Component_modifyby", "Modify By", "Component_modifyby", 100), _
                          CreateDataGridViewColumn(New DataGridViewTextBoxColumn, _
                                                              "Component_modifydate", "Modify Date", "Component_modifydate", 100)})
        End With

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With auto-generation off, binding tbl_MstComponent adds no extra columns for table
        ' fields beyond those defined above.
        objDgv.AutoGenerateColumns = False
        ' Because the grid is read-only, clicking the check box does not toggle it;
        ' DgvComponent_CellClick sets the tick in code instead.
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Hidden columns still hold their values; only id, name and description stay visible
        ' beside the tick.
        objDgv.Columns.Item("company_id").Visible = False
        objDgv.Columns.Item("Component_createby").Visible = False
        objDgv.Columns.Item("Component_createdate").Visible = False
        objDgv.Columns.Item("Component_modifyby").Visible = False
        objDgv.Columns.Item("Component_modifydate").Visible = False

    End Function
    Private Function InitLayoutUI() As Boolean
        FormatDgvMstComponent(DgvComponent)

    End Function
    Public Function dlgSetDataRequirement(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            Me.dlgComponent_Accept()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub dlgSelect_Component_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clears the scratch table, commits, appends one blank row through the binding manager and
        ' commits again, so the table holds exactly one empty row.
        Me.tbl_MstComponent_temp.Clear()
        Me.BindingContext(Me.tbl_MstComponent_temp).EndCurrentEdit()
        Me.BindingContext(Me.tbl_MstComponent_temp).AddNew()
        Me.BindingContext(Me.tbl_MstComponent_temp).EndCurrentEdit()

        Me.InitLayoutUI()

    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Load.Click
        Dim xsql As String = ""
        Try
            ' Each click runs the fetch again and rebinds the grid, so any ticks from earlier are
            ' dropped with the old rows.
            frmUI.DataFill(tbl_MstComponent, "gcMstComponent_Select", "", "")
            Me.DgvComponent.DataSource = tbl_MstComponent
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears every tick first and then ticks the clicked row, so at most one row is ticked. For
    ''' example, clicking row 3 after row 1 leaves only row 3 ticked, and a header click with
    ''' RowIndex -1 leaves no row ticked.
    ''' </summary>
    Private Sub DgvComponent_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvComponent.CellClick
        For i As Integer = 0 To DgvComponent.Rows.Count - 1
            Me.DgvComponent.Rows(i).Cells("check").Value = False
        Next
        If e.RowIndex < 0 Then Exit Sub
        For i As Integer = 0 To DgvComponent.Rows.Count - 1
            Me.DgvComponent.Rows(e.RowIndex).Cells("check").Value = True
        Next

    End Sub
    ''' <summary>
    ''' Reads the ticked row and returns its values through myRetObj rather than through the
    ''' function's return value.
    ''' </summary>
    Private Function dlgComponent_Accept() As Boolean

        Dim tbl_temp As New Collection
        Dim i As Integer
        Dim Component_id As String = ""
        Dim Component_name As String = ""
        Dim z As Integer = -1
        For i = 0 To DgvComponent.RowCount - 1 Step 1
            ' The last ticked row wins. If nothing is ticked, or no rows are loaded, z stays -1
            ' and the dialog stays open without returning a row.
            If DgvComponent.Rows(i).Cells("check").Value = True Then
                z = i
            End If
        Next
        If z < 0 Then Exit Function
        Component_id = DgvComponent.Rows(z).Cells("Component_id").Value
        ' The caller reads the values from the Collection by the keys "Component_id" and
        ' "Component_name".
        tbl_temp.Add(Component_id, "Component_id")
        Component_name = DgvComponent.Rows(z).Cells("Component_name").Value
        tbl_temp.Add(Component_name, "Component_name")
        myRetObj = tbl_temp
        ' The dialog closes only when a row is ticked; the caller reads the choice from myRetObj.
        Me.Close()
    End Function
End Class
