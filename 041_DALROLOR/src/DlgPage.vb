''' <summary>
''' Shows a paged pick-list dialog. The caller first sets the stored procedure, criteria and format
''' string. On load or refresh, the page size is read from the "page" setting and the grid columns
''' are built from the format string. One page is then fetched into tbl, with the page count worked
''' out from a "rows" value in the first result row. The navigation buttons change the page number
''' in bnpage and fetch again. Clicking a row ticks only that row, and the close button hands the
''' ticked row's cell values back through myRetObj as a Collection.
''' </summary>
Public Class dlgPage
    Inherits dlgBase


    Private Const ConstEnableAccruedButton As Boolean = False
    Private mDSN As String
    Private mDataFiller As clsDataFiller
    Private myOwner As IWin32Window
    Private mChannel_id As String
    Private Criteria As String
    Private objError As New ErrorProvider
    Private SOURCE As String
    Private mFrmUi As uiBase
    Friend Page As Integer

    Private retObj As Object
    ''' <summary>
    ''' The table is built once per dialog and reused by every fetch; dlg_Load clears only its rows,
    ''' so the cPilih column stays in place across pages.
    ''' </summary>
    Private tbl As DataTable = CreateTbl()
    Private FormatString As String
    ''' <summary>
    ''' Starts the table with only the Boolean cPilih selection column, so each filled row carries a
    ''' tick value next to the fetched fields.
    ''' </summary>
    Public Shared Function CreateTbl() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        'Add an checkbox column
        tbl.Columns.Add(New DataColumn("cPilih", GetType(Boolean)))
        tbl.Columns("cPilih").DefaultValue = 0

        Return tbl
    End Function

    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            ' A non-numeric page text makes CInt throw, and the Catch shows the message instead of
            ' reloading.
            If CInt(bnpage.Text) <= 1 Then
                Exit Sub
            Else
                bnpage.Text = CInt(bnpage.Text) - 1
                dlg_Load()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            bnMovePreviousItem.Enabled = True

        End Try
    End Sub
    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            ' The page number is set before reloading because dlg_Load requests whatever page
            ' bnpage holds.
            bnpage.Text = 1
            dlg_Load()
        Catch ex As Exception

        Finally
            bnMoveFirstItem.Enabled = False

        End Try
    End Sub
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            ' The total page count compared here is the one computed by the last dlg_Load.
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then
                Exit Sub
            Else
                bnpage.Text = CInt(bnpage.Text) + 1
                dlg_Load()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            bnMoveNextItem.Enabled = True

        End Try
    End Sub
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CInt(bntotalPages.Text)
            dlg_Load()
        Catch ex As Exception

        Finally
            bnMoveLastItem.Enabled = False

        End Try
    End Sub
    ''' <summary>
    ''' FormatString holds entries separated by "|", each written as "field,header". For example,
    ''' "code,Code|name,Name" gives the checkbox column followed by two text columns. An entry with
    ''' no comma makes arrSubFormating(1) throw.
    ''' </summary>
    Private Function FormatDgv(ByRef objDgv As DataGridView) As Boolean
        Dim arrFormating As String()
        Dim arrSubFormating As String()
        Dim i As Integer

        arrFormating = Split(FormatString, "|")
        objDgv.Columns.Clear()
        objDgv.Columns.AddRange(New DataGridViewColumn() { _
              CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "cpilih", "Check", "cpilih", 35)})

        For i = 0 To arrFormating.Length - 1
            arrSubFormating = Split(arrFormating(i), ",")
            objDgv.Columns.AddRange(New DataGridViewColumn() { _
                 CreateDataGridViewColumn(New DataGridViewTextBoxColumn, arrSubFormating(0), arrSubFormating(1), arrSubFormating(0), 0)})
        Next
        ' With AutoGenerateColumns off, only the columns configured here are shown, so extra
        ' result columns such as "rows" stay hidden.
        objDgv.AutoGenerateColumns = False
        objDgv.AllowUserToAddRows = False
        objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        objDgv.ReadOnly = True
    End Function

    Public Function dlgSetChannelid(ByVal Channel_id As String) As Boolean
        mChannel_id = Channel_id
    End Function
    Public Function dlgSetFormatString(ByVal mFormatString As String) As Boolean
        FormatString = mFormatString
    End Function
    ''' <summary>
    ''' StoreProcedure and Criteria are read on every page fetch, so they must be set before the
    ''' form loads.
    ''' </summary>
    Public Function dlgSetStoreProcedure(ByVal mStoreProcedure As String) As Boolean
        StoreProcedure = mStoreProcedure
    End Function
    Public Function dlgSetCriteria(ByVal mCriteria As String) As Boolean
        Criteria = mCriteria
    End Function

    Private StoreProcedure As String


    ''' <summary>
    ''' Enables or disables the navigation buttons from the current page and the total page count.
    ''' For example, on page 3 of 3, Next and Last are disabled while Previous and First are
    ''' enabled.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean
        With Me
            .bnList.Visible = True
            .bnpage.Enabled = True
            .bntotalPages.Enabled = True
            .bnRefresh.Enabled = True
            ' The comparison with 0 coerces the page text, so a page of 0 is raised to 1 before
            ' the button checks.
            If bnList.Items("bnpage").Text = 0 Then
                bnList.Items("bnpage").Text = 1
            End If
            If CInt(.bntotalPages.Text) = CInt(.bnpage.Text) Then
                .bnMoveLastItem.Enabled = False
                .bnMoveNextItem.Enabled = False
                .bnMoveLastItem.Enabled = False
            Else
                .bnMoveLastItem.Enabled = True
                .bnMoveNextItem.Enabled = True
                .bnMoveLastItem.Enabled = True
            End If
            If CInt(.bnpage.Text) > 1 Then
                .bnMovePreviousItem.Enabled = True
                .bnMoveFirstItem.Enabled = True
            Else
                .bnMovePreviousItem.Enabled = False
                .bnMoveFirstItem.Enabled = False
            End If
        End With
    End Function

    Private Function dlg_Load() As Boolean
        tbl.Clear()
        Dim Num_of_Rows As Integer
        Try
            ' Passes the table, procedure, criteria, current page text and page size to
            ' frmUI.DataFillPage.
            frmUI.DataFillPage(tbl, StoreProcedure, Criteria, bnpage.Text, Page, "KSN")
            If tbl.Rows.Count > 0 Then
                ' The total row count comes from the "rows" column of the first row, so the
                ' procedure must return it with the data. An empty result leaves the count at 0,
                ' which gives 0 pages.
                Num_of_Rows = tbl.Rows(0).Item("rows")
            End If
            ' Rounds up to whole pages. For example, 45 rows with a page size of 20 give 45 Mod 20
            ' = 5, so Floor(2.25) + 1 = 3, while 40 rows give 40 / 20 = 2. A page size of 0
            ' throws, and the Catch reports it.
            Me.bntotalPages.Text = IIf(Num_of_Rows Mod Page > 0, Math.Floor(Num_of_Rows / Page) + 1, Num_of_Rows / Page)
            FormatToolbarList()
            Me.Dgv.DataSource = tbl
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Runs on both form load and Refresh, so the page size and grid columns are rebuilt before the
    ''' current page is fetched again.
    ''' </summary>
    Private Sub dlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load, bnRefresh.Click
        Page = getSetting("page")
        FormatToolbarList()
        FormatDgv(Dgv)
        dlg_Load()
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Try
            Dim mCollection As New Collection
            Dim i, ii As Integer
            Dim ret As String = ""
            ' Each cell of a ticked row is added under its column's DataPropertyName. A second
            ' ticked row would repeat those keys, and Collection.Add would throw; the click
            ' handler keeps at most one row ticked.
            For i = 0 To Dgv.Rows.Count - 1
                If Dgv.Rows(i).Cells("cPilih").Value = True Then
                    For ii = 0 To Dgv.Columns.Count - 1
                        mCollection.Add(Dgv.Rows(i).Cells(ii).Value, Dgv.Columns(ii).DataPropertyName)
                    Next
                End If
            Next
            retObj = mCollection
            ' The result is assigned before Close, so it is already set when the dialog ends.
            myRetObj = retObj
            Me.Close()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Sets the cell's error text. A non-empty message is also shown in a message box and makes the
    ''' function return True; otherwise it returns False.
    ''' </summary>
    Private Function dlgTrn_RowError(ByRef dgv As DataGridView, ByVal row_number As Integer, ByVal column_name As String, ByVal error_message As String) As Boolean
        Dim Cek As Boolean = False
        Dim DGVCELL As DataGridViewCell
        DGVCELL = dgv.Rows(row_number).Cells(column_name)
        DGVCELL.ErrorText = error_message
        If error_message <> "" Then
            MessageBox.Show(error_message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cek = True
        End If
        dlgTrn_RowError = Cek
    End Function
    Private Sub DgvTrnOrder_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
    End Sub
    ''' <summary>
    ''' Keeps the selection to a single row by clearing every tick and then ticking the clicked row.
    ''' Header clicks, with a RowIndex of -1, only clear the ticks.
    ''' </summary>
    Private Sub DgvTrnuom_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgv.CellClick
        Dim dgv As DataGridView
        dgv = sender
        Dim c As Integer
        For c = 0 To dgv.Rows.Count - 1
            If dgv.Rows(c).Cells("cPilih").Value = True Then
                dgv.Rows(c).Cells("cPilih").Value = False
            End If
        Next
        If e.RowIndex > -1 Then
            dgv.Rows(e.RowIndex).Cells("cPilih").Value = True
        End If
    End Sub


    ''' <summary>
    ''' Handling DataError with an empty body stops the grid from showing its default error dialog
    ''' for bad cell values.
    ''' </summary>
    Private Sub DgvTrnOrderdetil_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Dgv.DataError
    End Sub

    ''' <summary>
    ''' Cancel closes the dialog without assigning myRetObj.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub
End Class
