' Lets the user pick one shift from the shift master list and hands it back to the caller. On
' load, the grid gets a fixed set of columns and is then filled from the gcMstShift_Select source
' through frmUI.DataFill. The Load button repeats that fill. Clicking any cell clears every check
' box and ticks only the clicked row, so at most one row is checked. OK copies the checked rows'
' ID and name into a new two-column table and stores it in myRetObj as a Collection item keyed
' "tblShift". Cancel sets DialogResult to Cancel.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Public Class dlgSelect_Shift
    Inherits dlgBase
    Private CloseButtonIsPressed As Boolean
    ''' <summary>
    ''' The grid is bound to this table, and each DataFill call refills it.
    ''' </summary>
    Private tbl_Shift As DataTable = clsDataset.CreateTblMstShift()
    Private tbl_Shift_temp As DataTable = clsDataset.CreateTblMstShift()
    Private mRequirement As String
    Private MstShift_ID As String = ""
#Region "dlgSetDataMstAccount"
    ''' <summary>
    ''' Clears the grid's columns before adding them, so calling it again does not duplicate them.
    ''' The click and OK handlers read cells by the column names "check", "Shift_id" and
    ''' "Shift_name".
    ''' </summary>
    Private Function FormatDgvMstShift(ByRef objDgv As DataGridView) As Boolean
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange(New DataGridViewColumn() _
         {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "check", "Select", "check", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Shift_id", "ID", "Shift_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "Shift_name", "Shift Name", "Shift_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "shift_description", "Shift Description", "shift_description", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "shift_starttime", "Start Time", "shift_starttime", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "shift_endtime", "End Time", "shift_endtime", 100)})

        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AllowUserToResizeRows = False
        ' With AutoGenerateColumns off, binding tbl_Shift shows only the columns added above.
        ' ReadOnly stops the user ticking boxes directly, so the check column is set only in code
        ' by DgvShift_CellClick.
        objDgv.AutoGenerateColumns = False
        objDgv.ReadOnly = True
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Function


#End Region

    Private Function InitLayoutUI() As Boolean

        FormatDgvMstShift(DgvShift)
    End Function

    ''' <summary>
    ''' Keeps the given requirement ID in mRequirement. The function returns the default False.
    ''' </summary>
    Public Function dlgSetDataRequirementEmployee(ByVal requirement_id As String) As Boolean
        mRequirement = requirement_id
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim ButtonClicked As Button = CType(sender, Button)
        Dim myColection As New Collection
        Dim row As DataRow
        Dim tblShift As New DataTable
        '-----------------------------------------------------

        If ButtonClicked.Name = "OK_Button" Then
            ' Records whether the dialog was closed through OK_Button or through another sender.
            CloseButtonIsPressed = True
            tblShift.Clear()
            tblShift.Columns.Add("Shift_id")
            tblShift.Columns.Add("Shift_name")

            Dim i As Integer
            ' Because CellClick leaves at most one row checked, tblShift normally ends with zero
            ' or one row, and MstShift_ID holds the last checked row's ID.
            For i = 0 To DgvShift.Rows.Count - 1

                If DgvShift.Rows(i).Cells("check").Value = True Then
                    row = tblShift.NewRow
                    MstShift_ID = DgvShift.Rows(i).Cells("Shift_id").Value
                    row.Item("Shift_id") = DgvShift.Rows(i).Cells("Shift_id").Value
                    row.Item("Shift_name") = DgvShift.Rows(i).Cells("Shift_name").Value

                    tblShift.Rows.Add(row)
                End If
            Next
            '------------------
        Else
            CloseButtonIsPressed = False
        End If

        Me.Close()
        '---------------------------------------

        myColection.Add(tblShift.Copy, "tblShift")
        ' The caller reads the selection as the "tblShift" item of myRetObj, and Copy hands over a
        ' separate table. If the sender is not OK_Button, the table has its two columns but no
        ' rows.
        myRetObj = myColection
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgSelect_Employee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Empties tbl_Shift_temp and gives it one committed blank row. The first EndCurrentEdit
        ' commits any pending edit, and the second commits the new row.
        tbl_Shift_temp.Clear()
        Me.BindingContext(tbl_Shift_temp).EndCurrentEdit()
        Me.BindingContext(tbl_Shift_temp).AddNew()
        Me.BindingContext(tbl_Shift_temp).EndCurrentEdit()

        InitLayoutUI()


        Dim str As String = ""
        Try

            ' Fills tbl_Shift with two empty extra arguments. If this throws, the message is shown
            ' and the DataSource assignment is skipped.
            frmUI.DataFill(tbl_Shift, "gcMstShift_Select", "", "")
            DgvShift.DataSource = tbl_Shift
            '-----------------

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim str As String = ""
        Try

            ' Runs the same fill as on load, so the user can reload the list.
            frmUI.DataFill(tbl_Shift, "gcMstShift_Select", "", "")
            DgvShift.DataSource = tbl_Shift
            '--------------


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DgvShift_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvShift.CellClick
        Dim i As Integer
        ' Unticks every row first to keep a single selection. For example, clicking row 2 after
        ' row 0 leaves only row 2 checked.
        For i = 0 To DgvShift.Rows.Count - 1
            DgvShift.Rows(i).Cells("check").Value = False
        Next

        ' A header click has RowIndex -1, so it only clears all ticks.
        If e.RowIndex <> -1 Then
            DgvShift.Rows(e.RowIndex).Cells("check").Value = True
        End If
    End Sub
End Class
