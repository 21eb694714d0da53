' Presents the units of one inventory item in a single-choice grid and returns the chosen unit id
' inside a Collection. The caller sets the item id with dlgSetDataitemid and then calls
' OpenDialog. Load builds the columns and refills tbl_Trnuom from a stored procedure keyed on that
' id. Clicking a row ticks its check cell and unticks the others. The close button copies the
' ticked row's unit into retObj, which OpenDialog returns once the modal loop ends.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class dlgTrnuom
    Const ConstEnableAccruedButton As Boolean = False
    Dim mDSN As String
    Dim mDataFiller As clsDataFiller
    Dim myOwner As IWin32Window
    Dim mChannel_id As String
    Dim mitem As String
    Dim objError As New ErrorProvider
    Dim SOURCE As String
    Dim retObj As Object

    Public ReadOnly Property DSN() As String
        Get
            Return mDSN
        End Get
    End Property

    ''' <summary>
    ''' The table is built once per instance with the columns and defaults from CreateTblMstUom, and
    ''' that same table object is cleared and refilled on each load.
    ''' </summary>
    Dim tbl_Trnuom As DataTable = CreateTblMstUom()
    Public Sub New(ByVal dsn As String)
        InitializeComponent()
        mDSN = dsn
    End Sub

    ''' <summary>
    ''' This is Shared, so an empty table of this shape can be had without a dialog. The defaults
    ''' give a newly added row empty strings and a zero conversion value instead of DBNull.
    ''' </summary>
    Public Shared Function CreateTblMstUom() As DataTable
        'Create table temporary format data grid view detil user
        'Create a DataTable.
        Dim tbl_Trnuom1 As New DataTable
        tbl_Trnuom1.Columns.Clear()              'Add columns and define their properties.
        tbl_Trnuom1.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        tbl_Trnuom1.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(String)))
        tbl_Trnuom1.Columns.Add(New DataColumn("iteminventoryunit_iduser", GetType(String)))
        tbl_Trnuom1.Columns.Add(New DataColumn("conv_value", GetType(Decimal)))
        'Default value jika kolom tidak ada
        tbl_Trnuom1.Columns.Item("iteminventory_id").DefaultValue = ""
        tbl_Trnuom1.Columns.Item("iteminventoryunit_id").DefaultValue = ""
        tbl_Trnuom1.Columns.Item("iteminventoryunit_iduser").DefaultValue = ""
        tbl_Trnuom1.Columns.Item("conv_value").DefaultValue = 0
        Return tbl_Trnuom1
    End Function

    Private Function FormatDgvTrnuom(ByRef objDgv As DataGridView) As Boolean
        '----------------CLEAR DGV------------------
        objDgv.Columns.Clear()
        '----------------ADD DGV COLUMNS------------------
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
                                      CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), "cpilih", "Check", "cpilih", 35), _
                                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "iteminventoryunittype_id", "Unit Type", "iteminventoryunittype_id", 100), _
                                      CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), "iteminventoryunit_id", "Unit", "iteminventoryunit_id", 100) _
                                     })
        '----------------DGV PROPERTIES------------------
        With objDgv
            .AutoGenerateColumns = False
            .AllowUserToAddRows = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' The grid-level read-only flag stops users from editing any cell, including the check
            ' column, so ticks are set only in code by CellClick.
            .ReadOnly = True
        End With
    End Function
    ''' <summary>
    ''' The check-box and text overloads differ only in column type. Each marks the column visible
    ''' and editable at column level and returns the same instance, so the calls can sit inside
    ''' AddRange.
    ''' </summary>
    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewCheckBoxColumn _
                                             , ByVal name As String _
                                             , ByVal headertext As String _
                                             , ByVal datapropertyname As String _
                                             , Optional ByVal width As Integer = 100 _
                                             ) As DataGridViewCheckBoxColumn
        col.Name = name
        col.HeaderText = headertext
        col.DataPropertyName = datapropertyname
        col.Width = width
        col.Visible = True
        col.ReadOnly = False
        Return col
    End Function
    Public Function CreateDataGridViewColumn(ByVal col As DataGridViewTextBoxColumn _
                                             , ByVal name As String _
                                             , ByVal headertext As String _
                                             , ByVal datapropertyname As String _
                                             , Optional ByVal width As Integer = 100 _
                                             ) As DataGridViewTextBoxColumn
        col.Name = name
        col.HeaderText = headertext
        col.DataPropertyName = datapropertyname
        col.Width = width
        col.Visible = True
        col.ReadOnly = False
        Return col
    End Function

    Public Function dlgSetDataitemid(ByVal iteminventory_id As String) As Boolean
        ' The item id is the criteria for the load query, which the Load event runs, so it must be
        ' set before OpenDialog.
        mitem = iteminventory_id
    End Function
    Public Function dlgSetChannelid(ByVal Channel_id As String) As Boolean
        mChannel_id = Channel_id
    End Function

    Private Function dlgTrnUom_Load() As Boolean
        Dim FilterString As String = ""
        Dim channel_id As String = ""
        Dim i As Integer
        ' The table is emptied first so rows from an earlier fill do not linger. If the fill
        ' throws, the binding is skipped and the message is only shown in a box.
        tbl_Trnuom.Clear()
        Try

            DataFill(tbl_Trnuom, "adm03_MstIteminventoryunit_SelectForTransaction", mitem)
            DgvTrnuom.DataSource = tbl_Trnuom
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Private Sub dlgTrnUom_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FormatDgvTrnuom(DgvTrnuom)
        dlgTrnUom_Load()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dlgTrnUom_Load()
        DgvTrnuom.DataSource = tbl_Trnuom
    End Sub

    ''' <summary>
    ''' Clears the target again, then delegates to mDataFiller with the channel id (empty by
    ''' default) and an empty final argument, returning its result.
    ''' </summary>
    Private Function DataFill(ByRef dt As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        dt.Clear()
        Return mDataFiller.DataFill(dt, procedure, criteria, channel_id, "")
    End Function
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Dim myCollection As Collection
        Try
            myCollection = New Collection

            Dim i As Integer
            Dim xiteminventoryunit As String = ""
            ' Scans every row and keeps the unit of the last ticked one; CellClick leaves at most
            ' one row ticked. With no tick, an empty string is stored.
            For i = 0 To DgvTrnuom.Rows.Count - 1
                If DgvTrnuom.Rows(i).Cells("cPilih").Value = True Then
                    xiteminventoryunit = DgvTrnuom.Rows(i).Cells("iteminventoryunit_id").Value
                End If
            Next
            ' The unit is stored under the key iteminventoryunit_id, so the caller reads it back
            ' by that key.
            myCollection.Add(xiteminventoryunit, "iteminventoryunit_id")
            retObj = myCollection
            Me.Close()
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Sets the message as the cell's error text. A non-empty message is also shown in a box and
    ''' returns True, while an empty one clears the error and returns False.
    ''' </summary>
    Private Function dlgTrn_RowError(ByRef dgv As DataGridView, ByVal row_number As Integer, ByVal column_name As String, ByVal error_message As String) As Boolean
        Dim objCell As DataGridViewCell
        objCell = dgv.Rows(row_number).Cells(column_name)
        objCell.ErrorText = error_message
        If error_message <> "" Then   'menambahkan pesan error
            MessageBox.Show(error_message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
            'menghilangkan pesan error
        Else : Return False
        End If
    End Function

    Public Function OpenDialog(ByVal owner As IWin32Window) As Object

        ShowDialog(owner)
        ' retObj is set only by the close button, so after cancel it keeps its earlier value,
        ' which is Nothing on first use.
        Return retObj
    End Function

    Private Sub DgvTrnOrder_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)

    End Sub

    Private Sub DgvTrnuom_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvTrnuom.CellClick
        Dim i As Integer
        ' Unticks every row first so at most one row is ever checked. A header click has row index
        ' -1, so it clears all ticks and selects none.
        For i = 0 To DgvTrnuom.Rows.Count - 1
            DgvTrnuom.Rows(i).Cells("cPilih").Value = False
        Next
        If e.RowIndex <> -1 Then
            DgvTrnuom.Rows(e.RowIndex).Cells("cPilih").Value = True
        End If
    End Sub

    Private Sub DgvTrnOrderdetil_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvTrnuom.DataError

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub
End Class
