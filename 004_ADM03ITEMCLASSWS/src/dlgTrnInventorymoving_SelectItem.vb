''' <summary>
''' A modal picker for one inventory item. The caller hands in lookup tables through dlgSetData and
''' the other setters before the form loads, and Load binds the four combo boxes to them. Each
''' DropDown handler then narrows its combo's table view to the rows under the parent combo's
''' current selection, giving a subtype, group, subgroup and item cascade. OK first validates that
''' no level is still at the "0" entry. It then returns a one-row table of the chosen item's id and
''' unit inside a Collection in myRetObj, and closes the modal show by setting DialogResult.
''' </summary>
Public Class dlgTrnInventorymoving_SelectItem
    Inherits dlgBase
    Const mUiName = "dlgTrnInventorymoving_SelectItem"
    Dim tbl_Trninventorymoving As DataTable
    Dim tbl_Trninventorymovingdetil As DataTable
    Dim tbl_MstItemType As New DataTable
    Dim tbl_MstItemsubType As New DataTable
    Dim tbl_MstIteminventory As New DataTable
    Dim tbl_Mstseason As New DataTable
    Dim tbl_MstItemgroup As New DataTable
    Dim tbl_MstItemsubgroup As New DataTable
    Dim tbl_MstItemInventory_saldo As New DataTable
    Private iteminventorytype As String
    Private Domestic_Currency As String
    ''' <summary>
    ''' When set through dlgSet_datarow, Load uses this row's iteminventory_id cell to preselect the
    ''' group and subgroup combos.
    ''' </summary>
    Private rowselected As DataGridViewRow
    ''' <summary>
    ''' Marks only the first combo that fails validation, and clears the marks on combos checked
    ''' before it.
    ''' </summary>
    Private objFormError As New ErrorProvider
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The return value is ignored. If validation fails, DialogResult is never set, so the
        ' dialog stays open for correction.
        Call dlgMstIteminventoryNew_Retrieve()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Function dlgMstIteminventoryNew_Retrieve() As Boolean
        ' A True result means a warning was already shown. It returns before myRetObj or
        ' DialogResult is touched.
        If dlgTrnInventorymoving_SelectItem_FormError() = True Then Return True
        Dim Mstitem_id As String
        Dim tbl As New DataTable
        Dim rows As DataRow
        Dim mycollection As New Collection
        Mstitem_id = obj_iteminventory_id.SelectedValue
        tbl.Columns.Add("iteminventory_id")
        tbl.Columns.Add("iteminventoryunit_id")
        rows = tbl.NewRow
        ' This replaces any filter left by the item DropDown handler. The table is the one the
        ' caller passed in, so the filter stays on the caller's DefaultView after the dialog
        ' closes.
        tbl_MstIteminventory.DefaultView.RowFilter = String.Format("iteminventory_id = '{0}'", obj_iteminventory_id.SelectedValue)
        ' If no row matches, the row is still added with both columns DBNull. The caller then
        ' receives one row of empty values.
        If tbl_MstIteminventory.DefaultView.Count > 0 Then
            rows("iteminventory_id") = tbl_MstIteminventory.DefaultView(0)("iteminventory_id")
            rows("iteminventoryunit_id") = tbl_MstIteminventory.DefaultView(0)("iteminventoryunit_id")
        End If
        tbl.Rows.Add(rows)
        ' Callers read the result from myRetObj under key "tblD". A copy is stored so later edits
        ' to the local table cannot reach it.
        mycollection.Add(tbl.Copy, "tblD")
        myRetObj = mycollection
        ' Setting the result rather than closing ends the modal show without disposing the form, so
        ' myRetObj can still be read (Hide ends it too, but leaves the owner disabled under Mono).
        Me.DialogResult = DialogResult.OK
    End Function
    ''' <summary>
    ''' Checks subtype, group, subgroup and item in that order, and stops at the first whose
    ''' SelectedValue is "0". The Throw only jumps to the Catch, which shows the warning and returns
    ''' True. For example, if the group is "0", the subtype mark is cleared, the group is flagged,
    ''' and the subgroup and item marks keep whatever they held before.
    ''' </summary>
    Private Function dlgTrnInventorymoving_SelectItem_FormError() As Boolean
        Dim mMessage As String
        Try
            If obj_iteminventorysubtype_id.SelectedValue = "0" Then
                mMessage = "SubType Belum dipilih"
                objFormError.SetError(obj_iteminventorysubtype_id, mMessage)
                Throw New Exception(mMessage)
            Else
                objFormError.SetError(obj_iteminventorysubtype_id, "")
            End If
            If obj_iteminventorygroup_id.SelectedValue = "0" Then
                mMessage = "Group Belum dipilih"
                objFormError.SetError(obj_iteminventorygroup_id, mMessage)
                Throw New Exception(mMessage)
            Else
                objFormError.SetError(obj_iteminventorygroup_id, "")
            End If
            If obj_iteminventorysubgroup_id.SelectedValue = "0" Then
                mMessage = "SubGroup Belum dipilih"
                objFormError.SetError(obj_iteminventorysubgroup_id, mMessage)
                Throw New Exception(mMessage)
            Else
                objFormError.SetError(obj_iteminventorysubgroup_id, "")
            End If
            If obj_iteminventory_id.SelectedValue = "0" Then
                mMessage = "Item Belum dipilih"
                objFormError.SetError(obj_iteminventory_id, mMessage)
                Throw New Exception(mMessage)
            Else
                objFormError.SetError(obj_iteminventory_id, "")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End Try
        Return False
    End Function
    ''' <summary>
    ''' None of these setters has a Return, so each returns the Boolean default, False. They only
    ''' store their argument for Load or later handlers.
    ''' </summary>
    Public Function dlgSet_Itemtype(ByVal m_iteminventorytype As String) As Boolean
        iteminventorytype = m_iteminventorytype
    End Function
    Public Function dlgSet_Domestic_Currency(ByVal mDomestic_Currency As String) As Boolean
        Domestic_Currency = mDomestic_Currency
    End Function

    Public Function dlgSet_Iteminventorysaldo(ByVal mtbl_itemsaldo As DataTable) As Boolean
        tbl_MstItemInventory_saldo = mtbl_itemsaldo
    End Function
    Public Function dlgSet_datarow(ByVal mrow As DataGridViewRow) As Boolean
        rowselected = mrow
    End Function
    ''' <summary>
    ''' Stores the caller's table references rather than copies. It must run before Load, which
    ''' binds the combos to these tables and expects the id and name columns named there.
    ''' </summary>
    Public Function dlgSetData(ByVal dt_MstItemType As DataTable, ByVal dt_MstItemsubType As DataTable _
                               , ByVal dt_MstItemGroup As DataTable, ByVal dt_MstItemSubGroup As DataTable, ByVal dt_MstIteminventory As DataTable) As Boolean
        tbl_MstItemType = dt_MstItemType
        tbl_MstItemsubType = dt_MstItemsubType
        tbl_MstIteminventory = dt_MstIteminventory
        tbl_MstItemgroup = dt_MstItemGroup
        tbl_MstItemsubgroup = dt_MstItemSubGroup
    End Function

    Private Sub dlgTrnOrderNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ComboLink(obj_iteminventorysubtype_id, "iteminventorysubtype_id", "iteminventorysubtype_name", tbl_MstItemsubType, False)
            ComboLink(obj_iteminventorygroup_id, "iteminventorygroup_id", "iteminventorygroup_name", tbl_MstItemgroup, False)
            ComboLink(obj_iteminventorysubgroup_id, "iteminventorysubgroup_id", "iteminventorysubgroup_name", tbl_MstItemsubgroup, False)
            ComboLink(obj_iteminventory_id, "iteminventory_id", "iteminventory_name", tbl_MstIteminventory, False)
            obj_iteminventorytype_id.Text = iteminventorytype
            If Not rowselected Is Nothing Then
                ' The group and subgroup ids are looked up in the item table by the row's item id.
                ' The subtype and item combos are not preselected.
                obj_iteminventorygroup_id.SelectedValue = clsUtil.GetDataFromDatatable(tbl_MstIteminventory, "iteminventory_id", "iteminventorygroup_id", rowselected.Cells("iteminventory_id").Value)
                obj_iteminventorysubgroup_id.SelectedValue = clsUtil.GetDataFromDatatable(tbl_MstIteminventory, "iteminventory_id", "iteminventorysubgroup_id", rowselected.Cells("iteminventory_id").Value)
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Sets the cell's ErrorText. A non-empty message is also shown in a box and gives True; an
    ''' empty one just clears the cell and gives False.
    ''' </summary>
    Private Function dlgTrn_RowError(ByRef dgv As DataGridView, ByVal row_number As Integer _
                                   , ByVal column_name As String, ByVal error_message As String) As Boolean
        Dim ObjCell As DataGridViewCell
        ObjCell = dgv.Rows(row_number).Cells(column_name)
        ObjCell.ErrorText = error_message
        If error_message <> "" Then
            MessageBox.Show(error_message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End If
        Return False
    End Function

    Private Sub obj_iteminventorygroup_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_iteminventorygroup_id.DropDown
        Dim mTypeid As String = obj_iteminventorysubtype_id.SelectedValue
        ' The filter is applied only when the list opens, so it follows the subtype chosen at that
        ' moment. With subtype "5" it keeps the "0" row plus groups whose subtype is '5'.
        tbl_MstItemgroup.DefaultView.RowFilter = String.Format("(iteminventorygroup_id='0' or (iteminventorysubtype_id = '{0}'))", mTypeid)
    End Sub

    Private Sub obj_iteminventorysubgroup_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_iteminventorysubgroup_id.DropDown
        Dim mgroupid As String = obj_iteminventorygroup_id.SelectedValue
        tbl_MstItemsubgroup.DefaultView.RowFilter = String.Format("(iteminventorysubgroup_id='0' or (iteminventorygroup_id = '{0}'))", mgroupid)
    End Sub

    Private Sub obj_iteminventory_id_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles obj_iteminventory_id.DropDown
        Dim mtypeid As String = obj_iteminventorygroup_id.SelectedValue
        Dim msubtypeid As String = obj_iteminventorysubgroup_id.SelectedValue
        ' mtypeid holds the group selection and msubtypeid the subgroup selection. An item is
        ' listed only if both match, or if it is the "0" row.
        tbl_MstIteminventory.DefaultView.RowFilter = String.Format("(iteminventory_id='0' or (iteminventorygroup_id='{0}' and iteminventorysubgroup_id='{1}'))", mtypeid, msubtypeid)

    End Sub

End Class
