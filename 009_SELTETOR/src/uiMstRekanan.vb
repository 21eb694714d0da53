Imports System.Net.Dns

''' <summary>
''' Form for maintaining rekanan master records, built on uiBase. The toolbar overrides each run one
''' private uiMstRekanan_* routine. Tab 0 lists records from tbl_MstRekanan in DgvMstRekanan. Tab 1
''' edits one record: its controls are bound to tbl_MstRekanan_Temp, and it has grids for the
''' contact and bank tables. All reads, saves and deletes go through the wsDataset web service. The
''' list is filled through DataFill.
''' </summary>
Public Class uiMstRekanan
    Inherits uiBase

#Region "Constanta Module"
#Region "Module Property"
    ''' <summary>
    ''' Caption for every message box the form shows, so a user can tell which screen raised a
    ''' prompt or error.
    ''' </summary>
    Private Const mUiName As String = "MstRekanan"
    Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
    ''' <summary>
    ''' Starting value of _FORMMODE. Any mode other than "VIEW" leaves Save, Delete and New enabled.
    ''' </summary>
    Private Const constFormMode As String = "ENTRY"
#End Region
#Region "Module Failed Message"
#Region "Module Error"

#End Region
#Region "Module Warning"

#End Region
#End Region
#End Region

#Region "Event Handler Declaration"
    ''' <summary>
    ''' Private hooks raised around opening, saving, creating and deleting. The ByRef id lets a
    ''' handler replace the key before it is used. Of these, only FormAfterOpenRow and FormAfterSave
    ''' have handlers here.
    ''' </summary>
    Private Event FormBeforeOpenRow(ByRef id As Object)
    Private Event FormAfterOpenRow(ByRef id As Object)
    Private Event FormBeforeSave(ByRef id As Object)
    Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
    Private Event FormBeforeNew()
    Private Event FormBeforeDelete(ByRef id As Object)
    Private Event FormAfterDelete(ByRef id As Object)
#End Region

#Region "Module Variable"
    ''' <summary>
    ''' When False, uiMstRekanan_ConfirmSaveBeforeMove returns True at once, so navigating from the
    ''' detail tab never asks about unsaved edits.
    ''' </summary>
    Friend bolConfirmSaveBeforeMove As Boolean = True
    ''' <summary>
    ''' Follows the visibility of the search panel (see btnQuery_Click). Only when True do the code,
    ''' name and type criteria join the filter built in uiMstRekanan_Retrieve.
    ''' </summary>
    Private FILTER_QUERY_MODE As Boolean
    ''' <summary>
    ''' When True, the four navigation routines move without checking for unsaved changes.
    ''' </summary>
    Private DATA_ISLOCKED As Boolean

    Private objFormError As New ErrorProvider

    ''' <summary>
    ''' List table shown in DgvMstRekanan. uiMstRekanan_Retrieve refills it, and saves merge rows
    ''' into it or update its rows.
    ''' </summary>
    Private tbl_MstRekanan As DataTable = clsDataset.CreateTblMstRekanan()
    ''' <summary>
    ''' Single-record buffer behind the detail controls. uiMstRekanan_OpenRowMaster replaces this
    ''' reference with a table from the service, so the control bindings must be rebuilt whenever it
    ''' changes (BindingStop then BindingStart).
    ''' </summary>
    Private tbl_MstRekanan_Temp As DataTable = clsDataset.CreateTblMstRekanan()
    ''' <summary>
    ''' Contact lines of the open record. uiMstRekanan_NewData and uiMstRekanan_OpenRowDetil replace
    ''' the object, and each time the contact grid is re-pointed at it.
    ''' </summary>
    Private tbl_MstRekanancontact As DataTable = clsDataset.CreateTblMstRekanancontact()
    ''' <summary>
    ''' Bank lines of the open record. It is replaced and re-pointed the same way as the contact
    ''' table, by uiMstRekanan_NewData and uiMstRekanan_OpenRowBank.
    ''' </summary>
    Private tbl_MstRekananbank As DataTable = clsDataset.CreateTblMstRekananbank()
    ''' <summary>
    ''' Lookup rows for the detail type combo. The search combo uses the separate table below, so
    ''' filling one never disturbs the other's list.
    ''' </summary>
    Private tbl_MstRekanantype As DataTable = clsDataset.CreateTblMstRekanantype()
    Private tbl_MstRekanantype_Search As DataTable = clsDataset.CreateTblMstRekanantype()
    ''' <summary>
    ''' Web service client for every read, save and delete. Its Url and optional Proxy are set in
    ''' uiMstRekanan_Load before the first call.
    ''' </summary>
    Friend wsDataset As New admWebService.wsADM

    Friend proxyObject As Net.WebProxy
#End Region

#Region "Public Property"
    ''' <summary>
    ''' Progress window. uiMstRekanan_OpenRow shows it, the open-row loaders write step messages to
    ''' it, and Load hides it in its Finally block.
    ''' </summary>
    Public WithEvents fLoadingIndicator As frmLoading = New frmLoading

    ''' <summary>
    ''' Channel passed to each open-row service call. It is replaced from the "CHANNEL" parameter
    ''' when the form is hosted in Browser.
    ''' </summary>
    Friend _CHANNEL As String = "KSN"
    Private _CHANNEL_CANBE_CHANGED As Boolean = False
    Private _CHANNEL_CANBE_BROWSED As Boolean = False

    ''' <summary>
    ''' "VIEW" disables Save, Delete and New in Load and after every opened row. Any other value
    ''' enables them.
    ''' </summary>
    Private _FORMMODE As String = constFormMode

#End Region

#Region "Public Method"
    ''' <summary>
    ''' Toggles the search panel. The query mode flag and the button's check state are then set from
    ''' the panel's new visibility, so the three stay in step.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean

        PnlDfSearch.Visible = Not PnlDfSearch.Visible
        If PnlDfSearch.Visible = True Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If
        ' Each override does its own work first and then returns whatever the base implementation
        ' returns.
        Return MyBase.btnQuery_Click()
    End Function
    ''' <summary>
    ''' Moving from the list tab to the detail tab raises SelectedIndexChanged. That event opens the
    ''' current row, or creates a blank one. uiMstRekanan_NewData then runs anyway, so the user
    ''' always ends on an empty record.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        If Me.ftabMain.SelectedIndex = 0 Then
            ftabMain.SelectedIndex = 1
        End If
        uiMstRekanan_NewData()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function
    Public Overrides Function btnLoad_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRekanan_Retrieve()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLoad_Click()
    End Function
    ''' <summary>
    ''' If uiMstRekanan_FormError reports a problem, the method returns True before any save or
    ''' cursor change happens.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean
        If uiMstRekanan_FormError() = True Then
            Return True
        End If
        Me.Cursor = Cursors.WaitCursor
        uiMstRekanan_Save()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnSave_Click()
    End Function
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRekanan_Print()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRekanan_Delete()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnDel_Click()
    End Function
    ''' <summary>
    ''' The four navigation buttons share one pattern: confirm unsaved changes when needed, move the
    ''' grid's current cell, and reload the detail tab if it is visible.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRekanan_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRekanan_Prev()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrev_Click()
    End Function
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRekanan_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstRekanan_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function
#End Region

#Region "Module Function"
#Region "Format DGV"

    ''' <summary>
    ''' Builds the 22 list columns by hand. Each column's Name equals its DataPropertyName, so
    ''' Cells("rekanan_id") lookups work. The AddRange order sets display indices, and index 1
    ''' (rekanan_badanhukum) is the cell the navigation routines select. It must stay visible:
    ''' WinForms will not accept an invisible cell as CurrentCell.
    ''' </summary>
    Private Function FormatDgvMstRekanan(ByRef objDgv As DataGridView) As Boolean

        Dim Col_rekanan_id As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_badanhukum As New DataGridViewTextBoxColumn()
        ' A check box column, so the boolean rekanan_isdisabled field shows as a tick.
        Dim Col_rekanan_isdisabled As New DataGridViewCheckBoxColumn()
        Dim Col_rekanan_name As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_namereport As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_address As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_city As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_telp As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_fax As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_email As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_url As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_pkpname As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_taxprefix As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_buyup As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_buyupposition As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_buyaddress As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_create_by As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_create_date As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_modified_by As New DataGridViewTextBoxColumn()
        Dim Col_rekanan_modified_date As New DataGridViewTextBoxColumn()
        Dim Col_rekanantype_id As New DataGridViewTextBoxColumn()
        Dim Col_taxsign_id As New DataGridViewTextBoxColumn()

        With Col_rekanan_id
            .Name = "rekanan_id"
            .HeaderText = "ID"
            .DataPropertyName = "rekanan_id"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_badanhukum
            .Name = "rekanan_badanhukum"
            .HeaderText = "Badan Hukum"
            .DataPropertyName = "rekanan_badanhukum"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_name
            .Name = "rekanan_name"
            .HeaderText = "Nama"
            .DataPropertyName = "rekanan_name"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_namereport
            .Name = "rekanan_namereport"
            .HeaderText = "Nama di Laporan"
            .DataPropertyName = "rekanan_namereport"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_address
            .Name = "rekanan_address"
            .HeaderText = "Alamat"
            .DataPropertyName = "rekanan_address"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_city
            .Name = "rekanan_city"
            .HeaderText = "Kota"
            .DataPropertyName = "rekanan_city"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_telp
            .Name = "rekanan_telp"
            .HeaderText = "Telp"
            .DataPropertyName = "rekanan_telp"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_fax
            .Name = "rekanan_fax"
            .HeaderText = "Fax"
            .DataPropertyName = "rekanan_fax"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_email
            .Name = "rekanan_email"
            .HeaderText = "Email"
            .DataPropertyName = "rekanan_email"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_url
            .Name = "rekanan_url"
            .HeaderText = "URL"
            .DataPropertyName = "rekanan_url"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_pkpname
            .Name = "rekanan_pkpname"
            .HeaderText = "Nama PKP"
            .DataPropertyName = "rekanan_pkpname"
            .Width = 100
            .Visible = False
            .ReadOnly = False
        End With

        With Col_rekanan_taxprefix
            .Name = "rekanan_taxprefix"
            .HeaderText = "Prefix Tax"
            .DataPropertyName = "rekanan_taxprefix"
            .Width = 100
            .Visible = False
            .ReadOnly = False
        End With

        With Col_rekanan_buyup
            .Name = "rekanan_buyup"
            .HeaderText = "Pembelian"
            .DataPropertyName = "rekanan_buyup"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_buyupposition
            .Name = "rekanan_buyupposition"
            .HeaderText = "Posisi Pembelian"
            .DataPropertyName = "rekanan_buyupposition"
            .Width = 100
            .Visible = False
            .ReadOnly = False
        End With

        With Col_rekanan_buyaddress
            .Name = "rekanan_buyaddress"
            .HeaderText = "Alamat Pembelian"
            .DataPropertyName = "rekanan_buyaddress"
            .Width = 100
            .Visible = False
            .ReadOnly = False
        End With

        With Col_rekanan_create_by
            .Name = "rekanan_create_by"
            .HeaderText = "Create By"
            .DataPropertyName = "rekanan_create_by"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_create_date
            .Name = "rekanan_create_date"
            .HeaderText = "Create Date"
            .DataPropertyName = "rekanan_create_date"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanan_modified_by
            .Name = "rekanan_modified_by"
            .HeaderText = "Modified By"
            .DataPropertyName = "rekanan_modified_by"
            .Width = 100
            .Visible = False
            .ReadOnly = False
        End With

        With Col_rekanan_modified_date
            .Name = "rekanan_modified_date"
            .HeaderText = "Modified Date"
            .DataPropertyName = "rekanan_modified_date"
            .Width = 100
            .Visible = False
            .ReadOnly = False
        End With

        With Col_rekanan_isdisabled
            .Name = "rekanan_isdisabled"
            .HeaderText = "Disabled"
            .DataPropertyName = "rekanan_isdisabled"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanantype_id
            .Name = "rekanantype_id"
            .HeaderText = "Type ID"
            .DataPropertyName = "rekanantype_id"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_taxsign_id
            .Name = "taxsign_id"
            .HeaderText = "Tax Sign ID"
            .DataPropertyName = "taxsign_id"
            .Width = 100
            .Visible = False
            .ReadOnly = False
        End With

        With objDgv
            ' Clearing first means formatting the grid again replaces its columns rather than
            ' duplicating them.
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
                       {Col_rekanan_id, Col_rekanan_badanhukum, Col_rekanan_name, _
                        Col_rekanan_namereport, Col_rekanan_address, Col_rekanan_city, _
                        Col_rekanan_telp, Col_rekanan_fax, Col_rekanan_email, _
                        Col_rekanan_url, Col_rekanan_pkpname, Col_rekanan_taxprefix, _
                        Col_rekanan_buyup, Col_rekanan_buyupposition, Col_rekanan_buyaddress, _
                        Col_rekanan_create_by, Col_rekanan_create_date, Col_rekanan_modified_by, _
                        Col_rekanan_modified_date, Col_rekanan_isdisabled, Col_rekanantype_id, _
                        Col_taxsign_id})

            ' The list is browse-only. Grid-level ReadOnly overrides the ReadOnly = False set on
            ' each column. FullRowSelect keeps CurrentRow in step with the highlighted record that
            ' the open, delete and navigate routines read.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

    End Function

    ''' <summary>
    ''' Bank grid layout. The hidden rekanan_id column is added last and holds the parent key that
    ''' saves stamp onto new lines. Row adding is not switched off here, so lines the user types
    ''' become Added rows in tbl_MstRekananbank.
    ''' </summary>
    Private Function FormatDgvMstRekananbank(ByRef objDgv As DataGridView) As Boolean

        Dim Col_RekananId As New DataGridViewTextBoxColumn()
        Dim Col_rekananbank_line As New DataGridViewTextBoxColumn()
        Dim Col_rekananbank_name As New DataGridViewTextBoxColumn()
        Dim Col_rekananbank_rekening As New DataGridViewTextBoxColumn()
        Dim Col_rekananbank_accountname As New DataGridViewTextBoxColumn()

        With Col_RekananId
            .Name = "rekanan_id"
            .HeaderText = "rekanan_id"
            .DataPropertyName = "rekanan_id"
            .Width = 100
            .Visible = False
            .ReadOnly = True
        End With

        ' Read-only because the line number comes from the column's auto-increment (seed 10, step
        ' 10), set in uiMstRekanan_NewData.
        With Col_rekananbank_line
            .Name = "rekananbank_line"
            .HeaderText = "Line"
            .DataPropertyName = "rekananbank_line"
            .Width = 40
            .Visible = True
            .ReadOnly = True
        End With

        With Col_rekananbank_name
            .Name = "rekananbank_name"
            .HeaderText = "Bank"
            .DataPropertyName = "rekananbank_name"
            .Width = 190
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekananbank_rekening
            .Name = "rekananbank_rekening"
            .HeaderText = "Rekening"
            .DataPropertyName = "rekananbank_rekening"
            .Width = 300
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekananbank_accountname
            .Name = "rekananbank_accountname"
            .HeaderText = "Nama Account"
            .DataPropertyName = "rekananbank_accountname"
            .Width = 300
            .Visible = True
            .ReadOnly = False
        End With

        With objDgv
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
                       {Col_rekananbank_line, Col_rekananbank_name, Col_rekananbank_rekening, _
                        Col_rekananbank_accountname, Col_RekananId})
        End With


    End Function
    ''' <summary>
    ''' Contact grid layout, on the same plan as the bank grid: a read-only auto-numbered line,
    ''' editable fields, and a hidden parent key at the end.
    ''' </summary>
    Private Function FormatDgvMstRekanancontact(ByRef objDgv As DataGridView) As Boolean

        Dim Col_RekananId As New DataGridViewTextBoxColumn()
        Dim Col_rekanancontact_line As New DataGridViewTextBoxColumn()
        Dim Col_rekanancontact_name As New DataGridViewTextBoxColumn()
        Dim Col_rekanancontact_hp As New DataGridViewTextBoxColumn()
        Dim Col_rekanancontact_telp As New DataGridViewTextBoxColumn()
        Dim Col_rekanancontact_email As New DataGridViewTextBoxColumn()

        With Col_RekananId
            .Name = "rekanan_id"
            .HeaderText = "rekanan_id"
            .DataPropertyName = "rekanan_id"
            .Width = 100
            .Visible = False
            .ReadOnly = True
        End With

        ' Line numbers are generated by the table, so the user may not edit them.
        With Col_rekanancontact_line
            .Name = "rekanancontact_line"
            .HeaderText = "Line"
            .DataPropertyName = "rekanancontact_line"
            .Width = 40
            .Visible = True
            .ReadOnly = True
        End With

        With Col_rekanancontact_name
            .Name = "rekanancontact_name"
            .HeaderText = "Nama"
            .DataPropertyName = "rekanancontact_name"
            .Width = 190
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanancontact_hp
            .Name = "rekanancontact_hp"
            .HeaderText = "HP"
            .DataPropertyName = "rekanancontact_hp"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanancontact_telp
            .Name = "rekanancontact_telp"
            .HeaderText = "Telp"
            .DataPropertyName = "rekanancontact_telp"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With Col_rekanancontact_email
            .Name = "rekanancontact_email"
            .HeaderText = "Email"
            .DataPropertyName = "rekanancontact_email"
            .Width = 100
            .Visible = True
            .ReadOnly = False
        End With

        With objDgv
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
                        {Col_rekanancontact_line, Col_rekanancontact_name, Col_rekanancontact_hp, _
                        Col_rekanancontact_telp, Col_rekanancontact_email, Col_RekananId})
        End With
    End Function
#End Region

#Region "Mapping"
    ''' <summary>
    ''' One-time layout at load: anchoring, docking, tab colours, hidden search panel, and column
    ''' setup for all three grids.
    ''' </summary>
    Private Function InitLayoutUI() As Boolean

        ' The flags are distinct bits added once each, so += works like Or here: Bottom 2 + Top 1
        ' + Right 8 + Left 4 gives 15, anchoring all four edges.
        Me.ftabMain.Anchor = AnchorStyles.Bottom
        Me.ftabMain.Anchor += AnchorStyles.Top
        Me.ftabMain.Anchor += AnchorStyles.Right
        Me.ftabMain.Anchor += AnchorStyles.Left

        Me.ftabDataDetil.Anchor = AnchorStyles.Bottom
        Me.ftabDataDetil.Anchor += AnchorStyles.Top
        Me.ftabDataDetil.Anchor += AnchorStyles.Right
        Me.ftabDataDetil.Anchor += AnchorStyles.Left

        ' Matches the colours that ftabMain_SelectedIndexChanged sets for tab 0: the inactive
        ' detail page is grey.
        Me.ftabMain.TabPages(1).BackColor = Color.Gainsboro

        Me.PnlDfSearch.Dock = DockStyle.Top
        ' Starts hidden so that it agrees with FILTER_QUERY_MODE, which starts as False.
        Me.PnlDfSearch.Visible = False

        Me.PnlDfMain.Dock = DockStyle.Fill

        Me.DgvMstRekanan.Dock = DockStyle.Fill
        Me.DgvMstRekanancontact.Dock = DockStyle.Fill
        Me.DgvMstRekananbank.Dock = DockStyle.Fill

        Call FormatDgvMstRekanan(Me.DgvMstRekanan)
        Call FormatDgvMstRekanancontact(Me.DgvMstRekanancontact)
        Call FormatDgvMstRekananbank(Me.DgvMstRekananbank)

    End Function
    ''' <summary>
    ''' Removes every detail-control binding. Adding a second binding for the same property of a
    ''' control throws, so this must run before each BindingStart.
    ''' </summary>
    Private Function BindingStop() As Boolean

        Me.obj_Rekanan_id.DataBindings.Clear()
        Me.obj_Rekanan_badanhukum.DataBindings.Clear()
        Me.obj_Rekanan_name.DataBindings.Clear()
        Me.obj_Rekanan_namereport.DataBindings.Clear()
        Me.obj_Rekanan_address.DataBindings.Clear()
        Me.obj_Rekanan_city.DataBindings.Clear()
        Me.obj_Rekanan_telp.DataBindings.Clear()
        Me.obj_Rekanan_fax.DataBindings.Clear()
        Me.obj_Rekanan_email.DataBindings.Clear()
        Me.obj_Rekanan_url.DataBindings.Clear()
        Me.obj_Rekanan_pkpname.DataBindings.Clear()
        Me.obj_Rekanan_taxprefix.DataBindings.Clear()
        Me.obj_Rekanan_buyup.DataBindings.Clear()
        Me.obj_Rekanan_buyupposition.DataBindings.Clear()
        Me.obj_Rekanan_buyaddress.DataBindings.Clear()
        Me.obj_Rekanan_create_by.DataBindings.Clear()
        Me.obj_Rekanan_create_date.DataBindings.Clear()
        Me.obj_Rekanan_modified_by.DataBindings.Clear()
        Me.obj_Rekanan_modified_date.DataBindings.Clear()
        Me.obj_Rekanan_isdisabled.DataBindings.Clear()
        Me.obj_Rekanantype_id.DataBindings.Clear()
        Me.obj_Taxsign_id.DataBindings.Clear()

        Return True
    End Function
    ''' <summary>
    ''' Binds each detail control to the current tbl_MstRekanan_Temp object. The bindings hold that
    ''' object, not the field, so the method must be called again after the field is reassigned.
    ''' </summary>
    Private Function BindingStart() As Boolean

        Me.obj_Rekanan_id.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_id"))
        Me.obj_Rekanan_badanhukum.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_badanhukum"))
        Me.obj_Rekanan_name.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_name"))
        Me.obj_Rekanan_namereport.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_namereport"))
        Me.obj_Rekanan_address.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_address"))
        Me.obj_Rekanan_city.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_city"))
        Me.obj_Rekanan_telp.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_telp"))
        Me.obj_Rekanan_fax.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_fax"))
        Me.obj_Rekanan_email.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_email"))
        Me.obj_Rekanan_url.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_url"))
        Me.obj_Rekanan_pkpname.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_pkpname"))
        Me.obj_Rekanan_taxprefix.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_taxprefix"))
        Me.obj_Rekanan_buyup.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_buyup"))
        Me.obj_Rekanan_buyupposition.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_buyupposition"))
        Me.obj_Rekanan_buyaddress.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_buyaddress"))
        Me.obj_Rekanan_create_by.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_create_by"))
        Me.obj_Rekanan_create_date.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_create_date"))
        Me.obj_Rekanan_modified_by.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_modified_by"))
        Me.obj_Rekanan_modified_date.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "rekanan_modified_date"))
        ' A check box binds Checked rather than Text, so the boolean column toggles it.
        Me.obj_Rekanan_isdisabled.DataBindings.Add(New Binding("Checked", tbl_MstRekanan_Temp, "rekanan_isdisabled"))
        ' Binds SelectedValue, so the combo writes the ValueMember chosen in ComboFill
        ' (rekanantype_id), not the shown name.
        Me.obj_Rekanantype_id.DataBindings.Add(New Binding("SelectedValue", tbl_MstRekanan_Temp, "rekanantype_id"))
        Me.obj_Taxsign_id.DataBindings.Add(New Binding("Text", tbl_MstRekanan_Temp, "taxsign_id"))

        Return True
    End Function
#End Region

#Region "uiMstRekanan.frmdf"

    ''' <summary>
    ''' Resets the detail tab to an unsaved record. The master buffer is emptied, and both detail
    ''' tables are replaced with fresh numbered tables. Then one Added row is appended to the master
    ''' buffer, and uiMstRekanan_Save later reads it as Rows(0).
    ''' </summary>
    Private Function uiMstRekanan_NewData() As Boolean

        RaiseEvent FormBeforeNew()

        ' Clear keeps the same table object, so the existing control bindings stay valid and need
        ' no rebuild.
        Me.tbl_MstRekanan_Temp.Clear()

        Me.tbl_MstRekanancontact.Clear()
        ' A new table object, so the grid must be pointed at it again below.
        Me.tbl_MstRekanancontact = clsDataset.CreateTblMstRekanancontact
        ' Placeholder parent key. Saving overwrites rekanan_id on every Added line with the master
        ' record's id.
        Me.tbl_MstRekanancontact.Columns("rekanan_id").DefaultValue = 0

        ' The default is set to DBNull first because ADO.NET refuses AutoIncrement on a column
        ' that has a non-null DefaultValue. The first new line gets 10, then 20, 30 and so on.
        Me.tbl_MstRekanancontact.Columns("rekanancontact_line").DefaultValue = DBNull.Value
        Me.tbl_MstRekanancontact.Columns("rekanancontact_line").AutoIncrement = True
        Me.tbl_MstRekanancontact.Columns("rekanancontact_line").AutoIncrementSeed = 10
        Me.tbl_MstRekanancontact.Columns("rekanancontact_line").AutoIncrementStep = 10

        DgvMstRekanancontact.DataSource = tbl_MstRekanancontact

        Me.tbl_MstRekananbank.Clear()
        Me.tbl_MstRekananbank = clsDataset.CreateTblMstRekananbank
        Me.tbl_MstRekananbank.Columns("rekanan_id").DefaultValue = 0

        Me.tbl_MstRekananbank.Columns("rekananbank_line").DefaultValue = DBNull.Value
        Me.tbl_MstRekananbank.Columns("rekananbank_line").AutoIncrement = True
        Me.tbl_MstRekananbank.Columns("rekananbank_line").AutoIncrementSeed = 10
        Me.tbl_MstRekananbank.Columns("rekananbank_line").AutoIncrementStep = 10

        DgvMstRekananbank.DataSource = tbl_MstRekananbank

        ' Commits any pending control edit before the blank row is added, so the previous edit is
        ' not left open.
        Me.BindingContext(Me.tbl_MstRekanan_Temp).EndCurrentEdit()
        Try
            Me.BindingContext(Me.tbl_MstRekanan_Temp).AddNew()
        Catch ex As Exception
            ' Only the exception's Source is shown; the form stays without a new row.
            MessageBox.Show(ex.Source)
        End Try

    End Function

    ''' <summary>
    ''' Builds one filter expression from the ticked criteria and passes it as the third argument to
    ''' DataFill with the select procedure. Example: active ticked, name "abc" ticked, panel open
    ''' gives " rekanan_isdisabled = 0  AND  ( rekanan_name LIKE '%abc%' ) ".
    ''' </summary>
    Private Function uiMstRekanan_Retrieve() As Boolean

        Dim obj_Filter As String = ""
        Dim obj_Sort As String = ""

        'Filter Active / Non
        If Me.chkActive.Checked = True Then
            obj_Filter &= " rekanan_isdisabled = 0 "
        Else
            obj_Filter &= " rekanan_isdisabled = 1 "
        End If

        ' The search criteria apply only while the search panel is open.
        If FILTER_QUERY_MODE = True Then
            If Me.chkSearchCode.Checked = True Then

                Dim obj_Filter_Temp As String = ""

                ' Single Double Prevent Error
                For i As Integer = 0 To Me.txtSearchCode.Lines.Length - 1
                    Dim tmp3 As String = Me.txtSearchCode.Lines(i)
                    Dim str3 As String() = Nothing
                    str3 = tmp3.Split(";")
                    For j As Integer = 0 To str3.Length - 1
                        Dim tmp4 As String = Trim(str3(j))
                        If tmp4 <> "" Then
                            obj_Filter_Temp = tmp4 & ";" & obj_Filter_Temp
                        End If
                    Next
                Next

                Dim str4 As String() = Nothing
                str4 = obj_Filter_Temp.Split(";")
                For i As Integer = 0 To str4.Length - 1
                    ' Index 0 overwrites obj_Filter_Temp. This is allowed because str4 already
                    ' holds the split parts. The trailing empty part after the last ';' is
                    ' skipped.
                    If i > 0 Then
                        If str4(i) <> "" Then
                            ' Doubling single quotes keeps a quote typed in an id inside the
                            ' string literal of the expression.
                            obj_Filter_Temp &= " OR rekanan_id = '" & Replace(str4(i), "'", "''") & "' "
                        End If
                    Else
                        obj_Filter_Temp = " rekanan_id = '" & Replace(str4(0), "'", "''") & "' "
                    End If
                Next

                ' obj_Filter always holds the disabled clause at this point, so each criterion
                ' block in practice takes the AND branch.
                If obj_Filter = "" Then
                    obj_Filter = " (" & obj_Filter_Temp & ") "
                Else
                    obj_Filter &= " AND  (" & obj_Filter_Temp & ") "
                End If
            End If

            ' Needs both the tick and non-blank text. The LIKE with % on both sides matches names
            ' that contain the typed text anywhere.
            If Me.chkSearchName.Checked = True And Trim(Me.txtSearchName.Text) <> String.Empty Then
                Dim obj_Filter_Temp As String = ""

                obj_Filter_Temp = " rekanan_name LIKE '%" & Replace(Me.txtSearchName.Text, "'", "''") & "%' "

                If obj_Filter = "" Then
                    obj_Filter = " (" & obj_Filter_Temp & ") "
                Else
                    obj_Filter &= " AND  (" & obj_Filter_Temp & ") "
                End If
            End If

            If Me.chkSearchType.Checked = True Then
                Dim obj_Filter_Temp As String = ""

                ' Uses the combo's selected rekanantype_id value, with quotes doubled as for the
                ' code list.
                obj_Filter_Temp = " rekanantype_id = '" & Replace(Me.cboSearchType.SelectedValue, "'", "''") & "' "

                If obj_Filter = "" Then
                    obj_Filter = " (" & obj_Filter_Temp & ") "
                Else
                    obj_Filter &= " AND  (" & obj_Filter_Temp & ") "
                End If
            End If
        End If

        obj_Sort = obj_Filter

        ' The list is emptied before the fill. If DataFill throws, the grid, which is still bound
        ' to this table from Load, shows no rows.
        Me.tbl_MstRekanan.Clear()
        Try
            Call DataFill(Me.tbl_MstRekanan, "ms_MstRekanan_Select", obj_Sort, "")
            Me.DgvMstRekanan.DataSource = Me.tbl_MstRekanan
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Saves the open record and its contact and bank lines in one service call. GetChanges copies
    ''' are put in a DataSet, new detail lines get the parent id, and on success the local tables
    ''' are accepted. The list row is then appended (new record) or updated (edited record).
    ''' </summary>
    Private Function uiMstRekanan_Save() As Boolean
        Dim tmp_DsMstRekanan As New DataSet
        Dim i As Integer
        Dim l_state As DataRowState
        ' Starts as a plain object so FormBeforeSave has something to receive by reference. It is
        ' replaced by the buffer row's id once a save proceeds.
        Dim l_MstRekananId As Object = New Object
        i = 0
        Me.Cursor = Cursors.WaitCursor
        RaiseEvent FormBeforeSave(l_MstRekananId)

        Dim ChangesTblMstRekanan As DataTable = Nothing
        Dim ChangesTblMstRekanancontact As DataTable = Nothing
        Dim ChangesTblMstRekananbank As DataTable = Nothing
        Dim bolSaved As Boolean
        Dim saveResult As uiBase.FormSaveResult

        ' Pushes pending control edits into the buffer row. Without this, GetChanges would miss
        ' the last edited field.
        Me.BindingContext(Me.tbl_MstRekanan_Temp).EndCurrentEdit()
        ChangesTblMstRekanan = tbl_MstRekanan_Temp.GetChanges()

        ' The grid's own edit must end first, so the cell value reaches the row before the
        ' currency manager commits it.
        DgvMstRekanancontact.EndEdit()
        Me.BindingContext(Me.tbl_MstRekanancontact).EndCurrentEdit()
        ChangesTblMstRekanancontact = tbl_MstRekanancontact.GetChanges()

        DgvMstRekananbank.EndEdit()
        Me.BindingContext(Me.tbl_MstRekananbank).EndCurrentEdit()
        ChangesTblMstRekananbank = tbl_MstRekananbank.GetChanges()

        ' GetChanges returns Nothing when a table has no changes. A save happens if any of the
        ' three tables has something to send.
        If Not (ChangesTblMstRekanan Is Nothing) Or Not (ChangesTblMstRekanancontact Is Nothing) Or Not (ChangesTblMstRekananbank Is Nothing) Then
            Try
                ' Reads the buffer's first row. If the buffer is empty (for example after deleting
                ' the last listed record), this throws and the Catch reports SaveError.
                l_state = tbl_MstRekanan_Temp.Rows(0).RowState
                ' The id is read before the detail loops so it can be stamped onto new contact and
                ' bank lines.
                l_MstRekananId = tbl_MstRekanan_Temp.Rows(0).Item("rekanan_id")

                If Not ChangesTblMstRekanan Is Nothing Then
                    tmp_DsMstRekanan.Tables.Add(ChangesTblMstRekanan)
                    ' Tables are renamed so the service can find them by name. OpenRow reads back
                    ' the same names.
                    tmp_DsMstRekanan.Tables(tmp_DsMstRekanan.Tables.Count - 1).TableName = "tbl_MstRekanan_Temp"

                End If

                If Not ChangesTblMstRekanancontact Is Nothing Then
                    ' Only Added lines get the parent id. Modified and deleted lines already carry
                    ' theirs. GetChanges is then called again because the earlier result was a
                    ' copy taken before the stamping.
                    For i = 0 To tbl_MstRekanancontact.Rows.Count - 1
                        If tbl_MstRekanancontact.Rows(i).RowState = DataRowState.Added Then
                            tbl_MstRekanancontact.Rows(i).Item("rekanan_id") = l_MstRekananId
                        End If
                    Next
                    ChangesTblMstRekanancontact = tbl_MstRekanancontact.GetChanges()
                    tmp_DsMstRekanan.Tables.Add(ChangesTblMstRekanancontact)
                    tmp_DsMstRekanan.Tables(tmp_DsMstRekanan.Tables.Count - 1).TableName = "tbl_MstRekanancontact"

                End If

                If Not ChangesTblMstRekananbank Is Nothing Then
                    For i = 0 To tbl_MstRekananbank.Rows.Count - 1
                        If tbl_MstRekananbank.Rows(i).RowState = DataRowState.Added Then
                            tbl_MstRekananbank.Rows(i).Item("rekanan_id") = l_MstRekananId
                        End If
                    Next
                    ChangesTblMstRekananbank = tbl_MstRekananbank.GetChanges()
                    tmp_DsMstRekanan.Tables.Add(ChangesTblMstRekananbank)
                    tmp_DsMstRekanan.Tables(tmp_DsMstRekanan.Tables.Count - 1).TableName = "tbl_MstRekananbank"
                End If

                ' A False result is turned into an exception, so it takes the same error path as a
                ' failed call.
                bolSaved = wsDataset.uiMstRekanan_Save(l_MstRekananId, tmp_DsMstRekanan)

                If bolSaved = False Then
                    Throw New Exception("Cannot Save Data")
                End If
                ' Accepting marks the rows Unchanged and drops deleted ones, so the next
                ' GetChanges does not send them again.
                If Not ChangesTblMstRekanancontact Is Nothing Then tbl_MstRekanancontact.AcceptChanges()
                If Not ChangesTblMstRekananbank Is Nothing Then tbl_MstRekananbank.AcceptChanges()


                If Not (ChangesTblMstRekanan Is Nothing) Then
                    ' The buffer is refilled from the master table in the sent DataSet and
                    ' accepted, so its one row becomes Unchanged.
                    tbl_MstRekanan_Temp.Clear()
                    tbl_MstRekanan_Temp.Merge(tmp_DsMstRekanan.Tables("tbl_MstRekanan_Temp"))
                    tbl_MstRekanan_Temp.AcceptChanges()

                End If
                Dim xcnt As Integer

                ' l_state was captured before acceptance. Added merges the buffer into the list,
                ' where Merge appends, or updates a matching row when the tables share a primary
                ' key. Modified copies the buffer row over the list row at the list's current
                ' position.
                If l_state = DataRowState.Added Then
                    Me.tbl_MstRekanan.Merge(Me.tbl_MstRekanan_Temp)
                    Me.BindingContext(Me.tbl_MstRekanan).Position = Me.BindingContext(Me.tbl_MstRekanan).Count
                ElseIf l_state = DataRowState.Modified Then
                    ' The list row updated is whichever row the list's currency manager points at,
                    ' so that position must still be the opened record.
                    xcnt = Me.BindingContext(Me.tbl_MstRekanan).Position
                    clsUtil.UpdateDataRow(Me.tbl_MstRekanan, xcnt, Me.tbl_MstRekanan_Temp.Rows(0))
                End If

                saveResult = uiBase.FormSaveResult.SaveSuccess
                If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                saveResult = uiBase.FormSaveResult.SaveError
                MessageBox.Show("Data Cannot Be Saved" & vbNewLine & _
                    ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            saveResult = uiBase.FormSaveResult.Nochanges
            If True Then MessageBox.Show("All changes has been saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Raised on every path, with SaveSuccess, SaveError or Nochanges.
        RaiseEvent FormAfterSave(l_MstRekananId, saveResult)

        Me.Cursor = Cursors.Arrow
    End Function

    Private Function uiMstRekanan_Print() As Boolean

    End Function

    ''' <summary>
    ''' Deletes the list's current record after a Yes answer. With no current row no prompt appears,
    ''' yet both delete events still fire with a plain object as the id.
    ''' </summary>
    Private Function uiMstRekanan_Delete() As Boolean

        Dim l_MstRekananId As Object
        Dim MsgBtn As String = "" ' MessageBox Button
        l_MstRekananId = New Object
        Me.Cursor = Cursors.WaitCursor

        RaiseEvent FormBeforeDelete(l_MstRekananId)

        Me.Cursor = Cursors.WaitCursor
        If Not DgvMstRekanan.CurrentRow Is Nothing Then
            MsgBtn = MessageBox.Show("Are you sure want to delete data ?", mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MsgBtn = vbYes Then
                uiMstRekanan_DeleteRow(Me.DgvMstRekanan.CurrentRow.Index)

            End If
        End If

        RaiseEvent FormAfterDelete(l_MstRekananId)
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Deletes one record on the service, then removes it from the list and opens a neighbour. For
    ''' 5 rows: deleting index 0 opens index 1, which becomes index 0 after removal. Deleting index
    ''' 4 opens index 3. Deleting index 2 removes it first and then opens index 2, which now holds
    ''' the former index 3.
    ''' </summary>
    Private Function uiMstRekanan_DeleteRow(ByVal rowIndex As Integer) As Boolean

        ' The id comes from the grid cell named "rekanan_id", which relies on the column Name set
        ' in FormatDgvMstRekanan.
        Dim tmp_rekanan_id As String = Me.DgvMstRekanan.Rows(rowIndex).Cells("rekanan_id").Value
        Dim tmp_index As Integer

        Try
            Try
                wsDataset.uiMstRekanan_DeleteRow(tmp_rekanan_id)
                If Me.DgvMstRekanan.Rows.Count > 1 Then
                    If rowIndex = 0 Then
                        tmp_index = rowIndex + 1
                        uiMstRekanan_OpenRow(tmp_index)
                        ' DefaultView is the view the bound grid shows, so the grid's row index
                        ' points to the same DataRow there.
                        Me.tbl_MstRekanan.Rows.Remove(Me.tbl_MstRekanan.DefaultView(rowIndex).Row)
                    ElseIf rowIndex = Me.DgvMstRekanan.Rows.Count - 1 Then
                        tmp_index = rowIndex - 1
                        uiMstRekanan_OpenRow(tmp_index)
                        Me.tbl_MstRekanan.Rows.Remove(Me.tbl_MstRekanan.DefaultView(rowIndex).Row)
                    Else
                        Me.tbl_MstRekanan.Rows.Remove(Me.tbl_MstRekanan.DefaultView(rowIndex).Row)
                        uiMstRekanan_OpenRow(rowIndex)
                    End If
                Else
                    ' With one row left there is no neighbour to open. The detail buffer is
                    ' emptied and the row is removed.
                    tbl_MstRekanan_Temp.Clear()
                    Me.tbl_MstRekanan.Rows.Remove(Me.tbl_MstRekanan.DefaultView(rowIndex).Row)
                End If

            Catch ex As OleDb.OleDbException
                MessageBox.Show(ex.Message, "OLE DB Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Finally
        End Try

    End Function

#Region "uiMstRekanan.frmdf.open_row"

    ''' <summary>
    ''' Opens the record at a list index into the detail tab. The master, contacts and bank lines
    ''' load in that order. The first failure stops the rest and is shown once. The loading window
    ''' is hidden in Finally, and FormAfterOpenRow fires whether or not loading succeeded.
    ''' </summary>
    Private Function uiMstRekanan_OpenRow(ByVal rowIndex As Integer) As Boolean

        Dim rekanan_id As String = Me.DgvMstRekanan.Rows(rowIndex).Cells("rekanan_id").Value

        Me.Cursor = Cursors.WaitCursor
        ' Passed by reference, so a handler can change the id before the three loaders use it.
        RaiseEvent FormBeforeOpenRow(rekanan_id)

        Me.fLoadingIndicator.Show()
        Try
            uiMstRekanan_OpenRowMaster(rekanan_id)
            uiMstRekanan_OpenRowDetil(rekanan_id)
            uiMstRekanan_OpenRowBank(rekanan_id)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "MstRekanan: uiMstRekanan_OpenRow()", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.fLoadingIndicator.Hide()
        End Try

        RaiseEvent FormAfterOpenRow(rekanan_id)
        Me.Cursor = Cursors.Arrow

        Return True
    End Function

    ''' <summary>
    ''' Replaces the detail buffer with the service's "tbl_MstRekanan_Temp" table. The bindings are
    ''' stopped before the swap and rebuilt after it, so the controls follow the new object. A
    ''' failure is rethrown with a prefix for uiMstRekanan_OpenRow to show, and the controls are
    ''' then left unbound.
    ''' </summary>
    Private Function uiMstRekanan_OpenRowMaster(ByVal rekanan_id As String) As Boolean

        Dim ds As New DataSet
        Me.tbl_MstRekanan_Temp.Clear()
        Me.fLoadingIndicator.SetMessage("Loading Open Data Master")
        Me.fLoadingIndicator.Refresh()

        Try
            BindingStop()
            wsDataset.uiMstRekanan_OpenRowMaster(ds, _CHANNEL, rekanan_id)
            ' If the service's DataSet has no table by this name, the field becomes Nothing and
            ' BindingStart fails next.
            Me.tbl_MstRekanan_Temp = ds.Tables("tbl_MstRekanan_Temp")
            BindingStart()

        Catch ex As Exception

            Throw New Exception("MstRekanan: uiTrnMstRekanan_OpenRowMaster()" & _
                 vbNewLine & ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Loads the contact lines into a new table object and re-points the grid. The bindings are
    ''' rebuilt around the call even though the master buffer object is unchanged.
    ''' </summary>
    Private Function uiMstRekanan_OpenRowDetil(ByVal rekanan_id As String) As Boolean

        Dim ds As New DataSet
        Me.tbl_MstRekanancontact.Clear()
        Me.fLoadingIndicator.SetMessage("Loading Open Rekanan Contact")
        Me.fLoadingIndicator.Refresh()

        Try
            BindingStop()
            wsDataset.uiMstRekanan_OpenRowDetil(ds, _CHANNEL, rekanan_id)
            Me.tbl_MstRekanancontact = ds.Tables("tbl_MstRekanancontact")
            DgvMstRekanancontact.DataSource = tbl_MstRekanancontact
            BindingStart()

        Catch ex As Exception

            Throw New Exception("MstRekanan: uiMstRekanan_OpenRowDetil()" & _
                 vbNewLine & ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Loads the bank lines the same way as the contact lines: a new table object, a re-pointed
    ''' grid, and rebuilt bindings. Failures are rethrown with a prefix.
    ''' </summary>
    Private Function uiMstRekanan_OpenRowBank(ByVal rekanan_id As String) As Boolean

        Dim ds As New DataSet
        Me.tbl_MstRekananbank.Clear()
        Me.fLoadingIndicator.SetMessage("Loading Open Rekanan Bank")
        Me.fLoadingIndicator.Refresh()

        Try
            BindingStop()
            wsDataset.uiMstRekanan_OpenRowBank(ds, _CHANNEL, rekanan_id)
            Me.tbl_MstRekananbank = ds.Tables("tbl_MstRekananbank")
            DgvMstRekananbank.DataSource = tbl_MstRekananbank
            BindingStart()

        Catch ex As Exception

            Throw New Exception("MstRekanan: uiMstRekanan_OpenRowBank()" & _
                 vbNewLine & ex.Message)

        End Try

    End Function

#End Region

#Region "Moving Record"

    ''' <summary>
    ''' Moves to the first record. On the detail tab, unless the data is locked, the user is asked
    ''' about unsaved changes, and Cancel or a failed save stops the move. Column 1 of row 0 becomes
    ''' current, and RefreshPosition reloads the detail tab.
    ''' </summary>
    Private Function uiMstRekanan_First() As Boolean

        Dim bolCanContinue As Boolean 'protection for unsaved data
        Dim MsgConfirm As String

        MsgConfirm = "Data has been changed. " & vbNewLine & _
                     "Save data changes before move to first record ?"

        ' On the list tab nothing is being edited, so the move is always allowed.
        If Me.ftabMain.SelectedIndex = 1 Then
            If Me.DATA_ISLOCKED = True Then
                bolCanContinue = True
            Else
                bolCanContinue = uiMstRekanan_ConfirmSaveBeforeMove(MsgConfirm)
            End If
        Else
            bolCanContinue = True
        End If

        If bolCanContinue = True AndAlso Me.DgvMstRekanan.Rows.Count > 0 Then
            Me.DgvMstRekanan.CurrentCell = Me.DgvMstRekanan.Item(1, 0)
            uiMstRekanan_RefreshPosition()
        End If

    End Function
    Private Function uiMstRekanan_Prev() As Boolean

        Dim bolCanContinue As Boolean 'protection for unsaved data
        Dim MsgConfirm As String

        MsgConfirm = "Data has been changed. " & vbNewLine & _
                     "Save data changes before move to previous record ?"

        If Me.ftabMain.SelectedIndex = 1 Then
            If Me.DATA_ISLOCKED = True Then
                bolCanContinue = True
            Else
                bolCanContinue = uiMstRekanan_ConfirmSaveBeforeMove(MsgConfirm)
            End If
        Else
            bolCanContinue = True
        End If

        ' Needs a current cell. At row 0 the method does nothing, so there is no wrap-around.
        If bolCanContinue = True AndAlso Not Me.DgvMstRekanan.CurrentCell Is Nothing Then
            If Me.DgvMstRekanan.CurrentCell.RowIndex > 0 Then
                Me.DgvMstRekanan.CurrentCell = Me.DgvMstRekanan.Item(1, Me.DgvMstRekanan.CurrentCell.RowIndex - 1)
                uiMstRekanan_RefreshPosition()
            End If
        End If


    End Function
    Private Function uiMstRekanan_Next() As Boolean

        Dim bolCanContinue As Boolean 'protection for unsaved data
        Dim MsgConfirm As String

        MsgConfirm = "Data has been changed. " & vbNewLine & _
                     "Save data changes before move to next record ?"

        If Me.ftabMain.SelectedIndex = 1 Then
            If Me.DATA_ISLOCKED = True Then
                bolCanContinue = True
            Else
                bolCanContinue = uiMstRekanan_ConfirmSaveBeforeMove(MsgConfirm)
            End If
        Else
            bolCanContinue = True
        End If

        If bolCanContinue = True AndAlso Not Me.DgvMstRekanan.CurrentCell Is Nothing Then
            ' On the last row nothing happens. For 3 rows, index 2 is the last and index 2 < 2 is
            ' false.
            If Me.DgvMstRekanan.CurrentCell.RowIndex < Me.DgvMstRekanan.Rows.Count - 1 Then
                Me.DgvMstRekanan.CurrentCell = Me.DgvMstRekanan.Item(1, Me.DgvMstRekanan.CurrentCell.RowIndex + 1)
                uiMstRekanan_RefreshPosition()
            End If
        End If

    End Function
    Private Function uiMstRekanan_Last() As Boolean

        Dim bolCanContinue As Boolean 'protection for unsaved data
        Dim MsgConfirm As String

        MsgConfirm = "Data has been changed. " & vbNewLine & _
                     "Save data changes before move to next record ?"

        If Me.ftabMain.SelectedIndex = 1 Then
            If Me.DATA_ISLOCKED = True Then
                bolCanContinue = True
            Else
                bolCanContinue = uiMstRekanan_ConfirmSaveBeforeMove(MsgConfirm)
            End If
        Else
            bolCanContinue = True
        End If

        ' Row count minus one is the last index, for example 7 rows gives row 6.
        If bolCanContinue = True AndAlso Me.DgvMstRekanan.Rows.Count > 0 Then
            Me.DgvMstRekanan.CurrentCell = Me.DgvMstRekanan.Item(1, Me.DgvMstRekanan.Rows.Count - 1)
            uiMstRekanan_RefreshPosition()
        End If

    End Function

    ''' <summary>
    ''' Loads the detail tab only when it is visible. On the list tab, moving just changes the
    ''' highlighted row.
    ''' </summary>
    Private Function uiMstRekanan_RefreshPosition() As Boolean

        If Me.ftabMain.SelectedIndex = 1 Then
            uiMstRekanan_OpenRow(Me.DgvMstRekanan.CurrentRow.Index)
        End If

    End Function
    ''' <summary>
    ''' Decides whether a move may proceed: True when prompts are off, nothing changed, No was
    ''' chosen, or the save worked. False on Cancel, a failed save, or no current cell in the list.
    ''' Yes runs the same save steps as uiMstRekanan_Save inside an OleDb transaction on DSN. Here
    ''' the buffer is accepted in place, with no merge-back.
    ''' </summary>
    Private Function uiMstRekanan_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean

        If bolConfirmSaveBeforeMove = False Then Return True

        Dim MsgBtn As System.Windows.Forms.DialogResult
        ' The connection is created on every call but opened only when the user answers Yes.
        Dim objConn As New OleDb.OleDbConnection(DSN)
        Dim objTrans As OleDb.OleDbTransaction
        Dim tmp_DsMstRekanan As New DataSet 'temporary data set of model
        Dim bolSaved As Boolean 'variable to save boolean
        Dim iState As DataRowState
        Dim saveResult As uiBase.FormSaveResult

        Dim i As Integer = 0
        Dim tmp_MstRekananId As Object = New Object
        Dim bolResult As Boolean = False

        Dim ChangesTblMstRekanan As DataTable = Nothing
        Dim ChangesTblMstRekananbank As DataTable = Nothing
        Dim ChangesTblMstRekanancontact As DataTable = Nothing

        ' Without a current list cell, bolResult stays False and the move is refused.
        If Not Me.DgvMstRekanan.CurrentCell Is Nothing Then

            Me.BindingContext(Me.tbl_MstRekanan_Temp).EndCurrentEdit()
            ChangesTblMstRekanan = tbl_MstRekanan_Temp.GetChanges()

            DgvMstRekanancontact.EndEdit()
            Me.BindingContext(Me.tbl_MstRekanancontact).EndCurrentEdit()
            ChangesTblMstRekanancontact = tbl_MstRekanancontact.GetChanges()

            DgvMstRekananbank.EndEdit()
            Me.BindingContext(Me.tbl_MstRekananbank).EndCurrentEdit()
            ChangesTblMstRekananbank = tbl_MstRekananbank.GetChanges()

            If Not (ChangesTblMstRekanan Is Nothing) Or Not (ChangesTblMstRekanancontact Is Nothing) Or Not (ChangesTblMstRekananbank Is Nothing) Then

                MsgBtn = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case MsgBtn
                    Case System.Windows.Forms.DialogResult.Yes

                        ' The before-save event fires ahead of the transaction, as in
                        ' uiMstRekanan_Save.
                        RaiseEvent FormBeforeSave(tmp_MstRekananId)
                        objConn.Open()
                        objTrans = objConn.BeginTransaction()
                        Try
                            iState = tbl_MstRekanan_Temp.Rows(0).RowState
                            tmp_MstRekananId = tbl_MstRekanan_Temp.Rows(0).Item("rekanan_id")

                            If Not ChangesTblMstRekanan Is Nothing Then
                                tmp_DsMstRekanan.Tables.Add(ChangesTblMstRekanan)
                                tmp_DsMstRekanan.Tables(tmp_DsMstRekanan.Tables.Count - 1).TableName = "tbl_MstRekanan_Temp"
                            End If

                            If Not ChangesTblMstRekanancontact Is Nothing Then
                                For i = 0 To tbl_MstRekanancontact.Rows.Count - 1
                                    If tbl_MstRekanancontact.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstRekanancontact.Rows(i).Item("rekanan_id") = tmp_MstRekananId
                                    End If
                                Next
                                ChangesTblMstRekanancontact = tbl_MstRekanancontact.GetChanges()

                                tmp_DsMstRekanan.Tables.Add(ChangesTblMstRekanancontact)
                                tmp_DsMstRekanan.Tables(tmp_DsMstRekanan.Tables.Count - 1).TableName = "tbl_MstRekanancontact"
                            End If

                            If Not ChangesTblMstRekananbank Is Nothing Then
                                For i = 0 To tbl_MstRekananbank.Rows.Count - 1
                                    If tbl_MstRekananbank.Rows(i).RowState = DataRowState.Added Then
                                        tbl_MstRekananbank.Rows(i).Item("rekanan_id") = tmp_MstRekananId
                                    End If
                                Next
                                ChangesTblMstRekananbank = tbl_MstRekananbank.GetChanges()

                                tmp_DsMstRekanan.Tables.Add(ChangesTblMstRekananbank)
                                tmp_DsMstRekanan.Tables(tmp_DsMstRekanan.Tables.Count - 1).TableName = "tbl_MstRekananbank"
                            End If

                            bolSaved = wsDataset.uiMstRekanan_Save(tmp_MstRekananId, tmp_DsMstRekanan)

                            If bolSaved = False Then
                                Throw New Exception("Cannot Save Data")
                            End If
                            If Not ChangesTblMstRekanan Is Nothing Then tbl_MstRekanan_Temp.AcceptChanges()
                            If Not ChangesTblMstRekanancontact Is Nothing Then tbl_MstRekanancontact.AcceptChanges()
                            If Not ChangesTblMstRekananbank Is Nothing Then tbl_MstRekananbank.AcceptChanges()

                            Dim xcnt As Integer

                            If iState = DataRowState.Added Then
                                Me.tbl_MstRekanan.Merge(Me.tbl_MstRekanan_Temp)
                                Me.BindingContext(Me.tbl_MstRekanan).Position = Me.BindingContext(Me.tbl_MstRekanan).Count
                            ElseIf iState = DataRowState.Modified Then
                                xcnt = Me.BindingContext(Me.tbl_MstRekanan).Position
                                clsUtil.UpdateDataRow(Me.tbl_MstRekanan, xcnt, Me.tbl_MstRekanan_Temp.Rows(0))
                            End If

                            ' Commit happens only after the service reported success and the local
                            ' tables and list were updated. Any exception before it goes to
                            ' Rollback.
                            objTrans.Commit()
                            saveResult = uiBase.FormSaveResult.SaveSuccess
                            If True Then MessageBox.Show("Data Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            bolResult = True

                        Catch ex As Exception
                            objTrans.Rollback()
                            saveResult = uiBase.FormSaveResult.SaveError
                            MessageBox.Show(ex.Message & vbNewLine & _
                                    "Data Cannot Be Saved", mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            bolResult = False
                        End Try
                        ' Closed on both the success and error paths, before FormAfterSave is
                        ' raised.
                        objConn.Close()

                        RaiseEvent FormAfterSave(tmp_MstRekananId, saveResult)

                    Case System.Windows.Forms.DialogResult.No
                        bolResult = True

                    Case System.Windows.Forms.DialogResult.Cancel
                        bolResult = False

                End Select
            Else

                bolResult = True

            End If
        End If
        Return bolResult
    End Function
#End Region

    ''' <summary>
    ''' Returns True to stop btnSave_Click from saving. Checks belong inside the Try, so any
    ''' exception they throw is shown and counts as an error.
    ''' </summary>
    Private Function uiMstRekanan_FormError() As Boolean

        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End Try

        Return False

    End Function

#End Region

#End Region

#Region "Form Sub"

    ''' <summary>
    ''' Reapplies the form-mode rule after each opened row. Tab switching enables Save and Delete,
    ''' so VIEW mode must turn them off again here.
    ''' </summary>
    Private Sub uiMstRekanan_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow
        If _FORMMODE = "VIEW" Then
            Me.tbtnSave.Enabled = False
            Me.tbtnDel.Enabled = False
            Me.tbtnNew.Enabled = False
        Else
            Me.tbtnSave.Enabled = True
            Me.tbtnDel.Enabled = True
            Me.tbtnNew.Enabled = True
        End If
    End Sub

    Private Sub uiMstRekanan_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave

    End Sub

    ''' <summary>
    ''' Startup: reads host parameters, sets up the service connection, builds the layout and
    ''' bindings, fills the type combos, and starts with a blank record. Any exception is shown
    ''' once, and the loading window is hidden in Finally.
    ''' </summary>
    Private Sub uiMstRekanan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Parameters As New Collection
        Try

            ' Browser Is Nothing = False means the form is hosted. Only then are CHANNEL, the two
            ' channel flags and FORMMODE read from Parameter.
            If Browser Is Nothing = False Then

                Parameters = GetParameterCollection(Parameter)

                _CHANNEL = GetValueFromParameter(Parameters, "CHANNEL")
                _CHANNEL_CANBE_CHANGED = GetBolValueFromParameter(Parameters, "CHANNEL_CANBE_CHANGED")
                _CHANNEL_CANBE_BROWSED = GetBolValueFromParameter(Parameters, "CHANNEL_CANBE_BROWSED")
                _FORMMODE = GetValueFromParameter(Parameters, "FORMMODE")

            End If

            Me.wsDataset.Url = Me.ServiceUrl
            ' Any setting other than "noproxy" builds a proxy from proxyip and proxyport. A
            ' non-numeric port makes CInt throw, which the Catch below reports.
            If Not proxy = "noproxy" Then
                Me.proxyObject = New System.Net.WebProxy(proxyip, CInt(proxyport))
                proxyObject.BypassProxyOnLocal = True
                Me.wsDataset.Proxy = proxyObject
            End If

            Call Me.InitLayoutUI()

            Me.DgvMstRekanan.DataSource = Me.tbl_MstRekanan
            ' Clearing first means BindingStart never adds a second binding to a property that is
            ' already bound.
            Call BindingStop()
            Call BindingStart()

            ' And binds tighter than Or, so combos are filled when (hosted and named
            ' "MainControl") or (not hosted and ProductName is not "TransBrowser").
            If Browser Is Nothing = False And Me.Name = "MainControl" Or Browser Is Nothing = True And Not Application.ProductName = "TransBrowser" Then
                Me.fLoadingIndicator.SetMessage("Binding Combo....")
                Me.fLoadingIndicator.Refresh()

                ' The detail combo shows rekanantype_name and stores rekanantype_id, which matches
                ' the SelectedValue binding in BindingStart.
                Me.ComboFill(Me.obj_Rekanantype_id, "rekanantype_id", _
                          "rekanantype_name", Me.tbl_MstRekanantype, _
                          "ms_MstRekanantype_Select", "", "", "Loading Rekanan Type")

                Me.ComboFill(Me.cboSearchType, "rekanantype_id", "rekanantype_name", Me.tbl_MstRekanantype_Search, _
                     "ms_MstRekananType_Select", String.Empty, "", "Loading Rekanan Type")


            End If

            Call uiMstRekanan_NewData()
            ' These settings are overridden by the FORMMODE block below: ENTRY ends with Save and
            ' Delete enabled, VIEW with them disabled.
            Me.tbtnSave.Enabled = False
            Me.tbtnDel.Enabled = False
            Me.tbtnLoad.Enabled = True
            Me.tbtnQuery.Enabled = True

            Me.txtSearchCode.DataBindings.Clear()
            Me.txtSearchName.DataBindings.Clear()
            Me.cboSearchType.DataBindings.Clear()

            ' Ties each search box's Enabled to its tick box, so unticking greys out the text. The
            ' type combo has no such binding.
            Me.txtSearchCode.DataBindings.Add(New Binding("Enabled", Me.chkSearchCode, "Checked"))
            Me.txtSearchName.DataBindings.Add(New Binding("Enabled", Me.chkSearchName, "Checked"))

            If _FORMMODE = "VIEW" Then
                Me.tbtnSave.Enabled = False
                Me.tbtnDel.Enabled = False
                Me.tbtnNew.Enabled = False
            Else
                Me.tbtnSave.Enabled = True
                Me.tbtnDel.Enabled = True
                Me.tbtnNew.Enabled = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success too, because the combo fill may have shown the loading window.
            fLoadingIndicator.Hide()
        End Try

    End Sub

    ''' <summary>
    ''' Tab 0 (list) allows Load and Query. Tab 1 (detail) allows Save and Delete and loads the
    ''' highlighted record, or a blank one when the list has no current row. The active page is
    ''' white and the other grey.
    ''' </summary>
    Private Sub ftabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
        Select Case ftabMain.SelectedIndex
            Case 0
                tbtnSave.Enabled = False
                tbtnDel.Enabled = False
                tbtnLoad.Enabled = True
                tbtnQuery.Enabled = True

                ftabMain.TabPages(0).BackColor = Color.White
                ftabMain.TabPages(1).BackColor = Color.Gainsboro
            Case 1
                tbtnSave.Enabled = True
                tbtnDel.Enabled = True
                tbtnLoad.Enabled = False
                tbtnQuery.Enabled = False

                ftabMain.TabPages(0).BackColor = Color.Gainsboro
                ftabMain.TabPages(1).BackColor = Color.White
                If Not DgvMstRekanan.CurrentRow Is Nothing Then
                    uiMstRekanan_OpenRow(Me.DgvMstRekanan.CurrentRow.Index)
                Else
                    uiMstRekanan_NewData()
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>"Reset Criteria": clears the search boxes and their ticks.</summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Me.txtSearchCode.Clear()
        Me.txtSearchName.Clear()
        Me.cboSearchType.SelectedIndex = -1
        ' Unticking also disables the two search text boxes through the Enabled bindings set in
        ' Load. The panel itself stays open.
        Me.chkSearchCode.Checked = False
        Me.chkSearchName.Checked = False
        Me.chkSearchType.Checked = False
    End Sub

    ''' <summary>
    ''' Header and row-header clicks have index -1 and are ignored. Switching to tab 1 raises
    ''' SelectedIndexChanged, which opens the row. If tab 1 is already selected, the index does not
    ''' change and nothing is reloaded.
    ''' </summary>
    Private Sub DgvMstRekanan_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMstRekanan.CellDoubleClick

        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If

        If Not DgvMstRekanan.CurrentRow Is Nothing Then
            ftabMain.SelectedIndex = 1
        End If
    End Sub

#End Region
End Class
