' Shows rows from a stored procedure in a grid and lets the user pick one of them. The caller sets
' the format string, stored procedure, criteria and channel id before the form loads, because the
' Load handler reads all of them. On load the grid columns are built from the format string, and
' then the shared table is filled and bound. Clicking a row makes it the only checked row. The
' close button copies that row's cell values into a Collection keyed by data property name and
' stores it in myRetObj.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Public Class dlg

    Const ConstEnableAccruedButton As Boolean = False

    Private mDSN As String
    Private mDataFiller As clsDataFiller
    Dim myOwner As System.Windows.Forms.IWin32Window
    Private mChannel_id As String
    Private Criteria As String
    Dim objError As New System.Windows.Forms.ErrorProvider
    Dim SOURCE As String
    Dim mFrmUi As uiBase
    Dim retObj As Object
    ''' <summary>
    ''' The table starts with only the boolean cPilih column, which the grid's checkbox column binds
    ''' to by data property name.
    ''' </summary>
    Dim tbl As DataTable = CreateTbl()
    Dim FormatString As String
    Dim StoreProcedure As String

    Shared Function CreateTbl() As DataTable
        Dim xtbl As New DataTable()
        xtbl.Columns.Clear()
        xtbl.Columns.Add(New DataColumn("cPilih", GetType(Boolean)))
        ' The integer 0 is converted to the column's Boolean type, so new rows start unchecked.
        xtbl.Columns("cPilih").DefaultValue = 0
        Return xtbl
    End Function

    ''' <summary>
    ''' FormatString holds "field,Header" pairs separated by "|". For example, "kode,Code|nama,Name"
    ''' adds two text columns after the checkbox column, and each field name is used as both the
    ''' column name and the DataPropertyName.
    ''' </summary>
    Private Function FormatDgv(ByRef objDgv As DataGridView) As Boolean
        Dim mFormatDgv() As String = Split(FormatString, "|")
        Dim i As Integer
        Dim a() As String
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "cpilih", "Check", "cpilih", 35)})
        For i = 0 To mFormatDgv.Length - 1
            a = Split(mFormatDgv(i), ",")
            objDgv.Columns.AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), a(0), a(1), a(0), 0)})
        Next
        ' Turning off auto-generation keeps binding from adding columns beyond those defined here.
        objDgv.AutoGenerateColumns = False
        objDgv.AllowUserToAddRows = False
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Users cannot edit cells, so the checkbox changes only through the click handler.
        objDgv.ReadOnly = True
    End Function

    ''' <summary>
    ''' These setters only store values, which dlg_Load reads later.
    ''' </summary>
    Function dlgSetChannelid(ByVal Channel_id As String) As Boolean
        mChannel_id = Channel_id
    End Function

    Function dlgSetFormatString(ByVal mFormatString As String) As Boolean
        FormatString = mFormatString
    End Function

    Function dlgSetStoreProcedure(ByVal mStoreProcedure As String) As Boolean
        StoreProcedure = mStoreProcedure
    End Function

    Function dlgSetCriteria(ByVal mCriteria As String) As Boolean
        Criteria = mCriteria
    End Function

    ''' <summary>
    ''' The channel id is passed only when it is non-empty. On any error a message box shows the
    ''' error, and the grid keeps its current data source.
    ''' </summary>
    Private Function dlg_Load() As Boolean
        tbl.Clear()
        Try
            If mChannel_id <> "" Then
                frmUI.DataFill(tbl, StoreProcedure, Criteria, mChannel_id)
            Else
                frmUI.DataFill(tbl, StoreProcedure, Criteria)
            End If
            Dgv.DataSource = tbl
        Catch e As Exception
            MsgBox(e.Message)
        End Try
    End Function

    Private Sub dlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Columns must exist before binding, because auto-generation is off.
        FormatDgv(Dgv)
        dlg_Load()
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click

        Dim coll As New Collection
        Dim i As Integer
        Dim key As String
        Dim j As Integer
        Try
            key = ""
            ' The click handler leaves at most one row checked. A second checked row would repeat
            ' keys, making Collection.Add throw, and that exception is rethrown.
            For i = 0 To Dgv.Rows.Count - 1
                If Dgv.Rows(i).Cells("cPilih").Value = True Then
                    For j = 0 To Dgv.Columns.Count - 1
                        ' The checkbox column is included too, under the key "cpilih".
                        coll.Add(Dgv.Rows(i).Cells(j).Value, Dgv.Columns(j).DataPropertyName)
                    Next
                End If
            Next
            retObj = coll
            ' If no row is checked, an empty Collection is returned.
            myRetObj = retObj
            Me.Close()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets or clears the cell's error text. A non-empty message is also shown in a box, and the
    ''' function returns True.
    ''' </summary>
    Private Function dlgTrn_RowError(ByRef grid As DataGridView, ByVal row_number As Integer, ByVal column_name As String, ByVal error_message As String) As Boolean
        Dim x As DataGridViewCell = grid.Rows(row_number).Cells(column_name)
        x.ErrorText = error_message
        If error_message <> "" Then
            MessageBox.Show(error_message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub DgvTrnOrder_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
    End Sub

    ''' <summary>
    ''' Every check is cleared first, so the clicked row becomes the single selection. A header
    ''' click (RowIndex -1) only clears.
    ''' </summary>
    Private Sub DgvTrnuom_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellClick
        Dim grid As DataGridView = sender
        For i As Integer = 0 To grid.Rows.Count - 1
            If grid.Rows(i).Cells("cPilih").Value = True Then
                grid.Rows(i).Cells("cPilih").Value = False
            End If
        Next

        If e.RowIndex > -1 Then
            grid.Rows(e.RowIndex).Cells("cPilih").Value = True
        End If
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid's default error dialog.
    ''' </summary>
    Private Sub DgvTrnOrderdetil_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Dgv.DataError
    End Sub

    ''' <summary>
    ''' Closes without setting myRetObj.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub
End Class
