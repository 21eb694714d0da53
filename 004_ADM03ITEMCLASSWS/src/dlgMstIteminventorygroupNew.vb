''' <summary>
''' A dialog for choosing one inventory subtype. The user picks an inventory type, loads that type's
''' subtypes into a grid, and then chooses a row. The result goes back as a one-row table holding
''' the channel, type, subtype id and region-limited flag. The caller calls InitData before the form
''' loads, so the type combo has its source table. Load then creates the single editable row and
''' binds the channel and type controls to it. btnLoad validates the type choice and fills the grid
''' through DataFill. OK or a double-click copies the current grid row into the single row and
''' returns it through myRetObj under the key "ITEMGROUP_NEW".
''' </summary>
Public Class dlgMstIteminventorygroupNew
    Inherits dlgBase

    Private Const mUiName As String = "dlgMstIteminventorygroupNew"

    'Form Data Table
    Friend tbl_IteminventorygroupNew As DataTable = CreateTblMstIteminventorygroupNew()
    ''' <summary>
    ''' Filled with one table here, but InitData replaces it with the caller's table, which Retrieve
    ''' then clears and refills in place.
    ''' </summary>
    Friend tbl_MstIteminventorysubtype As DataTable = CreateTblMstIteminventorysubtype()


    ''' <summary>
    ''' Shows the warning icon beside the type combo when the form check fails, and is cleared when
    ''' the check passes.
    ''' </summary>
    Private objFormError As New ErrorProvider
    ''' <summary>
    ''' Item source for the type combo; it stays empty unless InitData supplies a table before Load
    ''' runs.
    ''' </summary>
    Dim tbl_MstIteminventorytype As New DataTable
    ''' <summary>
    ''' Copied from frmUI._CHANNEL in Load and passed to DataFill as the channel for the subtype
    ''' query.
    ''' </summary>
    Public _CHANNEL As String

    ''' <summary>
    ''' Schema of the returned row; the "0" defaults match the "0" value that the form check treats
    ''' as no type chosen.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorygroupNew() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        'Add Column
        tbl.Columns.Add(New DataColumn("channel_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("iteminventorytype_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("limited", GetType(System.Boolean)))

        'Set Default Value
        tbl.Columns("channel_id").DefaultValue = ""
        tbl.Columns("iteminventorytype_id").DefaultValue = "0"
        tbl.Columns("iteminventorysubtype_id").DefaultValue = "0"
        tbl.Columns("limited").DefaultValue = 0

        Return tbl
    End Function

    ''' <summary>
    ''' Column set matching the grid columns; the Now() defaults are evaluated once here, so every
    ''' row added later shares that same timestamp.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorysubtype() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        'Add Column
        tbl.Columns.Add(New DataColumn("iteminventorytype_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_descr", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_isregionlimited", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_isdisabled", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("iteminventorysubtype_modifydate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("rowid", GetType(System.String)))

        'Set Default Value
        tbl.Columns("iteminventorytype_id").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_id").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_descr").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_isregionlimited").DefaultValue = 0
        tbl.Columns("iteminventorysubtype_isdisabled").DefaultValue = 0
        tbl.Columns("iteminventorysubtype_createby").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_createdate").DefaultValue = Now()
        tbl.Columns("iteminventorysubtype_modifyby").DefaultValue = ""
        tbl.Columns("iteminventorysubtype_modifydate").DefaultValue = Now()
        tbl.Columns("rowid").DefaultValue = ""

        Return tbl
    End Function

    ''' <summary>
    ''' Rebuilds the grid columns as a read-only, full-row-select list, so CurrentRow always
    ''' identifies the whole chosen subtype; the result is always False and callers ignore it.
    ''' </summary>
    Private Function FormatDgvMstIteminventorysubtype(ByRef objDgv As DataGridView) As Boolean
        Dim strExpr As String
        Dim strSort As String

        objDgv.Columns.Clear()
        'Format the DataGridView
        With objDgv.Columns
            .AddRange(New DataGridViewColumn() _
                                    {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                "iteminventorytype_id", "Type", "iteminventorytype_id", 100), _
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                    "iteminventorysubtype_id", "Subtype", "iteminventorysubtype_id", 100), _
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                    "iteminventorysubtype_name", "Name", "iteminventorysubtype_name", 100), _
                                    CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                    "iteminventorysubtype_descr", "Descr", "iteminventorysubtype_descr", 100), _
                                    CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), _
                                                                    "iteminventorysubtype_isregionlimited", "Limited", "iteminventorysubtype_isregionlimited", 100), _
                                    CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), _
                                                                    "iteminventorysubtype_isdisabled", "Disabled", "iteminventorysubtype_isdisabled", 100)})

            'Other Grid Behaviour
            objDgv.AllowUserToAddRows = False
            objDgv.AllowUserToDeleteRows = False
            ' Without this, binding the subtype table would also add columns such as createby and
            ' rowid.
            objDgv.AutoGenerateColumns = False
            objDgv.ReadOnly = True
            objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            ' Hidden because every loaded row already carries the type selected in the combo.
            objDgv.Columns("iteminventorytype_id").Visible = False

        End With

        Return False

    End Function

    Private Function InitLayoutUI() As Boolean
        '======================
        'Setting DataGridView UI
        '======================
        FormatDgvMstIteminventorysubtype(Me.DgvMstIteminventorysubtype)

    End Function

    ''' <summary>
    ''' Keeps references to the caller's tables rather than copies, so the caller's subtype table is
    ''' the one cleared and refilled by Retrieve.
    ''' </summary>
    Public Sub InitData(ByRef channel_id As String, ByRef tblMstIteminventorytype As DataTable, ByRef tblMstIteminventorysubtype As DataTable)
        tbl_MstIteminventorytype = tblMstIteminventorytype
        tbl_MstIteminventorysubtype = tblMstIteminventorysubtype
    End Sub

    Private Function dlgMstIteminventorygroupNew_Accept() As Boolean
        Dim out As New Collection

        ' With an empty grid the dialog stays open and myRetObj is left untouched.
        If Me.DgvMstIteminventorysubtype.Rows.Count = 0 Then
            Exit Function
        End If

        ' Under full-row selection this is the row the user highlighted or double-clicked.
        Dim intCurRow As Integer = Me.DgvMstIteminventorysubtype.CurrentRow.Index

        tbl_IteminventorygroupNew.Rows(0).Item("iteminventorysubtype_id") = clsUtil.IsDbNull(Me.DgvMstIteminventorysubtype.Rows(intCurRow).Cells("iteminventorysubtype_id").Value, "")
        tbl_IteminventorygroupNew.Rows(0).Item("limited") = clsUtil.IsDbNull(Me.DgvMstIteminventorysubtype.Rows(intCurRow).Cells("iteminventorysubtype_isregionlimited").Value, False)

        ' Commits the combo's bound type value into the row before AcceptChanges marks the row
        ' unchanged.
        BindingContext(tbl_IteminventorygroupNew).EndCurrentEdit()
        tbl_IteminventorygroupNew.AcceptChanges()

        'Fill the Collection
        out.Add(tbl_IteminventorygroupNew, "ITEMGROUP_NEW")
        ' myRetObj is the return slot the caller reads after the dialog closes, keyed by
        ' "ITEMGROUP_NEW".
        myRetObj = out

        Me.Close()
    End Function

    Private Function dlgMstIteminventorygroupNew_Retrieve() As Boolean
        Dim strSearch As String
        Dim strExpr As String
        Dim strSort As String
        Dim strFilter As String
        Dim strExpr1 As String

        ' A failed check returns True from Retrieve and skips the query, leaving the grid as it
        ' was.
        If dlgMstIteminventorygroupNew_FormError() = True Then Return True

        strSearch = ""

        strExpr = ""
        strSort = ""
        strFilter = ""

        strExpr1 = ""
        ' With type "A1" selected, the filter becomes iteminventorytype_id='A1'; strExpr1 is still
        ' empty here, so the first clause is written without " AND ".
        If obj_Iteminventorytype_id.SelectedValue <> "0" Then
            If strExpr1 <> "" Then
                strExpr1 = strExpr1 & " AND " & String.Format("iteminventorytype_id='{0}'", obj_Iteminventorytype_id.SelectedValue)
            Else
                strExpr1 = String.Format("iteminventorytype_id='{0}'", obj_Iteminventorytype_id.SelectedValue)
            End If
        End If

        strSearch = strExpr1

        ' Clearing first keeps repeated loads from appending duplicate rows.
        tbl_MstIteminventorysubtype.Clear()

        Try
            ' The stored procedure name, filter and channel go to DataFill; on an exception the
            ' message is shown and the grid keeps its previous source.
            DataFill(tbl_MstIteminventorysubtype, "adm03_MstIteminventorysubtype_Select", strSearch, _CHANNEL)
            DgvMstIteminventorysubtype.DataSource = tbl_MstIteminventorysubtype
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns True when no type is chosen; on success it clears the error icon and returns the
    ''' default False.
    ''' </summary>
    Private Function dlgMstIteminventorygroupNew_FormError() As Boolean
        Try
            'Checking the form input here
            If obj_Iteminventorytype_id.SelectedValue = "0" Then
                Dim strError As String = "Type Belum dipilih"
                Me.objFormError.SetError(obj_Iteminventorytype_id, strError)
                ' The throw routes into the Catch, which shows the warning and returns True.
                Throw New Exception(strError)
            End If
            Me.objFormError.SetError(obj_Iteminventorytype_id, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Order matters: clearing, then AddNew between two EndCurrentEdit calls, leaves exactly one
    ''' committed row before the controls are bound to it.
    ''' </summary>
    Private Sub dlgMstIteminventorygroupNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _CHANNEL = frmUI._CHANNEL
        tbl_IteminventorygroupNew.Clear()
        BindingContext(tbl_IteminventorygroupNew).EndCurrentEdit()
        BindingContext(tbl_IteminventorygroupNew).AddNew()
        BindingContext(tbl_IteminventorygroupNew).EndCurrentEdit()

        obj_Channel_id.DataBindings.Add(New Binding("Text", tbl_IteminventorygroupNew, "channel_id"))
        obj_Iteminventorytype_id.DataBindings.Add(New Binding("SelectedValue", tbl_IteminventorygroupNew, "iteminventorytype_id"))

        ' Fills the type combo from the table supplied by InitData; with no InitData call the
        ' combo has nothing to offer.
        ComboLink(obj_Iteminventorytype_id, "iteminventorytype_id", "iteminventorytype_name", tbl_MstIteminventorytype, False)

        InitLayoutUI()

        ' Set after binding, so the channel shown in the text box is the one taken from frmUI.
        obj_Channel_id.Text = _CHANNEL
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        dlgMstIteminventorygroupNew_Retrieve()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        dlgMstIteminventorygroupNew_Accept()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub DgvMstIteminventorysubtype_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstIteminventorysubtype.CellDoubleClick

        ' Clicks on header cells report index -1 and are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
        If Me.DgvMstIteminventorysubtype.CurrentRow Is Nothing Then Exit Sub
        ' A double-click on a data cell acts the same as pressing OK.
        dlgMstIteminventorygroupNew_Accept()

    End Sub
End Class
