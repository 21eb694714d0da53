''' <summary>
''' Lets the user pick an existing inventory group for a given type and subtype and hands back a
''' one-row table that holds the chosen group and region ids. InitData supplies the starting type
''' and subtype and the lookup tables, and the Load handler then uses them. Load adds the single
''' row, binds the channel, type and subtype controls to it and preselects the given values. The
''' Load button runs Retrieve, which validates the two combos, builds a filter and refills the grid.
''' OK or a double-click runs Accept, which copies the current grid row's group and region into row
''' 0, puts the table into myRetObj and closes the dialog.
''' </summary>
Public Class dlgMstIteminventorysubgroupNew
  Inherits dlgBase

  Private Const mUiName As String = "dlgMstIteminventorysubgroupNew"
  ''' <summary>
  ''' Holds exactly one row, added in the Load handler; Accept writes into Rows(0) and returns this
  ''' table.
  ''' </summary>
  Friend tbl_IteminventorysubgroupNew As DataTable = CreateTblMstIteminventorysubgroupNew()
  ''' <summary>
  ''' Grid data source, cleared and refilled on every Retrieve.
  ''' </summary>
  Friend tbl_MstIteminventorygroup As DataTable = CreateTblMstIteminventorygroup()
  Private objFormError As New ErrorProvider
  Private tbl_MstIteminventorytype As New DataTable
  Private tbl_MstIteminventorysubtype As New DataTable
  Private tbl_MstRegion As New DataTable
  ''' <summary>
  ''' _CHANNEL is read from frmUI in Load; the other two come from InitData and become the initial
  ''' combo selections.
  ''' </summary>
  Public _CHANNEL, _ITEMINVENTORYTYPE, _ITEMINVENTORYSUBTYPE As String


  ''' <summary>
  ''' The "0" defaults matter because "0" is the value FormError treats as "not chosen" for type and
  ''' subtype.
  ''' </summary>
  Public Shared Function CreateTblMstIteminventorysubgroupNew() As DataTable
    Dim v_ret As New DataTable
    v_ret.Columns.Clear()
    v_ret.Columns.Add(New DataColumn("channel_id", GetType(String)))
    v_ret.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
    v_ret.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
    v_ret.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
    v_ret.Columns.Add(New DataColumn("region_id", GetType(String)))
    v_ret.Columns("channel_id").DefaultValue = ""
    v_ret.Columns("iteminventorytype_id").DefaultValue = "0"
    v_ret.Columns("iteminventorysubtype_id").DefaultValue = "0"
    v_ret.Columns("iteminventorygroup_id").DefaultValue = "0"
    v_ret.Columns("region_id").DefaultValue = "0"
    Return v_ret
  End Function

  ''' <summary>
  ''' Column names match the DataPropertyName values used by the grid. The date defaults take Now
  ''' once, when this table is built, so every row added later gets that same moment unless the fill
  ''' supplies a date.
  ''' </summary>
  Public Shared Function CreateTblMstIteminventorygroup() As DataTable
    Dim dtb As New DataTable
    dtb.Columns.Clear()
    dtb.Columns.Add(New DataColumn("region_id", GetType(String)))
    dtb.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
    dtb.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
    dtb.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
    dtb.Columns.Add(New DataColumn("iteminventorygroup_name", GetType(String)))
    dtb.Columns.Add(New DataColumn("iteminventorygroup_descr", GetType(String)))
    dtb.Columns.Add(New DataColumn("iteminventorygroup_isdisabled", GetType(Boolean)))
    dtb.Columns.Add(New DataColumn("iteminventorygroup_createby", GetType(String)))
    dtb.Columns.Add(New DataColumn("iteminventorygroup_createdate", GetType(Date)))
    dtb.Columns.Add(New DataColumn("iteminventorygroup_modifyby", GetType(String)))
    dtb.Columns.Add(New DataColumn("iteminventorygroup_modifydate", GetType(Date)))
    dtb.Columns.Add(New DataColumn("budgetacc_id", GetType(String)))
    dtb.Columns.Add(New DataColumn("rowid", GetType(String)))
    dtb.Columns("region_id").DefaultValue = "0"
    dtb.Columns("iteminventorytype_id").DefaultValue = "0"
    dtb.Columns("iteminventorysubtype_id").DefaultValue = "0"
    dtb.Columns("iteminventorygroup_id").DefaultValue = ""
    dtb.Columns("iteminventorygroup_name").DefaultValue = ""
    dtb.Columns("iteminventorygroup_descr").DefaultValue = ""
    dtb.Columns("iteminventorygroup_isdisabled").DefaultValue = 0
    dtb.Columns("iteminventorygroup_createby").DefaultValue = ""
    dtb.Columns("iteminventorygroup_createdate").DefaultValue = Now
    dtb.Columns("iteminventorygroup_modifyby").DefaultValue = ""
    dtb.Columns("iteminventorygroup_modifydate").DefaultValue = Now
    dtb.Columns("budgetacc_id").DefaultValue = "0"
    dtb.Columns("rowid").DefaultValue = ""
    Return dtb
  End Function

#Region " Form "
  'Tampilan Grid Detail
  Private Function FormatDgvMstIteminventorygroup(ByRef objDgv As DataGridView) As Boolean
    ' AutoGenerateColumns is False, so only these columns show; modifyby, modifydate and rowid
    ' from the filled table stay hidden. Type and subtype are hidden because Retrieve only runs
    ' with both fixed by the combos.
    objDgv.Columns.Clear()
    objDgv.Columns.AddRange(New DataGridViewColumn() { _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorytype_id", "Type", "iteminventorytype_id", 35), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorysubtype_id", "SubType", "iteminventorysubtype_id", 60), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorygroup_id", "Group", "iteminventorygroup_id", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorygroup_name", "Group Name", "iteminventorygroup_name", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorygroup_descr", "Descr", "iteminventorygroup_descr", 300), _
            CreateDataGridViewColumn(New DataGridViewCheckBoxColumn, "iteminventorygroup_isdisabled", "Dis", "iteminventorygroup_isdisabled", 30), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorygroup_createby", "Create By", "iteminventorygroup_createby", 100), _
            CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "iteminventorygroup_createdate", "Create Date", "iteminventorygroup_createdate", 100), _
            CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "budgetacc_id", "BudgetAcc", "budgetacc_id", 100), _
             CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "region_id", "Region", "region_id", 100) _
        })
    objDgv.AllowUserToAddRows = False : objDgv.AllowUserToDeleteRows = False : objDgv.AutoGenerateColumns = False
    objDgv.MultiSelect = False : objDgv.ReadOnly = True
    objDgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    objDgv.Columns("iteminventorytype_id").Visible = False
    objDgv.Columns("iteminventorysubtype_id").Visible = False
  End Function

  Private Function InitLayoutUI() As Boolean
    Call Me.FormatDgvMstIteminventorygroup(DgvMstIteminventorygroup)
  End Function

  ''' <summary>
  ''' The tables are stored by reference, so the RowFilter set in the type combo handler changes the
  ''' DefaultView of the caller's subtype table too.
  ''' </summary>
  Public Sub InitData(ByRef channel_id As String, ByVal Type As String, ByVal SubType As String, _
                      ByRef tblMstIteminventorytype As DataTable, ByRef tblMstIteminventorysubtype As DataTable, _
                      ByRef tblMstRegion As DataTable)
    _ITEMINVENTORYTYPE = Type
    _ITEMINVENTORYSUBTYPE = SubType
    tbl_MstIteminventorytype = tblMstIteminventorytype
    tbl_MstIteminventorysubtype = tblMstIteminventorysubtype
    tbl_MstRegion = tblMstRegion
  End Sub

  Private Function dlgMstIteminventorysubgroupNew_Retrieve() As Boolean
    ' FormError returns True on a missing selection, so the grid is left untouched.
    If dlgMstIteminventorysubgroupNew_FormError() Then Return True
    Dim CriteriaStr As String = ""
    Dim CriteriaType, CriteriaMerge As String
    CriteriaType = "" : CriteriaMerge = ""

    ' Each combo that is not "0" adds one clause, joined by AND. For type A and subtype B the
    ' result is "iteminventorytype_id='A' AND iteminventorysubtype_id='B'".
    If Me.obj_Iteminventorytype_id.SelectedValue <> "0" Then
      If CriteriaMerge <> "" Then
        CriteriaMerge = CriteriaMerge & " AND " & String.Format("iteminventorytype_id='{0}'", Me.obj_Iteminventorytype_id.SelectedValue)
      Else
        CriteriaMerge = String.Format("iteminventorytype_id='{0}'", Me.obj_Iteminventorytype_id.SelectedValue)
      End If
    End If
    If Me.obj_Iteminventorysubtype_id.SelectedValue <> "0" Then
      If CriteriaMerge <> "" Then
        CriteriaMerge = CriteriaMerge & " AND " & String.Format("iteminventorysubtype_id='{0}'", Me.obj_Iteminventorysubtype_id.SelectedValue)
      Else
        CriteriaMerge = String.Format("iteminventorysubtype_id='{0}'", Me.obj_Iteminventorysubtype_id.SelectedValue)
      End If
    End If
    CriteriaStr = CriteriaMerge

    ' Clearing first keeps results from piling up across loads. If DataFill throws, the message is
    ' shown and the table stays empty.
    tbl_MstIteminventorygroup.Clear()
    Try
      ' Passes the stored procedure name, the criteria string and the channel to the shared fill
      ' helper.
      Call DataFill(tbl_MstIteminventorygroup, "adm03_MstIteminventorygroup_Select", CriteriaStr, _CHANNEL)
      DgvMstIteminventorygroup.DataSource = tbl_MstIteminventorygroup
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Function

  Private Function dlgMstIteminventorysubgroupNew_Accept() As Boolean
    Dim myColl As New Collection
    ' With an empty grid the dialog stays open and nothing is returned.
    If DgvMstIteminventorygroup.Rows.Count = 0 Then Exit Function
    ' Uses the current row; the grid allows only single, full-row selection.
    Dim i As Integer = DgvMstIteminventorygroup.CurrentRow.Index

    ' Only the group and region come from the grid. Type, subtype and channel are already in the
    ' row through the control bindings.
    tbl_IteminventorysubgroupNew.Rows(0)("iteminventorygroup_id") = _
        clsUtil.IsDbNull(DgvMstIteminventorygroup.Rows(i).Cells("iteminventorygroup_id").Value, "")
    tbl_IteminventorysubgroupNew.Rows(0)("region_id") = _
       clsUtil.IsDbNull(DgvMstIteminventorygroup.Rows(i).Cells("region_id").Value, "")

    ' Commits any pending edit from the bound combos into the row before AcceptChanges marks it
    ' unchanged.
    Me.BindingContext(tbl_IteminventorysubgroupNew).EndCurrentEdit()
    tbl_IteminventorysubgroupNew.AcceptChanges()
    ' The caller finds the table under the key "ITEM_NEW" in the returned collection.
    myColl.Add(tbl_IteminventorysubgroupNew, "ITEM_NEW") 'KEY
    myRetObj = myColl
    Me.Close()
  End Function

  ''' <summary>
  ''' Returns True and warns when type or subtype is still "0", and returns False when both are
  ''' chosen. The throw jumps straight to Catch, so when type fails, the subtype check and its error
  ''' icon are not updated. A combo that passes has its error icon cleared.
  ''' </summary>
  Private Function dlgMstIteminventorysubgroupNew_FormError() As Boolean
    Try
      Dim myMsg As String
      If Me.obj_Iteminventorytype_id.SelectedValue = "0" Then
        myMsg = "Type Belum dipilih"
        objFormError.SetError(obj_Iteminventorytype_id, myMsg)
        Throw New Exception(myMsg)
      Else
        objFormError.SetError(obj_Iteminventorytype_id, "")
      End If

      If Me.obj_Iteminventorysubtype_id.SelectedValue = "0" Then
        myMsg = "SubType Belum dipilih"
        objFormError.SetError(obj_Iteminventorysubtype_id, myMsg)
        Throw New Exception(myMsg)
      Else
        objFormError.SetError(obj_Iteminventorysubtype_id, "")
      End If

    Catch ex As Exception
      MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Return True
    End Try
  End Function
#End Region

#Region " Control Local "

#Region " Form "
  Private Sub dlgMstIteminventoryNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    _CHANNEL = frmUI._CHANNEL

    ' Clear followed by AddNew through the BindingContext creates the single row that Accept later
    ' writes to. The bindings are added only after the row exists.
    tbl_IteminventorysubgroupNew.Clear()
    Me.BindingContext(tbl_IteminventorysubgroupNew).EndCurrentEdit()
    Me.BindingContext(tbl_IteminventorysubgroupNew).AddNew()
    obj_Channel_id.DataBindings.Add(New Binding("Text", tbl_IteminventorysubgroupNew, "channel_id"))

    obj_Iteminventorytype_id.DataBindings.Add(New Binding("SelectedValue", tbl_IteminventorysubgroupNew, "iteminventorytype_id"))
    obj_Iteminventorysubtype_id.DataBindings.Add(New Binding("SelectedValue", tbl_IteminventorysubgroupNew, "iteminventorysubtype_id"))

    ' The combos get their lists only after being bound, and the preset values are assigned last.
    ' Setting the type fires its SelectedIndexChanged handler, which resets the subtype to "0", so
    ' the subtype must be set after the type.
    Call Me.ComboLink(obj_Iteminventorytype_id, "iteminventorytype_id", "iteminventorytype_name", tbl_MstIteminventorytype, False)
    Call Me.ComboLink(obj_Iteminventorysubtype_id, "iteminventorysubtype_id", "iteminventorysubtype_name", tbl_MstIteminventorysubtype, False)
    Call Me.InitLayoutUI()
    obj_Channel_id.Text = _CHANNEL
    obj_Iteminventorytype_id.SelectedValue = _ITEMINVENTORYTYPE
    obj_Iteminventorysubtype_id.SelectedValue = _ITEMINVENTORYSUBTYPE
    ' Gives the Region combo column its items from tbl_MstRegion, so region_id shows as
    ' region_name.
    Me.CreateDataGridViewComboBinding(DgvMstIteminventorygroup, "region_id", "region_id", "region_name", tbl_MstRegion)
    ' Commits the preset channel, type and subtype into the row.
    Me.BindingContext(tbl_IteminventorysubgroupNew).EndCurrentEdit()

  End Sub

  Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoad.Click
    Call dlgMstIteminventorysubgroupNew_Retrieve()
  End Sub

  Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Call dlgMstIteminventorysubgroupNew_Accept()
  End Sub

  Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  Private Sub DgvMstIteminventorysubtype_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstIteminventorygroup.CellDoubleClick
    ' Header clicks report index -1 and are ignored.
    If e.ColumnIndex < 0 Or e.RowIndex < 0 Then Exit Sub
    If DgvMstIteminventorygroup.CurrentRow Is Nothing Then Exit Sub
    dlgMstIteminventorysubgroupNew_Accept()
  End Sub

  ''' <summary>
  ''' Handling this event stops the grid's default error dialog, for example when a region_id in the
  ''' filled table has no entry in tbl_MstRegion.
  ''' </summary>
  Private Sub DgvMstIteminventorysubgroup_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstIteminventorygroup.DataError

  End Sub


  Private Sub obj_Iteminventorytype_id_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_Iteminventorytype_id.SelectedIndexChanged
    Dim cb As ComboBox
    cb = CType(sender, ComboBox)
    Dim aa As String
    Try
      If cb.SelectedValue IsNot Nothing Then
        aa = cb.SelectedValue.ToString()
        ' While the data source is being attached, SelectedValue can be a DataRowView, whose
        ' ToString is the type name, so that case is skipped.
        If aa <> "System.Data.DataRowView" Then
          If aa = "0" Or aa = "" Then
            tbl_MstIteminventorysubtype.DefaultView.RowFilter = ""
          Else
            ' Keeps the "0" placeholder row plus the subtypes of the chosen type. For type A:
            ' "iteminventorysubtype_id='0' or iteminventorytype_id='A'". A type of "0" or empty
            ' removes the filter.
            tbl_MstIteminventorysubtype.DefaultView.RowFilter = (String.Format("iteminventorysubtype_id='0' or iteminventorytype_id='{0}'", aa))
          End If
          ' Resets the subtype so that a subtype belonging to the previous type does not stay
          ' selected.
          obj_Iteminventorysubtype_id.SelectedValue = "0"
        End If
      End If
    Catch ex As Exception
    End Try
  End Sub

#End Region

#End Region

End Class
