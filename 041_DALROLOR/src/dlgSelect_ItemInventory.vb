''' <summary>
''' Lets the user filter, page through and tick inventory items, then hands the ticked rows back to
''' the caller. dlgSetData must be called before the dialog loads. The Load handler fills the type,
''' sub-type, group and sub-group lookup tables through frmUI and binds them to the filter combos
''' and the grid's combo columns. It then locks the type filter, and the sub-type filter too when
''' one was supplied, to the values passed in. btnLoadFilter_Click turns the ticked filters into a
''' criteria string and fetches the page named in bnpage, with mpages rows per page; the paging
''' buttons change bnpage and run it again. OK copies every ticked row into a table stored in
''' myRetObj under the key "tblItem".
''' </summary>
Public Class dlgSelect_ItemInventory
    Inherits dlgBase
    ''' <summary>
    ''' Set to True by the OK branch of btnOK_Click and to False by the Cancel branch.
    ''' </summary>
    Private CloseButtonIsPressed As Boolean
    Private mDSN As String
    ''' <summary>
    ''' Stored by dlgSetChannelid; the grid query takes its channel from getSetting("channel_id").
    ''' </summary>
    Private mChannel_id As String
    ''' <summary>
    ''' Page size used by DataFillpage and by the total-page calculation. The Load handler assigns
    ''' it from getSetting("page"), so a value given to dlgSetPages before loading is replaced.
    ''' </summary>
    Private mpages As Integer
    Private mFormMode As String

    ''' <summary>
    ''' Backs the DataFill and DataFillForCombo wrappers below; the fills in this dialog go through
    ''' frmUI instead.
    ''' </summary>
    Private mDataFiller As clsDataFiller
    ''' <summary>
    ''' Holds the current page of items and is the grid's DataSource. Each load clears and refills
    ''' this same instance, so the grid binding stays in place. Its Clone supplies the column list
    ''' to the query builder.
    ''' </summary>
    Private tbl_MstItemGrid As DataTable = CreateTblMstIteminventory()
    ''' <summary>
    ''' The four lookup tables are filled on Load and bound to the filter combos. The DropDown
    ''' handlers narrow them by setting RowFilter on their DefaultView.
    ''' </summary>
    Private tbl_MstItemType As DataTable = CreateTblMstIteminventoryType()
    Private tbl_MstItemSubType As DataTable = CreateTblMstIteminventorysubtype()
    Private tbl_MstItemGroup As DataTable = CreateTblMstIteminventoryGroup()
    Private tbl_MstItemSubGroup As DataTable = CreateTblMstIteminventorySubGroup()
    ''' <summary>
    ''' Replaced on Load by copies of the lookup tables and bound to the grid's combo columns. Each
    ''' copy has its own DefaultView, so a RowFilter set for a filter combo never hides values the
    ''' grid still needs to show as names.
    ''' </summary>
    Private tbl_MstItemTypeGrid As New DataTable()
    Private tbl_MstItemSubTypeGrid As New DataTable()
    Private tbl_MstItemGroupGrid As New DataTable()
    Private tbl_MstItemSubGroupGrid As New DataTable()
    ''' <summary>
    ''' Type and sub-type passed in through dlgSetData; the Load handler preselects them in the
    ''' combos and disables those combos.
    ''' </summary>
    Private _iteminventorytype As String
    Private _iteminventorysubtype As String
    ''' <summary>
    ''' Builds an empty type table with this schema. The defaults make NewRow give "" rather than
    ''' DBNull for the text columns. The 0 default converts to False for the Boolean column, and the
    ''' date columns start as DBNull.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventoryType() As DataTable
        Dim dt As New DataTable
        dt.Columns.Clear()
        dt.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorytype_name", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorytype_descr", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorytype_isdisabled", GetType(Boolean)))
        dt.Columns.Add(New DataColumn("iteminventorytype_createby", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorytype_createdate", GetType(Date)))
        dt.Columns.Add(New DataColumn("iteminventorytype_modifyby", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorytype_modifydate", GetType(Date)))
        dt.Columns.Add(New DataColumn("budgetacc_id", GetType(String)))
        dt.Columns("iteminventorytype_id").DefaultValue = ""
        dt.Columns("iteminventorytype_name").DefaultValue = ""
        dt.Columns("iteminventorytype_descr").DefaultValue = ""
        dt.Columns("iteminventorytype_isdisabled").DefaultValue = 0
        dt.Columns("iteminventorytype_createby").DefaultValue = ""
        dt.Columns("iteminventorytype_createdate").DefaultValue = DBNull.Value
        dt.Columns("iteminventorytype_modifyby").DefaultValue = ""
        dt.Columns("iteminventorytype_modifydate").DefaultValue = DBNull.Value
        dt.Columns("budgetacc_id").DefaultValue = ""
        Return dt
    End Function

    ''' <summary>
    ''' Sub-type schema; it carries the parent iteminventorytype_id that cmbSubItemType_DropDown
    ''' filters on.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorysubtype() As DataTable
        Dim dt As New DataTable
        dt.Columns.Clear()
        dt.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorysubtype_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorysubtype_name", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorysubtype_descr", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorysubtype_isdisabled", GetType(Boolean)))
        dt.Columns("iteminventorytype_id").DefaultValue = ""
        dt.Columns("iteminventorysubtype_id").DefaultValue = ""
        dt.Columns("iteminventorysubtype_name").DefaultValue = ""
        dt.Columns("iteminventorysubtype_descr").DefaultValue = ""
        dt.Columns("iteminventorysubtype_isdisabled").DefaultValue = 0
        Return dt
    End Function

    ''' <summary>
    ''' Group schema, keyed by iteminventorygroup_id with its parent type id.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventoryGroup() As DataTable
        Dim dt As New DataTable
        dt.Columns.Clear()
        dt.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorygroup_name", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorygroup_descr", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorygroup_isdisabled", GetType(Boolean)))
        dt.Columns("iteminventorytype_id").DefaultValue = ""
        dt.Columns("iteminventorygroup_id").DefaultValue = ""
        dt.Columns("iteminventorygroup_name").DefaultValue = ""
        dt.Columns("iteminventorygroup_descr").DefaultValue = ""
        dt.Columns("iteminventorygroup_isdisabled").DefaultValue = 0
        Return dt
    End Function

    ''' <summary>
    ''' Sub-group schema; it carries iteminventorygroup_id, which cmbItemSubGroup_DropDown uses to
    ''' narrow the list to the chosen group.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventorySubGroup() As DataTable
        Dim dt As New DataTable
        dt.Columns.Clear()
        dt.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorysubgroup_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorysubgroup_name", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorysubgroup_descr", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorysubgroup_isdisabled", GetType(Boolean)))
        dt.Columns("iteminventorytype_id").DefaultValue = ""
        dt.Columns("iteminventorygroup_id").DefaultValue = ""
        dt.Columns("iteminventorysubgroup_id").DefaultValue = ""
        dt.Columns("iteminventorysubgroup_name").DefaultValue = ""
        dt.Columns("iteminventorysubgroup_descr").DefaultValue = ""
        dt.Columns("iteminventorysubgroup_isdisabled").DefaultValue = 0
        Return dt
    End Function
   
    ''' <summary>
    ''' Item schema used for tbl_MstItemGrid. The Now defaults for the create and modify dates are
    ''' read once, when the table is built. Every row later added with NewRow therefore gets that
    ''' same moment, not the time it was added.
    ''' </summary>
    Public Shared Function CreateTblMstIteminventory() As DataTable
        Dim dt As New DataTable
        dt.Columns.Clear()
        dt.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_name", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_factorycode", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_article", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_size", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_color", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_width", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_height", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_depth", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_weight", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_material", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_descr", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_antrian", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_isdisabled", GetType(Boolean)))
        dt.Columns.Add(New DataColumn("iteminventory_isassembly", GetType(Boolean)))
        dt.Columns.Add(New DataColumn("iteminventory_numbering", GetType(Boolean)))
        dt.Columns.Add(New DataColumn("iteminventory_createby", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_createdate", GetType(Date)))
        dt.Columns.Add(New DataColumn("iteminventory_modifyby", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_modifydate", GetType(Date)))
        dt.Columns.Add(New DataColumn("iteminventory_sellpricedefault", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("iteminventory_discountdefault", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("iteminventory_minsupplies", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("iteminventory_maxsupplies", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("iteminventory_minsupplies_format", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorytype_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorygroup_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventorysubgroup_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_isassemblyapproved", GetType(Boolean)))
        dt.Columns.Add(New DataColumn("satuan_id", GetType(String)))
        dt.Columns.Add(New DataColumn("region_id", GetType(String)))
        dt.Columns.Add(New DataColumn("currency_id", GetType(String)))
        dt.Columns.Add(New DataColumn("budgetacc_id", GetType(String)))
        dt.Columns.Add(New DataColumn("season_id", GetType(String)))
        dt.Columns.Add(New DataColumn("supplier_id", GetType(String)))
        dt.Columns("iteminventory_id").DefaultValue = ""
        dt.Columns("iteminventory_name").DefaultValue = ""
        dt.Columns("iteminventory_factorycode").DefaultValue = ""
        dt.Columns("iteminventory_article").DefaultValue = ""
        dt.Columns("iteminventory_size").DefaultValue = ""
        dt.Columns("iteminventory_color").DefaultValue = ""
        dt.Columns("iteminventory_width").DefaultValue = ""
        dt.Columns("iteminventory_height").DefaultValue = ""
        dt.Columns("iteminventory_depth").DefaultValue = ""
        dt.Columns("iteminventory_weight").DefaultValue = ""
        dt.Columns("iteminventory_material").DefaultValue = ""
        dt.Columns("iteminventory_descr").DefaultValue = ""
        dt.Columns("iteminventory_antrian").DefaultValue = ""
        dt.Columns("iteminventory_isdisabled").DefaultValue = 0
        dt.Columns("iteminventory_isassembly").DefaultValue = 0
        dt.Columns("iteminventory_numbering").DefaultValue = 0
        dt.Columns("iteminventory_createby").DefaultValue = ""
        dt.Columns("iteminventory_createdate").DefaultValue = Now
        dt.Columns("iteminventory_modifyby").DefaultValue = ""
        dt.Columns("iteminventory_modifydate").DefaultValue = Now
        dt.Columns("iteminventory_sellpricedefault").DefaultValue = 0
        dt.Columns("iteminventory_discountdefault").DefaultValue = 0
        dt.Columns("iteminventory_minsupplies").DefaultValue = 0
        dt.Columns("iteminventory_maxsupplies").DefaultValue = 0
        dt.Columns("iteminventory_minsupplies_format").DefaultValue = ""
        dt.Columns("iteminventorytype_id").DefaultValue = ""
        dt.Columns("iteminventorygroup_id").DefaultValue = ""
        dt.Columns("iteminventorysubgroup_id").DefaultValue = ""
        dt.Columns("satuan_id").DefaultValue = ""
        dt.Columns("region_id").DefaultValue = ""
        dt.Columns("currency_id").DefaultValue = ""
        dt.Columns("budgetacc_id").DefaultValue = ""
        dt.Columns("season_id").DefaultValue = ""
        dt.Columns("supplier_id").DefaultValue = ""
        Return dt
    End Function
    ''' <summary>
    ''' Must be called before the dialog is shown, because the Load handler reads these two values.
    ''' An empty itemsubtype leaves the sub-type filter off and open to the user.
    ''' </summary>
    Public Function dlgSetData(ByVal itemtype As String, ByVal itemsubtype As String) As Boolean
        _iteminventorytype = itemtype
        _iteminventorysubtype = itemsubtype
        Return True
    End Function
    ''' <summary>
    ''' Replaces the grid's columns with a fixed set mapped to data columns by DataPropertyName.
    ''' Because AutoGenerateColumns is off, binding tbl_MstItemGrid adds no extra columns. The combo
    ''' columns get their lookups later, from CreateDataGridViewComboBinding in the Load handler,
    ''' which finds them by the Name set here.
    ''' </summary>
    Private Function FormatDgvMstItemInventory(ByRef objDgv As DataGridView) As Boolean
        Dim objCheckColPilih As New DataGridViewCheckBoxColumn
        Dim objTextBoxColiteminventory_id As New DataGridViewTextBoxColumn
        Dim objTextBoxColiteminventory_name As New DataGridViewTextBoxColumn
        Dim objTextBoxColiteminventory_factorycode As New DataGridViewTextBoxColumn
        Dim objComboBoxColiteminventorytype_id As New DataGridViewComboBoxColumn
        Dim objComboBoxColiteminventorysubtype_id As New DataGridViewComboBoxColumn
        Dim objComboBoxColiteminventorygroup_id As New DataGridViewComboBoxColumn
        Dim objComboBoxColiteminventorysubgroup_id As New DataGridViewComboBoxColumn
        Dim objTextBoxColitemnventoryunit_id As New DataGridViewTextBoxColumn

        ' The checkbox is the only editable column. btnOK_Click, the cell-click handler and the
        ' check-all and clear-all links all reach it by the name "cPilih".
        objCheckColPilih.Name = "cPilih"
        objCheckColPilih.HeaderText = "Pilih"
        objCheckColPilih.DataPropertyName = "cPilih"
        objCheckColPilih.Width = 35
        objCheckColPilih.Visible = True
        objCheckColPilih.ReadOnly = False

        objTextBoxColiteminventory_id.Name = "iteminventory_id"
        objTextBoxColiteminventory_id.HeaderText = "ID"
        objTextBoxColiteminventory_id.DataPropertyName = "iteminventory_id"
        objTextBoxColiteminventory_id.Width = 100
        objTextBoxColiteminventory_id.Visible = True
        objTextBoxColiteminventory_id.ReadOnly = True

        objTextBoxColiteminventory_name.Name = "iteminventory_name"
        objTextBoxColiteminventory_name.HeaderText = "Name"
        objTextBoxColiteminventory_name.DataPropertyName = "iteminventory_name"
        objTextBoxColiteminventory_name.Width = 100
        objTextBoxColiteminventory_name.Visible = True
        objTextBoxColiteminventory_name.ReadOnly = True

        objTextBoxColiteminventory_factorycode.Name = "iteminventory_factorycode"
        objTextBoxColiteminventory_factorycode.HeaderText = "Factory Code"
        objTextBoxColiteminventory_factorycode.DataPropertyName = "iteminventory_factorycode"
        objTextBoxColiteminventory_factorycode.Width = 80
        objTextBoxColiteminventory_factorycode.Visible = True
        objTextBoxColiteminventory_factorycode.ReadOnly = True

        objComboBoxColiteminventorytype_id.Name = "iteminventorytype_id"
        objComboBoxColiteminventorytype_id.HeaderText = "Type"
        objComboBoxColiteminventorytype_id.DataPropertyName = "iteminventorytype_id"
        objComboBoxColiteminventorytype_id.Width = 80
        objComboBoxColiteminventorytype_id.Visible = True
        objComboBoxColiteminventorytype_id.ReadOnly = True

        objComboBoxColiteminventorysubtype_id.Name = "iteminventorysubtype_id"
        objComboBoxColiteminventorysubtype_id.HeaderText = "Sub Type"
        objComboBoxColiteminventorysubtype_id.DataPropertyName = "iteminventorysubtype_id"
        objComboBoxColiteminventorysubtype_id.Width = 80
        objComboBoxColiteminventorysubtype_id.Visible = True
        objComboBoxColiteminventorysubtype_id.ReadOnly = True

        objComboBoxColiteminventorygroup_id.Name = "iteminventorygroup_id"
        objComboBoxColiteminventorygroup_id.HeaderText = "Group"
        objComboBoxColiteminventorygroup_id.DataPropertyName = "iteminventorygroup_id"
        objComboBoxColiteminventorygroup_id.Width = 100
        objComboBoxColiteminventorygroup_id.Visible = True
        objComboBoxColiteminventorygroup_id.ReadOnly = True

        objComboBoxColiteminventorysubgroup_id.Name = "iteminventorysubgroup_id"
        objComboBoxColiteminventorysubgroup_id.HeaderText = "Sub Group"
        objComboBoxColiteminventorysubgroup_id.DataPropertyName = "iteminventorysubgroup_id"
        objComboBoxColiteminventorysubgroup_id.Width = 100
        objComboBoxColiteminventorysubgroup_id.Visible = True
        objComboBoxColiteminventorysubgroup_id.ReadOnly = True

        ' Read by btnOK_Click and returned to the caller as itemInventory_satuan.
        objTextBoxColitemnventoryunit_id.Name = "iteminventoryunit_id"
        objTextBoxColitemnventoryunit_id.HeaderText = "Unit ID"
        objTextBoxColitemnventoryunit_id.DataPropertyName = "iteminventoryunit_id"
        objTextBoxColitemnventoryunit_id.Width = 100
        objTextBoxColitemnventoryunit_id.Visible = True
        objTextBoxColitemnventoryunit_id.ReadOnly = True

        ' With adding turned off the grid has no blank new-row placeholder, so the loops over
        ' Rows.Count meet only data rows.
        objDgv.AllowUserToAddRows = False
        objDgv.AllowUserToDeleteRows = False
        objDgv.AutoGenerateColumns = False
        ' Clearing first means a second call rebuilds the columns instead of doubling them.
        objDgv.Columns.Clear()

        objDgv.Columns.AddRange(New DataGridViewColumn() {objCheckColPilih, _
                                                          objTextBoxColiteminventory_id, _
                                                          objTextBoxColiteminventory_name, _
                                                          objTextBoxColiteminventory_factorycode, _
                                                          objComboBoxColiteminventorytype_id, _
                                                          objComboBoxColiteminventorysubtype_id, _
                                                          objComboBoxColiteminventorygroup_id, _
                                                          objComboBoxColiteminventorysubgroup_id, _
                                                          objTextBoxColitemnventoryunit_id})
    End Function
    ''' <summary>
    ''' Handles both OK and Cancel and tells them apart by the sender's Name. The caller always
    ''' receives a collection with one "tblItem" entry. After Cancel that table has no columns and
    ''' no rows; after OK it has three columns and one row per ticked grid row.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnCancel.Click
        Dim objCollRetVal As New Collection
        Dim objButtonSender As Button
        Dim dr As DataRow
        Dim tbl_FakePilihItem As New DataTable()
        objButtonSender = sender
        If objButtonSender.Name = "btnOK" Then
            CloseButtonIsPressed = True
            tbl_FakePilihItem.Clear()
            tbl_FakePilihItem.Columns.Add("iteminventory_id")
            tbl_FakePilihItem.Columns.Add("iteminventory_name")
            tbl_FakePilihItem.Columns.Add("itemInventory_satuan")
            ' Rows whose checkbox was never touched hold Nothing, which compares as not True, so
            ' they are skipped. The string "True" written by LinkCheckheader_LinkClicked passes,
            ' because the comparison is late-bound.
            For x As Integer = 0 To DgvMstItemInventory.Rows.Count - 1
                If DgvMstItemInventory.Rows(x).Cells("cPilih").Value = True Then
                    dr = tbl_FakePilihItem.NewRow
                    dr("iteminventory_id") = DgvMstItemInventory.Rows(x).Cells("iteminventory_id").Value
                    dr("iteminventory_name") = DgvMstItemInventory.Rows(x).Cells("iteminventory_name").Value
                    dr("itemInventory_satuan") = DgvMstItemInventory.Rows(x).Cells("iteminventoryunit_id").Value
                    tbl_FakePilihItem.Rows.Add(dr)
                End If
            Next
        Else
            CloseButtonIsPressed = False
        End If
        Me.Close()
        ' Copy gives the caller a table of its own, detached from this local one.
        objCollRetVal.Add(tbl_FakePilihItem.Copy(), "tblItem")
        myRetObj = objCollRetVal
        Close()
    End Sub

    ''' <summary>
    ''' Order matters here. The lookup tables are filled before they are copied for the grid, and
    ''' the grid columns are built before CreateDataGridViewComboBinding looks them up by name. The
    ''' filter checkboxes are set before the preset type and sub-type are applied and locked.
    ''' </summary>
    Private Sub dlgMstItemInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sSQL As String = ""
        ' Selects the first entry of the column-filter list. btnLoadFilter_Click compares this
        ' text with "ID", "Factory Code" and "Item Name".
        cmbFilter.SelectedIndex = 0
        tbl_MstItemType.Clear()
        tbl_MstItemSubType.Clear()
        mpages = getSetting("page")
        frmUI.DataFill(tbl_MstItemType, "adm03_MstIteminventorytype_Select", "")
        frmUI.DataFill(tbl_MstItemSubType, "adm03_MstIteminventorysubtype_Select", "")
        frmUI.DataFill(tbl_MstItemGroup, "adm03_MstIteminventorygroup_Select", "")
        frmUI.DataFill(tbl_MstItemSubGroup, "adm03_MstIteminventorysubgroup_Select", "")
        ' Copied after the fills, so the grid lookups hold the full lists no matter how the filter
        ' combos are later narrowed.
        tbl_MstItemTypeGrid = tbl_MstItemType.Copy
        tbl_MstItemSubTypeGrid = tbl_MstItemSubType.Copy
        tbl_MstItemGroupGrid = tbl_MstItemGroup.Copy
        tbl_MstItemSubGroupGrid = tbl_MstItemSubGroup.Copy
        frmUI.ComboLink(cmbItemType, "iteminventorytype_id", "iteminventorytype_name", tbl_MstItemType, False)
        frmUI.ComboLink(cmbSubItemType, "iteminventorysubtype_id", "iteminventorysubtype_name", tbl_MstItemSubType, True)
        frmUI.ComboLink(cmbItemGroup, "iteminventorygroup_id", "iteminventorygroup_name", tbl_MstItemGroup, True)
        frmUI.ComboLink(cmbItemSubGroup, "iteminventorysubgroup_id", "iteminventorysubgroup_name", tbl_MstItemSubGroup, True)
        FormatDgvMstItemInventory(DgvMstItemInventory)
        FormatToolbarList()

        CreateDataGridViewComboBinding(DgvMstItemInventory, "iteminventorytype_id", "iteminventorytype_id", "iteminventorytype_name", tbl_MstItemTypeGrid)
        CreateDataGridViewComboBinding(DgvMstItemInventory, "iteminventorysubtype_id", "iteminventorysubtype_id", "iteminventorysubtype_name", tbl_MstItemSubTypeGrid)
        CreateDataGridViewComboBinding(DgvMstItemInventory, "iteminventorygroup_id", "iteminventorygroup_id", "iteminventorygroup_name", tbl_MstItemGroupGrid)
        CreateDataGridViewComboBinding(DgvMstItemInventory, "iteminventorysubgroup_id", "iteminventorysubgroup_id", "iteminventorysubgroup_name", tbl_MstItemSubGroupGrid)
        ' Setting Checked runs chkItemType_CheckedChanged. That handler unticks the ID and
        ' advanced filters and enables cmbItemType, which is disabled again at the end of this
        ' handler.
        chkItemType.Checked = True
        ' With no sub-type given, the sub-type filter starts unticked and its checkbox stays
        ' usable. With one given, it is ticked and its combo locked to that value. Ticking it runs
        ' chkSubItemType_CheckedChanged, which enables the combo before the next lines disable it
        ' again.
        If _iteminventorysubtype = "" Then
            chkSubItemType.Checked = False
            chkSubItemType.Enabled = True
            cmbSubItemType.SelectedValue = 0
            cmbSubItemType.Enabled = False

        Else
            chkSubItemType.Checked = True
            cmbSubItemType.SelectedValue = _iteminventorysubtype
            cmbSubItemType.Enabled = False
        End If
        cmbItemType.SelectedValue = _iteminventorytype
        cmbItemType.Enabled = False
    End Sub

    ''' <summary>
    ''' A click on any data cell ticks that row; the header row, index -1, is ignored. Nothing here
    ''' unticks a row; LinkClearheader clears every tick.
    ''' </summary>
    Private Sub DgvMstItemInventory_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstItemInventory.CellClick
        If e.RowIndex <> -1 Then
            DgvMstItemInventory.Rows(e.RowIndex).Cells("cPilih").Value = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the navigator buttons from the page texts. For example, page 1 of 3 enables Next and
    ''' Last but not Previous and First. Page 3 of 3 disables Next and Last.
    ''' </summary>
    Private Function FormatToolbarList() As Boolean

        bnList.Visible = True
        bnpage.Enabled = True
        bntotalPages.Enabled = True
        bnRefresh.Enabled = True

        ' A page text of 0 is shown as page 1, so the first load asks for page 1.
        If bnList.Items("bnpage").Text = 0 Then
            bnList.Items("bnpage").Text = 1
        End If


        If CInt(bntotalPages.Text) = CInt(bnpage.Text) Then
            bnMoveLastItem.Enabled = False
            bnMoveNextItem.Enabled = False
            bnMoveLastItem.Enabled = False
        Else
            bnMoveLastItem.Enabled = True
            bnMoveNextItem.Enabled = True
            bnMoveLastItem.Enabled = True
        End If

        If CInt(bnpage.Text) > 1 Then
            bnMovePreviousItem.Enabled = True
            bnMoveFirstItem.Enabled = True
        Else
            bnMovePreviousItem.Enabled = False
            bnMoveFirstItem.Enabled = False
        End If
    End Function
    ''' <summary>
    ''' Builds the criteria for DataFillpage. Each active filter is wrapped in parentheses and
    ''' joined with AND, and the disabled flag is added in every branch. The Load button stays
    ''' disabled until the Finally block, so a second click cannot start an overlapping load.
    ''' </summary>
    Private Sub btnLoadFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFilter.Click
        Dim sSQL As String = ""
        Dim iLen As Integer
        Dim whereParser As String = ""
        Dim strSQL As String = ""
        Dim strColumName As String = cmbFilter.Text
        ' clsUtil.RefParser takes a TextBox, so the combo values are placed in these TextBoxes,
        ' which are never added to the form.
        Dim itemtype As New TextBox
        Dim itemsubtype As New TextBox
        Dim itemgroup As New TextBox
        Dim itemsubgroup As New TextBox


        btnLoadFilter.Enabled = False

        ' cmbFilter.Text matches at most one of the three names. ID and Factory Code go through
        ' RefParser; Item Name uses RefParserLike.
        If chkID.Checked Then
            If strColumName = "ID" Then
                whereParser = clsUtil.RefParser("iteminventory_id", txtFilter)
                If strSQL = "" Then
                    strSQL = " (" & whereParser & ") "
                Else
                    strSQL = strSQL & " AND  (" & whereParser & ") "
                End If
            End If

            If strColumName = "Factory Code" Then
                whereParser = clsUtil.RefParser("iteminventory_factorycode", txtFilter)
                If strSQL = "" Then
                    strSQL = " (" & whereParser & ") "
                Else
                    strSQL = strSQL & " AND  (" & whereParser & ") "
                End If
            End If

            If strColumName = "Item Name" Then
                whereParser = clsUtil.RefParserLike("iteminventory_name", txtFilter)
                If strSQL = "" Then
                    strSQL = " (" & whereParser & ") "
                Else
                    strSQL = strSQL & " AND  (" & whereParser & ") "
                End If
            End If

            If txtFilter.Text = "" Then
                sSQL = ""
            End If
        End If

        ' The advanced filter text goes into the criteria as typed, padded with spaces and wrapped
        ' in parentheses. It comes from the user or from dlgQueryBuilder.
        If chkFilter.Checked Then
            If Trim(txtAdvFilter.Text) <> "" Then
                whereParser = " " & txtAdvFilter.Text & " "
                If strSQL = "" Then
                    strSQL = " (" & whereParser & ") "
                Else
                    strSQL = strSQL & " AND  (" & whereParser & ") "
                End If
            End If
        End If

        ' Each ticked combo filter passes its SelectedValue to RefParser. The "0" entry is passed
        ' as the text "0"; any other value is copied as it is.
        If chkItemType.Checked Then
            If cmbItemType.SelectedValue = "0" Then
                itemtype.Text = "0"
            Else
                itemtype.Text = cmbItemType.SelectedValue
            End If
            whereParser = clsUtil.RefParser("iteminventorytype_id", itemtype)
            If strSQL = "" Then
                strSQL = " (" & whereParser & ") "
            Else
                strSQL = strSQL & " AND  (" & whereParser & ") "
            End If
        End If
        If chkSubItemType.Checked Then
            If cmbSubItemType.SelectedValue = "0" Then
                itemsubtype.Text = "0"
            Else
                itemsubtype.Text = cmbSubItemType.SelectedValue
            End If
            whereParser = clsUtil.RefParser("iteminventorysubtype_id", itemsubtype)
            If strSQL = "" Then
                strSQL = " (" & whereParser & ") "
            Else
                strSQL = strSQL & " AND  (" & whereParser & ") "
            End If
        End If
        If chkItemGroup.Checked Then
            If cmbItemGroup.SelectedValue = "0" Then
                itemgroup.Text = "0"
            Else
                itemgroup.Text = cmbItemGroup.SelectedValue
            End If
            whereParser = clsUtil.RefParser("iteminventorygroup_id", itemgroup)
            If strSQL = "" Then
                strSQL = " (" & whereParser & ") "
            Else
                strSQL = strSQL & " AND  (" & whereParser & ") "
            End If
        End If

        If chkItemSubGroup.Checked Then
            If cmbItemSubGroup.SelectedValue = "0" Then
                itemsubgroup.Text = "0"
            Else
                itemsubgroup.Text = cmbItemSubGroup.SelectedValue
            End If
            whereParser = clsUtil.RefParser("iteminventorysubgroup_id", itemsubgroup)
            If strSQL = "" Then
                strSQL = " (" & whereParser & ") "
            Else
                strSQL = strSQL & " AND  (" & whereParser & ") "
            End If
        End If

        ' With no filter active the criteria is just iteminventory_isdisabled = 0, so every
        ' enabled item is listed.
        If strSQL = "" Then
            If whereParser = "" Then
                strSQL = " iteminventory_isdisabled = 0 "
            Else
                strSQL = "  iteminventory_isdisabled = 0   AND  (" & whereParser & ") "
            End If
        Else
            strSQL = strSQL & " AND iteminventory_isdisabled = 0 and  (" & whereParser & ") "
        End If

        sSQL = strSQL

        ' Clearing first keeps rows from the previous page from mixing with the new ones.
        tbl_MstItemGrid.Clear()
        Try
            ' The page number is taken from the bnpage text and the page size from mpages.
            frmUI.DataFillpage(tbl_MstItemGrid, "adm03_MstIteminventory_SelectBYWS", sSQL, bnpage.Text, mpages, getSetting("channel_id"))
            If tbl_MstItemGrid.Rows.Count > 0 Then
                ' The total match count arrives in a "rows" column of the result. With no rows
                ' returned, iLen stays 0 and the total shown becomes 0.
                iLen = tbl_MstItemGrid.Rows(0)("rows")
            End If

            DgvMstItemInventory.DataSource = tbl_MstItemGrid
            ' Rounds up to whole pages. For example, 45 rows at 20 per page gives 45 Mod 20 = 5,
            ' so Floor(2.25) + 1 = 3 pages. 40 rows gives 40 / 20 = 2 pages. A page size of 0
            ' makes this step throw, and the Catch shows the message.
            bntotalPages.Text = IIf(iLen Mod mpages > 0, Math.Floor(iLen / mpages) + 1, iLen / mpages)
            FormatToolbarList()

        Catch ex As Exception
            MsgBox(ex.Message)

        Finally
            ' Runs after success and after failure alike, so the Load button is always enabled
            ' again.
            btnLoadFilter.Enabled = True
        End Try
    End Sub

    '================================ Proses dataFill =======================================

    Private Function DataFill(ByRef dt As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        ' Cleared first so repeated fills replace the rows instead of adding to them.
        dt.Clear()
        Return mDataFiller.DataFill(dt, procedure, criteria, channel_id)
    End Function

    ''' <summary>
    ''' Passes every argument straight to mDataFiller.
    ''' </summary>
    Public Function DataFillForCombo(ByVal valuemember As String, ByVal displaymember As String, ByRef dt As DataTable, ByVal procedure As String, ByVal criteria As String, Optional ByVal channel_id As String = "") As Boolean
        Return mDataFiller.DataFillForCombo(valuemember, displaymember, dt, procedure, criteria, channel_id)
    End Function

   
    Private Sub chkID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkID.CheckedChanged
        ' The ID filter's combo and textbox are enabled or greyed together, following the
        ' checkbox.
        chkCheckedWithTextbox(chkID, cmbFilter, txtFilter)
    End Sub

    ''' <summary>
    ''' A disabled control is shown with a Gainsboro background and an enabled one with white, so
    ''' the state is visible.
    ''' </summary>
    Private Sub chkCheckedWithTextbox(ByVal chk As CheckBox, ByVal cmb As ComboBox, ByVal txt As TextBox)
        If chk.Checked Then
            txt.Enabled = True
            txt.BackColor = Color.White
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            txt.Enabled = False
            txt.BackColor = Color.Gainsboro
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

    ''' <summary>
    ''' Same as chkCheckedWithTextbox but for a combo alone; the four combo-filter checkboxes use
    ''' it.
    ''' </summary>
    Private Sub chkChecked(ByVal chk As CheckBox, ByVal cmb As ComboBox)
        If chk.Checked Then
            cmb.Enabled = True
            cmb.BackColor = Color.White
        Else
            cmb.Enabled = False
            cmb.BackColor = Color.Gainsboro
        End If
    End Sub

  

    Private Sub lnkClear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClear.LinkClicked
        txtAdvFilter.Text = ""
    End Sub

    ''' <summary>
    ''' The advanced filter is used instead of the ID and combo filters, so ticking it unticks
    ''' those. Each untick runs that checkbox's own handler, which greys its combo. The sub-type
    ''' checkbox is left as it is.
    ''' </summary>
    Private Sub chkFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFilter.CheckedChanged
        If chkFilter.Checked = True Then
            txtAdvFilter.Enabled = True
            txtAdvFilter.BackColor = Color.White

            chkID.Checked = False
            chkItemType.Checked = False
            chkItemGroup.Checked = False
            chkItemSubGroup.Checked = False
           
            cmbItemType.Enabled = False
            cmbItemGroup.Enabled = False
            cmbItemSubGroup.Enabled = False

            cmbItemType.BackColor = Color.Gainsboro
            cmbItemGroup.BackColor = Color.Gainsboro
            cmbItemSubGroup.BackColor = Color.Gainsboro
           
            txtFilter.Text = ""
            txtFilter.Enabled = False
            txtFilter.BackColor = Color.Gainsboro
            chkID.Checked = False
        Else
            txtAdvFilter.Enabled = False
            txtAdvFilter.BackColor = Color.Gainsboro
        End If
    End Sub

    ''' <summary>
    ''' The builder gets the current filter text and a Clone of the item table, which has the
    ''' columns but no rows. Whatever string OpenDialog returns replaces the filter text.
    ''' </summary>
    Private Sub lnkQueryBuilder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkQueryBuilder.LinkClicked
        Dim TemplDial As New dlgQueryBuilder
        TemplDial.ShowInTaskbar = False
        TemplDial.StartPosition = FormStartPosition.CenterParent
        Dim tbl As DataTable
        tbl = tbl_MstItemGrid.Clone
        TemplDial.Init(txtAdvFilter.Text, tbl)

        Dim str As String
        str = TemplDial.OpenDialog(Me)

        txtAdvFilter.Text = str

    End Sub

    ''' <summary>
    ''' Ticking the type filter turns off the ID and advanced filters, but the other combo filters
    ''' can stay on alongside it. Unticking chkFilter here runs its handler, which greys
    ''' txtAdvFilter.
    ''' </summary>
    Private Sub chkItemType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkItemType.CheckedChanged
        If chkItemType.Checked Then
        chkID.Checked = False
        chkFilter.Checked = False
        cmbFilter.Enabled = False
        cmbFilter.BackColor = Color.Gainsboro
        txtFilter.Text = ""
        txtFilter.Enabled = False
        txtFilter.BackColor = Color.Gainsboro
        txtAdvFilter.Text = ""
        txtAdvFilter.Enabled = False
        txtAdvFilter.BackColor = Color.Gainsboro
        End If
        chkChecked(chkItemType, cmbItemType)
    End Sub

    ''' <summary>
    ''' The same rule as the type filter: ticking the group filter clears and disables the ID and
    ''' advanced filters.
    ''' </summary>
    Private Sub chkItemGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkItemGroup.CheckedChanged
        If chkItemGroup.Checked Then
        chkID.Checked = False
        chkFilter.Checked = False
        cmbFilter.Enabled = False
        cmbFilter.BackColor = Color.Gainsboro
        txtFilter.Text = ""
        txtFilter.Enabled = False
        txtFilter.BackColor = Color.Gainsboro
        txtAdvFilter.Text = ""
        txtAdvFilter.Enabled = False
        txtAdvFilter.BackColor = Color.Gainsboro
        End If
        chkChecked(chkItemGroup, cmbItemGroup)
    End Sub

    ''' <summary>
    ''' The same rule again, for the sub-group filter.
    ''' </summary>
    Private Sub chkItemSubGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkItemSubGroup.CheckedChanged
        If chkItemSubGroup.Checked Then
        chkID.Checked = False
        chkFilter.Checked = False
        cmbFilter.Enabled = False
        cmbFilter.BackColor = Color.Gainsboro
        txtFilter.Text = ""
        txtFilter.Enabled = False
        txtFilter.BackColor = Color.Gainsboro
       
        txtAdvFilter.Text = ""
        txtAdvFilter.Enabled = False
        txtAdvFilter.BackColor = Color.Gainsboro
        End If
        chkChecked(chkItemSubGroup, cmbItemSubGroup)

    End Sub


    ''' <summary>
    ''' Each time the list opens, the selection resets to the "0" entry before the list is narrowed.
    ''' </summary>
    Private Sub cmbItemGroup_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbItemGroup.DropDown
        Dim cmb As ComboBox
        Dim selectedidtype As String
        cmb = sender
        cmbItemGroup.SelectedValue = "0"
        If Not cmb.SelectedValue Is Nothing Then
            selectedidtype = cmbSubItemType.SelectedValue
            ' When SelectedValue returns the bound row object instead of a value, its string form
            ' is the type name, and no filter is set.
            If Not selectedidtype = "System.Data.DataRowView" Then
                tbl_MstItemGroup.DefaultView.RowFilter = String.Format("(iteminventorygroup_id='0' or iteminventorysubtype_id='{0}' )", selectedidtype)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the channel in mChannel_id.
    ''' </summary>
    Public Function dlgSetChannelid(ByVal Channel_id As String) As Boolean
        mChannel_id = Channel_id
    End Function

    ''' <summary>
    ''' Stores the page size in mpages.
    ''' </summary>
    Public Function dlgSetPages(ByVal pages As Integer) As Boolean
        mpages = pages
    End Function
    ''' <summary>
    ''' Attaching any handler, even an empty one, stops the grid from showing its default error
    ''' dialog. This matters when a combo cell's value has no match in its lookup table.
    ''' </summary>
    Private Sub DgvMstItemInventory_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvMstItemInventory.DataError

    End Sub

    ''' <summary>
    ''' Unlike the other combo-filter handlers, this one clears the ID and advanced filters on
    ''' untick as well as on tick.
    ''' </summary>
    Private Sub chkSubItemType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSubItemType.CheckedChanged
        chkID.Checked = False
        chkFilter.Checked = False
        cmbFilter.Enabled = False
        cmbFilter.BackColor = Color.Gainsboro
        txtFilter.Text = ""
        txtFilter.Enabled = False
        txtFilter.BackColor = Color.Gainsboro

        txtAdvFilter.Text = ""
        txtAdvFilter.Enabled = False
        txtAdvFilter.BackColor = Color.Gainsboro
        chkChecked(chkSubItemType, cmbSubItemType)
    End Sub

    ''' <summary>
    ''' Resets to the "0" entry and then narrows the sub-types to that entry plus those whose
    ''' iteminventorytype_id equals the chosen type. For a type "A" the filter is
    ''' (iteminventorysubtype_id='0' or iteminventorytype_id='A' ).
    ''' </summary>
    Private Sub cmbSubItemType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSubItemType.DropDown
        Dim cmb As ComboBox
        Dim selectedidtype As String
        cmb = sender
        cmbSubItemType.SelectedValue = "0"
        ' If no entry has the value "0", the reset leaves SelectedValue as Nothing and the list
        ' keeps its previous filter.
        If Not cmb.SelectedValue Is Nothing Then
            selectedidtype = cmbItemType.SelectedValue
            If Not selectedidtype = "System.Data.DataRowView" Then
                ' The RowFilter stays on the shared DefaultView until the next drop-down replaces
                ' it. The grid is not affected, because it uses tbl_MstItemSubTypeGrid.
                tbl_MstItemSubType.DefaultView.RowFilter = String.Format("(iteminventorysubtype_id='0' or iteminventorytype_id='{0}' )", selectedidtype)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unticks every row on the current page; the ticks are not kept when another page is loaded.
    ''' </summary>
    Private Sub LinkClearheader_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkClearheader.LinkClicked
        For x As Integer = 0 To DgvMstItemInventory.Rows.Count - 1
            DgvMstItemInventory.Rows(x).Cells("cPilih").Value = False
        Next

    End Sub

    ''' <summary>
    ''' Ticks every row on the current page with the string "True", which btnOK_Click's late-bound
    ''' comparison accepts.
    ''' </summary>
    Private Sub LinkCheckheader_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCheckheader.LinkClicked
        For x As Integer = 0 To DgvMstItemInventory.Rows.Count - 1
            DgvMstItemInventory.Rows(x).Cells("cPilih").Value = "True"
        Next
    End Sub

    Private Sub cmbFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFilter.SelectedIndexChanged

    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged

    End Sub

    ''' <summary>
    ''' Narrows the sub-groups to the "0" entry plus those belonging to the group chosen in
    ''' cmbItemGroup, in the same way as cmbSubItemType_DropDown.
    ''' </summary>
    Private Sub cmbItemSubGroup_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbItemSubGroup.DropDown
        Dim cmb As ComboBox
        Dim selectedidtype As String
        cmb = sender
        cmbItemSubGroup.SelectedValue = "0"
        If Not cmb.SelectedValue Is Nothing Then
            selectedidtype = cmbItemGroup.SelectedValue
            If Not selectedidtype = "System.Data.DataRowView" Then
                tbl_MstItemSubGroup.DefaultView.RowFilter = String.Format("(iteminventorysubgroup_id='0' or iteminventorygroup_id='{0}' )", selectedidtype)
            End If
        End If
    End Sub

    Private Sub cmbItemSubGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItemSubGroup.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Does nothing on the last page. Exit Sub inside the Try still runs the Finally block, so the
    ''' button is enabled again. The reload uses whatever filters are ticked now, not those used for
    ''' the previous page.
    ''' </summary>
    Private Sub bnMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveNextItem.Click
        bnMoveNextItem.Enabled = False
        Try
            If CInt(bnpage.Text) >= CInt(bntotalPages.Text) Then Exit Sub
            ' For example, page 2 of 3 becomes page 3.
            bnpage.Text = CInt(bnpage.Text) + 1
            btnLoadFilter_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            bnMoveNextItem.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Jumps to the page count last shown in bntotalPages. Errors here are caught without showing a
    ''' message.
    ''' </summary>
    Private Sub bnMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveLastItem.Click
        bnMoveLastItem.Enabled = False
        Try
            bnpage.Text = CInt(bntotalPages.Text)
            btnLoadFilter_Click(sender, e)
        Catch ex As Exception
        Finally
            bnMoveLastItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Stops at page 1, so the page number never drops below 1.
    ''' </summary>
    Private Sub bnMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMovePreviousItem.Click
        bnMovePreviousItem.Enabled = False
        Try
            If CInt(bnpage.Text) <= 1 Then Exit Sub
            bnpage.Text = CInt(bnpage.Text) - 1
            btnLoadFilter_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            bnMovePreviousItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets page 1 and reloads with the current filters.
    ''' </summary>
    Private Sub bnMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnMoveFirstItem.Click
        bnMoveFirstItem.Enabled = False
        Try
            bnpage.Text = 1
            btnLoadFilter_Click(sender, e)
        Catch ex As Exception
        Finally
            bnMoveFirstItem.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current page with the filters as they are ticked now.
    ''' </summary>
    Private Sub bnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnRefresh.Click
        btnLoadFilter_Click(sender, e)
    End Sub
End Class
