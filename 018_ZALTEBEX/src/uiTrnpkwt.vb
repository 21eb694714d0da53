' Implements a master-detail data-entry screen: a paged list of header records on the first tab
' and, on the second tab, one header bound to edit controls with its detail lines in a grid, all
' read and written through the wsDataset service proxy. The list is filled by
' uiTrnpkwtdetail_Retrieve. Selecting the second tab opens the current list row through
' uiTrnpkwtdetail_OpenRow, which loads tbl_Trnpkwt_Temp and tbl_Trnpkwtdetail, or starts a blank
' record through uiTrnpkwtdetail_NewData. Record navigation first calls
' uiTrnpkwtdetail_ConfirmSaveBeforeMove, which compares the size snapshots taken at open or new
' time and may call uiTrnpkwtdetail_Save. A save sends the changed rows in one DataSet and then
' merges the header back into the list table.
Imports System
Imports System.Math
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.OleDb
Imports System.Threading
Partial Public Class uiTrnpkwt : Inherits uiBase

#Region "** Module Specific Constants"
  ''' <summary>
  ''' Caption used for every message box this form shows.
  ''' </summary>
  Private Const mUiName As String = "Master Transaction pkwt"
#End Region

#Region "** Class Specific eventhandlers"
  Private Const SHOW_SAVE_CONFIRMATION As Boolean = True
  ''' <summary>
  ''' Private events raised by the worker methods around new, open, save and delete. Each passes its
  ''' id ByRef, so a handler could replace it before the worker carries on. The handlers are further
  ''' down in this class.
  ''' </summary>
  Private Event FormBeforeOpenRow(ByRef id As Object)
  Private Event FormAfterOpenRow(ByRef id As Object)
  Private Event FormBeforeSave(ByRef id As Object)
  Private Event FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult)
  Private Event FormBeforeNew(ByRef result As Object)
  Private Event FormBeforeDelete(ByRef id As Object)
  Private Event FormAfterDelete(ByRef id As Object)
  Private Event FormAfterNew(ByRef result As Object)
#End Region

#Region "** Class Specific variable for query filtering"
  ''' <summary>
  ''' Mirrors the visibility of the search panel and is toggled together with it by btnQuery_Click.
  ''' </summary>
  Private FILTER_QUERY_MODE As Boolean
  ''' <summary>
  ''' When True, the four navigation methods move without asking to save pending changes.
  ''' </summary>
  Private DATA_ISLOCKED As Boolean
#End Region

#Region "** Class Specific error handler variables"
  Private objFormError As New ErrorProvider
#End Region

#Region "** Form Specific Properties"
  ''' <summary>
  ''' Size snapshots from clsUtil.GetDataTableSize, taken after a new or opened record is loaded.
  ''' uiTrnpkwtdetail_ConfirmSaveBeforeMove compares the current sizes with them to detect added or
  ''' removed rows.
  ''' </summary>
  Private tbl_Trnpkwt_Temp_Size As Long
  Private tbl_Trnpkwtdetail_Size As Long
  ''' <summary>
  ''' tbl_Trnpkwt holds the current page of the list grid. tbl_Trnpkwt_Temp holds the single header
  ''' being edited and is the source of the control bindings, so it is only cleared and merged and
  ''' never replaced. tbl_Trnpkwtdetail is replaced by a new table on new and on open, so the detail
  ''' grid's DataSource is reset each time.
  ''' </summary>
  Private tbl_Trnpkwt As DataTable = clsDataset.CreateTblPkwt
  Private tbl_Trnpkwt_Temp As DataTable = clsDataset.CreateTblPkwt
  Private tbl_Trnpkwtdetail As DataTable = clsDataset.CreateTblPkwtdetail
  Private tbl_Trnpkwtdetail_temp As DataTable = clsDataset.CreateTblPkwtdetail
  ''' <summary>
  ''' Lookup tables for combos; of these, only tbl_MstDept is filled, in the Load handler.
  ''' </summary>
  Private tbl_GroupSchema As New DataTable
  Private tbl_GroupSchemaDetil As New DataTable
  Private tbl_MstDept As New DataTable
  Private tbl_MstEmployee_company As New DataTable
  Private tbl_MstEmployee_office As New DataTable
  Private tbl_MstEmployee_unit As New DataTable
  Private tbl_MstEmployee_division As New DataTable
#End Region

#Region "** Class Specific working variables"
  Friend bolConfirmSaveBeforeMove As Boolean = True
  Friend bolCancelNewDialog As Boolean = True 'False bila dialog pilihan data mau ditampilkan
  Friend List_Criteria As String
  ''' <summary>
  ''' Service proxy for all reads, saves and deletes; its Url is set in the Load handler.
  ''' </summary>
  Friend wsDataset As New wspkwt.wspkwt
  Public WithEvents fLoadingIndicator As New frmLoading
  ''' <summary>
  ''' Rows per page. It is read from bnrow and the "page" setting, passed as the page size to
  ''' DataFillPage, and used as the divisor for the total page count.
  ''' </summary>
  Friend Page As Integer

#End Region

  Dim objThreadClass As clsThread_OpenRowpkwtdetail
  Dim objNewThread As Thread
  ''' <summary>
  ''' mdataset, finish and worker are written only by receiveThread.
  ''' </summary>
  Dim mdataset As DataSet
  Dim worker As Boolean = True
  Dim finish As Boolean = False
  Private _PROGID As String = ""
  Private _SESSIONID As String = ""
  ''' <summary>
  ''' Passed as the last argument of DataFillPage when a list page is fetched.
  ''' </summary>
  Private _CHANNEL As String = "BR"

Sub New()
  InitializeComponent()
End Sub

''' <summary>
''' Flips the search panel and keeps the toolbar check state and FILTER_QUERY_MODE in step with it.
''' </summary>
Public Overloads Overrides Function btnQuery_Click() As Boolean
  PnlDfSearch.Visible = Not PnlDfSearch.Visible
  If PnlDfSearch.Visible Then
    FILTER_QUERY_MODE = True
    tbtnQuery.CheckState = CheckState.Checked
  Else
    FILTER_QUERY_MODE = False
    tbtnQuery.CheckState = CheckState.Unchecked
  End If
  Return MyBase.btnQuery_Click()
End Function

''' <summary>
''' From the list tab it switches to the edit tab first. That raises ftabMain_SelectedIndexChanged,
''' which opens or creates a record before uiTrnpkwtdetail_NewData clears it. From the edit tab it
''' asks about unsaved changes, and Cancel leaves the record as it is.
''' </summary>
Public Overrides Function btnNew_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  Dim strMsg As String
  Dim ConfirmSaveBeforeMove As Boolean

  If ftabMain.SelectedIndex = 0 Then
    ftabMain.SelectedIndex = 1
  Else
    strMsg = "Data has been changed. " & vbNewLine & "Save data changes ?"
    ConfirmSaveBeforeMove = uiTrnpkwtdetail_ConfirmSaveBeforeMove(strMsg)
    If ConfirmSaveBeforeMove = False Then
      Me.Cursor = Cursors.Arrow
      Exit Function
    End If
  End If
  ' Re-enables the department combo, which Load_employee disables once detail lines have been
  ' added.
  uiTrnpkwtdetail_NewData()
  obj_pkwt_dept.Enabled = True
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnNew_Click()
End Function

''' <summary>
''' Shows the selected list rows in print preview.
''' </summary>
Public Overloads Overrides Function btnPrintPreview_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  uiTrnpkwt_preview(True)
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnPrintPreview_Click()
End Function

Public Overloads Overrides Function btnLoad_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  uiTrnpkwtdetail_Retrieve()
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnLoad_Click()
End Function

Public Overloads Overrides Function btnSave_Click() As Boolean
  ' A True from uiTrnpkwtdetail_FormError stops the save before anything is sent.
  If uiTrnpkwtdetail_FormError() Then Return True
  Me.Cursor = Cursors.WaitCursor
  uiTrnpkwtdetail_Save()
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnSave_Click()
End Function

Public Overloads Overrides Function btnPrint_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  ' Passes True here as well, so this button also opens the preview.
  uiTrnpkwt_preview(True)
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnPrint_Click()
End Function

Public Overloads Overrides Function btnDel_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  uiTrnpkwtdetail_Delete()
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnDel_Click()
End Function

Public Overloads Overrides Function btnRowAdd_Click() As Boolean

  Me.Cursor = Cursors.WaitCursor
  ' A department is required first because the employee selection dialog is seeded with the
  ' department chosen in obj_pkwt_dept.
  If obj_pkwt_dept.Text = "" Then
    MessageBox.Show("Department Must be enter !!", mUiName, _
          MessageBoxButtons.OK, MessageBoxIcon.Information)
  Else
    uiTrnOvertimedetail_RowDetilAdd()
  End If
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnFirst_Click()
End Function

Public Overloads Overrides Function btnRowDel_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  ' Removes the current detail-grid row; nothing is sent until the next save.
  uiTrnOvertimedetail_RowDetilDelete()
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnFirst_Click()
End Function

Public Overloads Overrides Function btnFirst_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  uiTrnpkwtdetail_First()
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnFirst_Click()
End Function

Public Overloads Overrides Function btnPrev_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  uiTrnpkwtdetail_Prev()
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnPrev_Click()
End Function

Public Overloads Overrides Function btnNext_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  uiTrnpkwtdetail_Next()
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnNext_Click()
End Function

Public Overloads Overrides Function btnLast_Click() As Boolean
  Me.Cursor = Cursors.WaitCursor
  uiTrnpkwtdetail_Last()
  Me.Cursor = Cursors.Arrow
  Return MyBase.btnLast_Click()
End Function

#Region "** Control Specific Command Handlers"
  ''' <summary>
  ''' Builds the print job from the list grid's selected rows. With no selection it only sets
  ''' WarningMessage. The function never assigns a return value, so it returns False.
  ''' </summary>
  Private Function uiTrnpkwt_preview(ByVal preview As Boolean) As Boolean
    Dim ObjPrint As New PrnMain
    Dim ObjRow As DataGridViewSelectedRowCollection = Nothing
    Dim i As Integer

    If DgvTrnpkwt.SelectedRows.Count <= 0 Then
      WarningMessage = "Belum ada data yang dipilih"
    Else
      ' Every pass assigns the whole SelectedRows collection, so ObjRow ends up as all the
      ' selected rows rather than a single row.
      For i = 0 To DgvTrnpkwt.SelectedRows.Count - 1
        ObjRow = DgvTrnpkwt.SelectedRows
      Next
      ObjPrint.Prepare(Me, ObjRow)
      If preview Then ObjPrint.PreviewDocuments() _
      Else ObjPrint.PrintDocuments()
    End If
  End Function

#End Region

#Region "** Class Specific Command Methods"
  ''' <summary>
  ''' Defines the read-only, full-row-select list grid columns. The department_id combo column gets
  ''' its lookup binding later, from CreateDataGridViewComboBinding in the Load handler.
  ''' </summary>
  Private Function FormatDgvTrnpkwt(ByRef objDgv As DataGridView) As Boolean

    With objDgv
      .Columns.Clear()
      .Columns.AddRange(New DataGridViewColumn() _
       {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwt_id", "ID", "pkwt_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwt_date", "Date", "pkwt_date", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwt_desc", "Desc", "pkwt_desc", 100), _
        CreateDataGridViewColumn(New DataGridViewComboBoxColumn, "department_id", "Department", "department_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwt_createdate", "createdate", "pkwt_createdate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwt_createby", "createby", "pkwt_createby", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwt_modifydate", "Modifydate", "pkwt_modifydate", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwt_modifyby", "Modifyby", "pkwt_modifyby", 100)})
      .AllowUserToAddRows = False
      .AllowUserToDeleteRows = False
      .AllowUserToResizeRows = False
      .AutoGenerateColumns = False
      .ReadOnly = True
      .SelectionMode = DataGridViewSelectionMode.FullRowSelect

      With .Columns("department_id")
        .ReadOnly = True
        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        .DefaultCellStyle.BackColor = Color.Gainsboro
      End With
    End With
  End Function

  ''' <summary>
  ''' Defines the editable detail grid. pkwt_id is hidden because the save fills it in. The line
  ''' number and NIK are read-only because the line is auto-numbered and the NIK comes from the
  ''' employee dialog. The two date columns use calendar editors shown as dd-MM-yyyy.
  ''' </summary>
  Private Function FormatDgvTrnpkwtdetail(ByRef objDgv As DataGridView) As Boolean

    With objDgv
      .Columns.Clear()
      .Columns.AddRange(New DataGridViewColumn() _
       {CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwt_id", "ID", "pkwt_id", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwtdetail_line", "Line", "pkwtdetail_line", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "employee_personalid", "NIK", "employee_personalid", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwtdetail_Name", "Name", "pkwtdetail_Name", 100), _
        CreateDataGridViewColumn(New DataGridViewCalendarColumn, "pkwtdetail_in", "Start Date", "pkwtdetail_in", 100), _
        CreateDataGridViewColumn(New DataGridViewCalendarColumn, "pkwtdetail_out", "Start End", "pkwtdetail_out", 100), _
        CreateDataGridViewColumn(New DataGridViewTextBoxColumn, "pkwtdetail_descr", "Descr", "pkwtdetail_descr", 100)})
      .AllowUserToAddRows = False
      .AllowUserToDeleteRows = False
      .Columns("pkwt_id").Visible = False

      With .Columns("pkwtdetail_line")
        .ReadOnly = True
        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        .DefaultCellStyle.BackColor = Color.Gainsboro
      End With
      With .Columns("employee_personalid")
        .ReadOnly = True
        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        .DefaultCellStyle.BackColor = Color.Gainsboro
      End With
      With .Columns("employee_personalid")
        .ReadOnly = True
        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        .DefaultCellStyle.BackColor = Color.Gainsboro
      End With
      With .Columns("pkwtdetail_in")
        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        .DefaultCellStyle.Format = "dd-MM-yyyy"
      End With
      With .Columns("pkwtdetail_out")
        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        .DefaultCellStyle.Format = "dd-MM-yyyy"
      End With
    End With
  End Function
  Private Function InitLayoutUI() As Boolean
    ' Each += adds one distinct AnchorStyles flag, so the tab controls end up anchored on all four
    ' sides and stretch with the form.
    ftabMain.Anchor = AnchorStyles.Bottom
    ftabMain.Anchor += AnchorStyles.Top
    ftabMain.Anchor += AnchorStyles.Right
    ftabMain.Anchor += AnchorStyles.Left

    ftabDataDetil.Anchor = AnchorStyles.Bottom
    ftabDataDetil.Anchor += AnchorStyles.Top
    ftabDataDetil.Anchor += AnchorStyles.Right
    ftabDataDetil.Anchor += AnchorStyles.Left
    DgvTrnPkwtdetail.Anchor += AnchorStyles.Bottom
    DgvTrnPkwtdetail.Anchor += AnchorStyles.Top
    DgvTrnPkwtdetail.Anchor += AnchorStyles.Right
    DgvTrnPkwtdetail.Anchor += AnchorStyles.Left
    ftabMain.TabPages(1).BackColor = Color.Gainsboro
    PnlDfSearch.Dock = DockStyle.Top
    PnlDfSearch.Visible = False
    PnlDfMain.Dock = DockStyle.Fill
    DgvTrnpkwt.Dock = DockStyle.Fill
    DgvTrnPkwtdetail.Dock = DockStyle.Fill
    ' The grids are formatted after docking so that their columns are built once the layout is
    ' set.
    FormatDgvTrnpkwt(DgvTrnpkwt)
    FormatDgvTrnpkwtdetail(DgvTrnPkwtdetail)
    tbtnRowAdd.Visible = True
    tbtnRowDel.Visible = True
    ToolStripSeparator4.Visible = True
  End Function

  ''' <summary>
  ''' Clears the existing bindings so BindingStart can add them again. WinForms throws when a second
  ''' binding is added for the same control property.
  ''' </summary>
  Private Function BindingStop() As Boolean

      obj_pkwt_id.DataBindings.Clear()
      obj_pkwt_date.DataBindings.Clear()
      obj_pkwt_descr.DataBindings.Clear()
      obj_pkwt_dept.DataBindings.Clear()
      obj_pkwt_createdate.DataBindings.Clear()
      obj_pkwt_modifyby.DataBindings.Clear()
      obj_pkwt_modifydate.DataBindings.Clear()
      obj_pkwt_createby.DataBindings.Clear()

    Return True
  End Function

  ''' <summary>
  ''' Binds the header controls to tbl_Trnpkwt_Temp. The bindings stay valid because that table
  ''' object is never replaced. The department combo binds SelectedValue, so choosing an item writes
  ''' department_id.
  ''' </summary>
  Private Function BindingStart() As Boolean

    obj_pkwt_id.DataBindings.Add(New Binding("Text", tbl_Trnpkwt_Temp, "pkwt_id"))
    obj_pkwt_date.DataBindings.Add(New Binding("Text", tbl_Trnpkwt_Temp, "pkwt_date"))
    obj_pkwt_descr.DataBindings.Add(New Binding("Text", tbl_Trnpkwt_Temp, "pkwt_desc"))
    obj_pkwt_dept.DataBindings.Add(New Binding("SelectedValue", tbl_Trnpkwt_Temp, "department_id"))
    obj_pkwt_createdate.DataBindings.Add(New Binding("Text", tbl_Trnpkwt_Temp, "pkwt_createdate"))
    obj_pkwt_modifyby.DataBindings.Add(New Binding("Text", tbl_Trnpkwt_Temp, "pkwt_modifyby"))
    obj_pkwt_modifydate.DataBindings.Add(New Binding("Text", tbl_Trnpkwt_Temp, "pkwt_modifydate"))
    obj_pkwt_createby.DataBindings.Add(New Binding("Text", tbl_Trnpkwt_Temp, "pkwt_createby"))

    Return True
  End Function

  ''' <summary>
  ''' Starts a blank record: it clears the header, builds a fresh detail table, and adds one empty
  ''' header row through the binding manager so the bound controls show it.
  ''' </summary>
  Private Function uiTrnpkwtdetail_NewData() As Boolean
    Dim id As New Object
    RaiseEvent FormBeforeNew(id)

    tbl_Trnpkwt_Temp.Clear()
    tbl_Trnpkwtdetail.Clear()
    tbl_Trnpkwtdetail.Clear()

    ' A new table object means the detail grid still points at the old one until its DataSource is
    ' reset below.
    tbl_Trnpkwtdetail = clsDataset.CreateTblPkwtdetail
    ' pkwt_id defaults to 0 until the save copies the header id in. Line numbers auto-increment
    ' from seed 10 in steps of 10, so the first three added lines get 10, 20 and 30.
    tbl_Trnpkwtdetail.Columns("pkwt_id").DefaultValue = 0
    tbl_Trnpkwtdetail.Columns("pkwtdetail_line").DefaultValue = DBNull.Value
    tbl_Trnpkwtdetail.Columns("pkwtdetail_line").AutoIncrement = True
    tbl_Trnpkwtdetail.Columns("pkwtdetail_line").AutoIncrementSeed = 10
    tbl_Trnpkwtdetail.Columns("pkwtdetail_line").AutoIncrementStep = 10
    DgvTrnPkwtdetail.DataSource = tbl_Trnpkwtdetail

    BindingContext(tbl_Trnpkwt_Temp).EndCurrentEdit()

    Try
      ' AddNew followed by EndCurrentEdit leaves one header row in the Added state and bound to
      ' the controls.
      BindingContext(tbl_Trnpkwt_Temp).AddNew()

      BindingContext(tbl_Trnpkwt_Temp).EndCurrentEdit()
      BindingContext(tbl_Trnpkwtdetail).EndCurrentEdit()

      ' The snapshots are taken after the blank row exists. The untouched new record therefore
      ' matches them, and moving away from it does not prompt.
      tbl_Trnpkwt_Temp_Size = clsUtil.GetDataTableSize(tbl_Trnpkwt_Temp)
      tbl_Trnpkwtdetail_Size = clsUtil.GetDataTableSize(tbl_Trnpkwtdetail)
    Catch ex As Exception
      ' Only the exception's Source is shown, not its message.
      MessageBox.Show(ex.Source)
    End Try

    RaiseEvent FormAfterNew(id)
  End Function

  ''' <summary>
  ''' Builds a filter from the search panel and loads one page of headers into the list grid, along
  ''' with the total page count. The page number comes from bnpage and the page size from bnrow.
  ''' </summary>
  Public Function uiTrnpkwtdetail_Retrieve() As Boolean
    Dim criteria As String = ""
    Dim ALLRow As Integer = 0
    Dim stringSpl As String = ""
    Dim strid As String
    Dim tmp_criteria As String = ""
    Dim objtemp As New TextBox

    strid = cboCategories.SelectedItem

    criteria = tmp_criteria

    tbl_Trnpkwt.Clear()

    Try
      ' bnrow's text is converted to Integer, so a non-numeric value throws and is reported by the
      ' Catch below. The <= 0 check keeps the page-count division further down from dividing by
      ' zero.
      Page = bnrow.Text
      If Page <= 0 Then Exit Function

      ' The filter starts from List_Criteria. Each checked option appends one clause wrapped in
      ' parentheses, joined with AND.
      tmp_criteria = List_Criteria
      If chkCategories.Checked Then
        'Prepare value (check if user enter more than one value using ";")
        If strid = "ID" Then
          ' clsUtil.RefParser builds the clause for the column from the search box's text.
          stringSpl = clsUtil.RefParser("pkwt_id", txtSearch)
          If tmp_criteria = "" Then
            tmp_criteria = " (" + stringSpl + ") "
          Else
            tmp_criteria = tmp_criteria + " AND " + " (" + stringSpl + ") "
          End If
        End If

        If strid = "NIK" Then
          stringSpl = clsUtil.RefParser("employee_personalid", txtSearch)
          If tmp_criteria = "" Then
            tmp_criteria = " (" + stringSpl + ") "
          Else
            tmp_criteria = tmp_criteria + " AND " + " (" + stringSpl + ") "
          End If
        End If

      End If

      'Dept ID
      If chkDepartment.Checked Then
        ' RefParser takes a TextBox, so the selected department id is placed in a scratch TextBox
        ' before it is parsed.
        If cboDepartment.SelectedValue = "0" Then
          objtemp.Text = "0"
        Else
          objtemp.Text = cboDepartment.SelectedValue
        End If
        stringSpl = clsUtil.RefParser("department_id", objtemp)
        If tmp_criteria = "" Then
          tmp_criteria = " (" + stringSpl + ") "
        Else
          tmp_criteria = tmp_criteria + " AND " + " (" + stringSpl + ") "
        End If
      End If

      ' The fixed prefix goes in front of the collected clauses, joined by AND, and the combined
      ' text goes to the service as the criteria.
      criteria = "tipe_mail=3" + IIf(tmp_criteria = "", "", " AND ") + tmp_criteria

      ' Fetches page bnpage.Text at Page rows per page, using the stored procedure name, the
      ' criteria and the channel.
      DataFillPage(tbl_Trnpkwt, "pkwt_SelectWS", criteria, bnpage.Text, Page, _CHANNEL)

      If tbl_Trnpkwt.Rows.Count > 0 Then
        ' The "rows" column of the first returned row carries the total match count across all
        ' pages; with no rows it stays 0.
        ALLRow = tbl_Trnpkwt.Rows(0).Item("rows")
      End If

      DgvTrnpkwt.DataSource = tbl_Trnpkwt
      ' Rounds the page count up. For example, 45 rows at 20 per page gives 45 Mod 20 = 5, so
      ' Floor(2.25) + 1 = 3 pages, while 40 rows gives exactly 2. IIf evaluates both branches,
      ' which is safe here because Page > 0.
      bntotalPages.Text = IIf((ALLRow Mod Page > 0), Math.Floor(ALLRow / Page) + 1, ALLRow / Page)
      FormatToolbarList()

    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Function

  ''' <summary>
  ''' Sends the header and detail changes in one DataSet to the service. On success it accepts the
  ''' changes locally and reflects the header in the list. It returns True only on a successful
  ''' save, which is what uiTrnpkwtdetail_ConfirmSaveBeforeMove relies on.
  ''' </summary>
  Private Function uiTrnpkwtdetail_Save() As Boolean
    Dim id As New Object
    Dim RowIndex As Integer = 0
    Dim ds As New DataSet
    Dim RowState As DataRowState
    Me.Cursor = Cursors.WaitCursor
    RaiseEvent FormBeforeSave(id)

    ' commit current editing data on bs to the tbl_Trnpkwt_Temp
    BindingContext(tbl_Trnpkwt_Temp).EndCurrentEdit()
    Dim udtTblTrnpkwt As DataTable = tbl_Trnpkwt_Temp.GetChanges
    ' EndEdit pushes a cell that is still being edited into the table; without it the last typed
    ' value would be missing from GetChanges.
    DgvTrnPkwtdetail.EndEdit()
    BindingContext(tbl_Trnpkwtdetail).EndCurrentEdit()
    Dim udtTbltrnpkwtdetail As DataTable = tbl_Trnpkwtdetail.GetChanges

    Dim result As FormSaveResult
    If (Not udtTblTrnpkwt Is Nothing) Or (Not udtTbltrnpkwtdetail Is Nothing) Then
      Try

        ' The header table is expected to hold exactly one row. Its state decides how the list is
        ' updated after the save.
        RowState = tbl_Trnpkwt_Temp.Rows(0).RowState
        id = tbl_Trnpkwt_Temp.Rows(0).Item("pkwt_id")

        If (Not udtTblTrnpkwt Is Nothing) Then
          ds.Tables.Add(udtTblTrnpkwt)
          ds.Tables(ds.Tables.Count - 1).TableName = "tbl_Trnpkwt_Temp"
        End If

        If (Not udtTbltrnpkwtdetail Is Nothing) Then
          ' New detail rows take the header's id. GetChanges is called again afterwards because
          ' the earlier copy was taken before these ids were set.
          For RowIndex = 0 To tbl_Trnpkwtdetail.Rows.Count - 1
            If tbl_Trnpkwtdetail.Rows(RowIndex).RowState = DataRowState.Added Then
              tbl_Trnpkwtdetail.Rows(RowIndex).Item("pkwt_id") = id
            End If
          Next RowIndex
          udtTbltrnpkwtdetail = tbl_Trnpkwtdetail.GetChanges
          ds.Tables.Add(udtTbltrnpkwtdetail)
          ds.Tables(ds.Tables.Count - 1).TableName = "tbl_Trnpkwt_detail"
        End If

        Dim Retval As Boolean

        ' On failure, an exception is thrown so the shared Catch reports it and the result becomes
        ' SaveError.
        Retval = wsDataset.uiTrnpkwt_Save(ds, id, UserName)

        If Not Retval Then
          Throw New Exception("Cannot Save Data")
        Else
          ' Merge the results with the existing data in tbl_Trnpkwt_Temp
          If Not (udtTblTrnpkwt Is Nothing) Then
            ' The header is read back from ds after the service call and merged in place of the
            ' local row. AcceptChanges then marks it unchanged, and because the same table object
            ' is kept, the control bindings stay attached.
            tbl_Trnpkwt_Temp.Clear()
            tbl_Trnpkwt_Temp.Merge(ds.Tables("tbl_Trnpkwt_Temp"))
            tbl_Trnpkwt_Temp.AcceptChanges()
          End If
          tbl_Trnpkwtdetail.AcceptChanges()


          If RowState = DataRowState.Added Then
            ' A new header is appended to the list table. Setting Position to Count is clamped by
            ' the binding manager to the last row.
            tbl_Trnpkwt.Merge(tbl_Trnpkwt_Temp)
            BindingContext(tbl_Trnpkwt).Position = BindingContext(tbl_Trnpkwt).Count

          ElseIf RowState = DataRowState.Modified Then
            Dim rowposition As Integer
            rowposition = BindingContext(tbl_Trnpkwt).Position
            ' An edited header replaces the list row at the current binding position: that row is
            ' removed and the saved header is merged in.
            tbl_Trnpkwt.Rows.Remove(tbl_Trnpkwt.DefaultView(rowposition).Row)
            tbl_Trnpkwt.Merge(tbl_Trnpkwt_Temp)

            BindingContext(tbl_Trnpkwt).Position = BindingContext(tbl_Trnpkwt).Count
          End If
          result = FormSaveResult.SaveSuccess
          If result = FormSaveResult.SaveSuccess Then
            MessageBox.Show("Data Saved", mUiName, _
                 MessageBoxButtons.OK, MessageBoxIcon.Information)
          End If
        End If
      Catch ex As Exception
        result = FormSaveResult.SaveError
        MessageBox.Show("Data Cannot Be Saved" & ControlChars.NewLine & ex.Message, mUiName, MessageBoxButtons.OK, MessageBoxIcon.Stop)
      Finally
      End Try
    Else
      result = FormSaveResult.Nochanges
      If result = FormSaveResult.Nochanges Then
        MessageBox.Show("All changes has been saved", mUiName, _
        MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If
    End If
    RaiseEvent FormAfterSave(id, result)
    Me.Cursor = Cursors.Arrow
    Return result = FormSaveResult.SaveSuccess
  End Function

  Private Function uiTrnpkwtdetail_Print() As Boolean

  End Function

  ''' <summary>
  ''' Deletes the current list row after a Yes/No confirmation. The before and after delete events
  ''' are raised whether or not anything is deleted.
  ''' </summary>
  Private Function uiTrnpkwtdetail_Delete() As Boolean
    Dim ErrMsg As String = ""
    Dim id As New Object
    Me.Cursor = Cursors.WaitCursor
    RaiseEvent FormBeforeDelete(id)
    Me.Cursor = Cursors.WaitCursor

    If Not DgvTrnpkwt.CurrentRow Is Nothing Then

      ErrMsg = MessageBox.Show("Are you sure want to delete data ?", _
                    mUiName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      If ErrMsg = DialogResult.Yes Then
        uiTrnpkwtdetail_DeleteRow(DgvTrnpkwt.CurrentRow.Index)
      End If
    End If
    RaiseEvent FormAfterDelete(id)
    Me.Cursor = Cursors.Arrow
  End Function

  ''' <summary>
  ''' Deletes the header through the service and then removes its list row, opening a neighbouring
  ''' record so the edit tab is not left on the deleted one.
  ''' </summary>
  Private Function uiTrnpkwtdetail_DeleteRow(ByVal rowIndex As Integer) As Boolean
    Dim dbConn As New OleDbConnection(DSN)
    Dim dbComm As OleDbCommand
    Dim TotalRows As Integer
    Dim id As String = DgvTrnpkwt.Rows(rowIndex).Cells("pkwt_id").Value

    Try
      wsDataset.uiTrnpkwtdetail_DeleteRow(id)
      If DgvTrnpkwt.Rows.Count > 1 Then
        ' For the first row, row 1 is opened while the indexes still hold, and then row 0 is
        ' removed. For the last row, the row above it is opened first. For a middle row, the row
        ' is removed first, so the same index now holds the row that followed; for example,
        ' deleting index 2 of 5 opens the former index 3.
        If rowIndex = 0 Then
          TotalRows = rowIndex + 1
          uiTrnpkwtdetail_OpenRow(TotalRows)
          tbl_Trnpkwt.Rows.Remove(tbl_Trnpkwt.DefaultView(rowIndex).Row)
        ElseIf rowIndex = DgvTrnpkwt.Rows.Count - 1 Then
          TotalRows = rowIndex - 1
          uiTrnpkwtdetail_OpenRow(TotalRows)
          tbl_Trnpkwt.Rows.Remove(tbl_Trnpkwt.DefaultView(rowIndex).Row)
        Else
          tbl_Trnpkwt.Rows.Remove(tbl_Trnpkwt.DefaultView(rowIndex).Row)
          uiTrnpkwtdetail_OpenRow(rowIndex)
        End If
      Else
        ' When this is the only row, no neighbour exists, so the edit header is cleared instead.
        tbl_Trnpkwt_Temp.Clear()
        tbl_Trnpkwt.Rows.Remove(tbl_Trnpkwt.DefaultView(rowIndex).Row)
      End If
    Catch ex As OleDbException
      MessageBox.Show(ex.Message, "OLE DB Error", _
          MessageBoxButtons.OK, MessageBoxIcon.Stop)
    Catch ex As Exception
      MessageBox.Show(ex.Message)
    Finally
    End Try
  End Function

  ''' <summary>
  ''' Loads the header and then the detail for the list row at rowIndex. Errors are shown in a
  ''' message box, the after-open event is still raised, and the function returns True in every
  ''' case.
  ''' </summary>
  Private Function uiTrnpkwtdetail_OpenRow(ByVal rowIndex As Integer) As Boolean
    Dim dbConn As New OleDbConnection(DSN)
    Dim id As String = DgvTrnpkwt.Rows(rowIndex).Cells("pkwt_id").Value

    Me.Cursor = Cursors.WaitCursor

    RaiseEvent FormBeforeOpenRow(id)

    Try
      uiTrnPkwtdetail_OpenRowMaster(id, dbConn)
      uiTrnPkwtdetail_OpenRowDetil(id, dbConn)
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Master Transaction pkwt: uiTrnpkwtdetail_OpenRow()", _
         MessageBoxButtons.OK, MessageBoxIcon.Stop)
    Finally
    End Try
    RaiseEvent FormAfterOpenRow(id)
    Me.Cursor = Cursors.Arrow

    Return True
  End Function

  ''' <summary>
  ''' Loads the header through the service. Clear, Merge and AcceptChanges keep the same bound table
  ''' object and mark the loaded values as unchanged. The size snapshots are then reset for the next
  ''' unsaved-changes check.
  ''' </summary>
  Private Function uiTrnPkwtdetail_OpenRowMaster(pkwt_id As String, dbConn As OleDbConnection) As Boolean
    Dim myDs As New DataSet
    wsDataset.uiTrnpkwt_OpenRowHeader(myDs, pkwt_id, UserName, UserNameweb, UserPassword)
    tbl_Trnpkwt_Temp.Clear()
    tbl_Trnpkwt_Temp.Merge(myDs.Tables("tbl_Trnpkwt_Temp"))
    tbl_Trnpkwt_Temp.AcceptChanges()
    tbl_Trnpkwt_Temp_Size = clsUtil.GetDataTableSize(tbl_Trnpkwt_Temp)
    tbl_Trnpkwtdetail_Size = clsUtil.GetDataTableSize(tbl_Trnpkwtdetail)
    Return True
  End Function

  ''' <summary>
  ''' Unlike the header, the detail table is replaced by the one the service returned, so the grid's
  ''' DataSource is reassigned. Failures are rethrown with context for uiTrnpkwtdetail_OpenRow to
  ''' show.
  ''' </summary>
  Private Function uiTrnPkwtdetail_OpenRowDetil(pkwt_id As String, dbConn As OleDbConnection) As Boolean
    Dim myDs As New DataSet
    fLoadingIndicator.SetMessage("Loading Open Data Master")
    fLoadingIndicator.Refresh()
    tbl_Trnpkwtdetail.Clear()
    Try
      wsDataset.uiTrnpkwtdetail_OpenRowdetail(myDs, "", pkwt_id)
      tbl_Trnpkwtdetail = myDs.Tables("tbl_Trnpkwtdetail")
      DgvTrnPkwtdetail.DataSource = tbl_Trnpkwtdetail
    Catch ex As Exception
      Throw New Exception("Master Transaction pkwt: uiTrnOvertimedetail_OpenRowDetil()" & ControlChars.NewLine & ex.Message)
    End Try
  End Function

  Private Function uiTrnOvertimedetail_OpenRowapproval(overtime_id As String, dbConn As OleDbConnection) As Boolean
  End Function

  Private Function uiTrnOvertimedetail_RowDetilAdd() As Boolean

    Load_employee()
  End Function

  ''' <summary>
  ''' Acts only while the detail tab page is selected. SelectedCells(0) throws when no cell is
  ''' selected, and the Catch turns that into a silent exit.
  ''' </summary>
  Private Function uiTrnOvertimedetail_RowDetilDelete() As Boolean
    Dim tabIndex As String
    tabIndex = ftabDataDetil.SelectedTab.Name

    If tabIndex = "ftabDataDetil_Detil" Then
      Try
        If DgvTrnPkwtdetail.SelectedCells(0) Is Nothing Then
        End If
      Catch ex As Exception
        Exit Function
      End Try

      If Not DgvTrnPkwtdetail.CurrentRow Is Nothing Then
        If Not DgvTrnPkwtdetail.CurrentRow.IsNewRow Then
          ' Removing a row from the bound grid deletes the underlying DataRow. An added row
          ' disappears entirely, while a loaded row is marked Deleted, so the next save's
          ' GetChanges includes the deletion.
          DgvTrnPkwtdetail.Rows.Remove(DgvTrnPkwtdetail.CurrentRow)
        End If
      End If
    End If
  End Function

  ''' <summary>
  ''' Each navigation method does nothing on an empty list. On the edit tab it asks to save unless
  ''' DATA_ISLOCKED is set, and on the list tab it moves freely. It then moves the list grid's
  ''' current cell and reloads through uiTrnpkwtdetail_RefreshPosition.
  ''' </summary>
  Private Function uiTrnpkwtdetail_First() As Boolean
    Dim strMesg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to first record ?"
    Dim IntSelectedTab As Integer
    Dim ConfirmSaveBeforeMove As Boolean

    IntSelectedTab = ftabMain.SelectedIndex
    If DgvTrnpkwt.Rows.Count <= 0 Then Exit Function

    If IntSelectedTab = 1 Then
      If DATA_ISLOCKED Then
        ConfirmSaveBeforeMove = True
      Else
        ConfirmSaveBeforeMove = uiTrnpkwtdetail_ConfirmSaveBeforeMove(strMesg)
      End If
    Else
      ConfirmSaveBeforeMove = True
    End If

    If ConfirmSaveBeforeMove Then
      ' Setting CurrentCell to column 1 of row 0 moves the list grid's current row to the first
      ' record.
      DgvTrnpkwt.CurrentCell = DgvTrnpkwt(1, 0)
      uiTrnpkwtdetail_RefreshPosition()
    End If
  End Function

  Private Function uiTrnpkwtdetail_Prev() As Boolean
    Dim strMesg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to previous record ?"
    Dim IntSelectedTab As Integer
    Dim ConfirmSaveBeforeMove As Boolean

    IntSelectedTab = ftabMain.SelectedIndex
    If DgvTrnpkwt.Rows.Count <= 0 Then Exit Function

    If IntSelectedTab = 1 Then
      If DATA_ISLOCKED Then
        ConfirmSaveBeforeMove = True
      Else
        ConfirmSaveBeforeMove = uiTrnpkwtdetail_ConfirmSaveBeforeMove(strMesg)
      End If
    Else
      ConfirmSaveBeforeMove = True
    End If

    If ConfirmSaveBeforeMove Then
      ' Already on row 0, the selection stays put and nothing is reloaded.
      If DgvTrnpkwt.CurrentCell.RowIndex > 0 Then
        DgvTrnpkwt.CurrentCell = DgvTrnpkwt(1, DgvTrnpkwt.CurrentCell.RowIndex - 1)
        uiTrnpkwtdetail_RefreshPosition()
      End If
    End If

  End Function

  Private Function uiTrnpkwtdetail_Next() As Boolean
    Dim strMesg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
    Dim IntSelectedTab As Integer
    Dim ConfirmSaveBeforeMove As Boolean

    IntSelectedTab = ftabMain.SelectedIndex
    If DgvTrnpkwt.Rows.Count <= 0 Then Exit Function

    If IntSelectedTab = 1 Then
      If DATA_ISLOCKED Then
        ConfirmSaveBeforeMove = True
      Else
        ConfirmSaveBeforeMove = uiTrnpkwtdetail_ConfirmSaveBeforeMove(strMesg)
      End If
    Else
      ConfirmSaveBeforeMove = True
    End If

    If ConfirmSaveBeforeMove Then
      ' Already on the last row, the selection stays put and nothing is reloaded.
      If DgvTrnpkwt.CurrentCell.RowIndex < DgvTrnpkwt.Rows.Count - 1 Then
        DgvTrnpkwt.CurrentCell = DgvTrnpkwt(1, DgvTrnpkwt.CurrentCell.RowIndex + 1)
        uiTrnpkwtdetail_RefreshPosition()
      End If
    End If
  End Function

  Private Function uiTrnpkwtdetail_Last() As Boolean
    Dim strMesg As String = "Data has been changed. " & vbNewLine & "Save data changes before move to next record ?"
    Dim IntSelectedTab As Integer
    Dim ConfirmSaveBeforeMove As Boolean

    IntSelectedTab = ftabMain.SelectedIndex
    If DgvTrnpkwt.Rows.Count <= 0 Then Exit Function

    If IntSelectedTab = 1 Then
      If DATA_ISLOCKED Then
        ConfirmSaveBeforeMove = True
      Else
        ConfirmSaveBeforeMove = uiTrnpkwtdetail_ConfirmSaveBeforeMove(strMesg)
      End If
    Else
      ConfirmSaveBeforeMove = True
    End If

    If ConfirmSaveBeforeMove Then
      DgvTrnpkwt.CurrentCell = DgvTrnpkwt(1, DgvTrnpkwt.Rows.Count - 1)
      uiTrnpkwtdetail_RefreshPosition()
    End If
  End Function

  ''' <summary>
  ''' The record is reloaded only while the edit tab is showing; on the list tab, moving the
  ''' selection is enough.
  ''' </summary>
  Private Function uiTrnpkwtdetail_RefreshPosition() As Boolean
    Dim intSelectedTab As Integer

    intSelectedTab = ftabMain.SelectedIndex
    If intSelectedTab = 1 Then
      uiTrnpkwtdetail_OpenRow(DgvTrnpkwt.CurrentRow.Index)
    End If
  End Function

  Private Function uiTrnpkwtdetail_ConfirmSaveBeforeMove(ByVal Message As String) As Boolean
    ' Function will return true if save data before moved is success
    Dim dbConn As New OleDbConnection(DSN), dbTrans As OleDbTransaction
    Dim myresult As DialogResult
    Dim result As FormSaveResult
    Dim RowIndex As Integer = 0
    Dim RowState As DataRowState
    Dim id As New Object
    Dim retvalue As Boolean = True
    Dim retval As Boolean = False
    Dim retsave As Boolean
    ' Returns False only when the user picks Cancel or a Yes-save fails; every other path lets the
    ' move go ahead.
    BindingContext(tbl_Trnpkwt_Temp).EndCurrentEdit()
    BindingContext(tbl_Trnpkwtdetail).EndCurrentEdit()
    ' When neither table's size differs from the snapshot taken by uiTrnpkwtdetail_NewData and
    ' neither holds an edited row, the move goes ahead without asking.
    If clsUtil.GetDataTableSize(tbl_Trnpkwt_Temp) = tbl_Trnpkwt_Temp_Size And tbl_Trnpkwt_Temp.GetChanges(DataRowState.Modified) Is Nothing And _
        clsUtil.GetDataTableSize(tbl_Trnpkwtdetail) = tbl_Trnpkwtdetail_Size And tbl_Trnpkwtdetail.GetChanges(DataRowState.Modified) Is Nothing Then
      retval = False
      Return True
    Else
      retval = True
    End If
    ' Check if we have more records then 0 BEFORE moving to another record
    If Not (DgvTrnpkwt.CurrentCell Is Nothing) Or retval Then

      ' commit current editing data on bs to the tbl_Trnpkwt_Temp
      BindingContext(tbl_Trnpkwt_Temp).EndCurrentEdit()
      Dim udtTblTrnOvertime As DataTable = tbl_Trnpkwt_Temp.GetChanges

      DgvTrnPkwtdetail.EndEdit()
      BindingContext(tbl_Trnpkwtdetail).EndCurrentEdit()
      Dim udtTblTrnOvertimedetail As DataTable = tbl_Trnpkwtdetail.GetChanges

      ' Yes saves and allows the move only if the save succeeds. No allows the move without
      ' saving, and the caller's reload discards the edits. Cancel blocks the move. If there are
      ' no pending row changes, the move is allowed without asking.
      If (Not udtTblTrnOvertime Is Nothing) Or (Not udtTblTrnOvertimedetail Is Nothing) Then
        myresult = MessageBox.Show(Message, mUiName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        Select Case myresult
          Case DialogResult.Yes
            retvalue = uiTrnpkwtdetail_Save()
          Case DialogResult.No
            retvalue = True
          Case DialogResult.Cancel
            retvalue = False
        End Select
      Else
        retvalue = True
      End If
    End If
    Return retvalue
  End Function
  ''' <summary>
  ''' Returning True makes btnSave_Click stop before saving.
  ''' </summary>
  Private Function uiTrnpkwtdetail_FormError() As Boolean
    Try

      ' can also put additional code to check field which should be required
      ' before save
    Catch ex As Exception
      MessageBox.Show(ex.Message, mUiName, _
          MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Return True
    End Try
    Return False
  End Function

#End Region

#Region "** Class Specific event procedures"
  Private Sub uiTrnpkwt_FormAfterOpenRow(ByRef id As Object) Handles Me.FormAfterOpenRow

  End Sub

  Private Sub uiTrnpkwt_FormAfterSave(ByRef id As Object, ByVal result As uiBase.FormSaveResult) Handles Me.FormAfterSave
    Me.Cursor = Cursors.WaitCursor

    Try

    Catch ex As Exception

    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  Private Sub uiTrnpkwtdetail_FormBeforeOpenRow(ByRef id As Object) Handles Me.FormBeforeOpenRow
    Dim rowindex As Integer
    rowindex = DgvTrnpkwt.CurrentRow.Index
    Dim strid As String = DgvTrnpkwt.Rows(rowindex).Cells("pkwt_id").Value
  End Sub

  ''' <summary>
  ''' Hosted in a Browser, it reads PROGID and SESSIONID from Parameter. And binds tighter than Or,
  ''' so the setup block runs either for a Browser-hosted form named MainControl or for a standalone
  ''' run outside TransBrowser.
  ''' </summary>
  Private Sub uiTrnOvertimedetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    'Hides some tab pages
    ftabMain.TabPages.Remove(ftabMain_Disabled)

    Dim parametercollection As New Collection

    If Not (Browser Is Nothing) Then
      parametercollection = GetParameterCollection(Parameter)
      _PROGID = GetValueFromParameter(parametercollection, "PROGID")
      _SESSIONID = GetValueFromParameter(parametercollection, "SESSIONID")
    End If

    ' -- Jika berjalan sebagai MDIChild dari Browser, Diasumsikan window ini adalah MainControl dari Package
    ' -- Jika tidak berjalan sebagai MDI Child Dari Browser, Diasumsikan window ini berjalan sebagai SDI Application
    If (Not Browser Is Nothing) And (Me.Name = "MainControl") Or _
                (Browser Is Nothing) And (Not Application.ProductName = "TransBrowser") Then
      'Merge progoptions into setting class
      MergeProgramSetting(_PROGID)

      'connect to ws for mstDept
      DataFillFromCache(tbl_MstDept, "gc_Mstdepartment_SelectComboDefault", "", "")
      ' The same department lookup feeds the header combo and the search-panel combo.
      ComboLink(obj_pkwt_dept, "department_id", "department_name", tbl_MstDept, True)
      ComboLink(cboDepartment, "department_id", "department_name", tbl_MstDept, True)
    End If


    ' The service address must be set before any fetch or save goes through wsDataset.
    wsDataset.Url = ServiceUrl
    If (Not Browser Is Nothing) And (Me.Name = "MainControl") Or _
(Browser Is Nothing) And (Not Application.ProductName = "TransBrowser") Then
      Page = GetSetting("page")
    End If

    ' bnrow shows the page size that uiTrnpkwtdetail_Retrieve reads back into Page.
    bnrow.Text = Page
    DgvTrnpkwt.DataSource = tbl_Trnpkwt

    InitLayoutUI()

    ' The bindings are cleared and added again so that they are attached exactly once.
    BindingStop()
    BindingStart()
    ' These are the list-tab toolbar states, matching case 0 of ftabMain_SelectedIndexChanged.
    tbtnSave.Enabled = False
    tbtnDel.Enabled = False
    tbtnLoad.Enabled = True
    tbtnRowAdd.Enabled = False
    tbtnRowDel.Enabled = False
    tbtnQuery.Enabled = True
    chkclosed.Enabled = False

    If (Not Browser Is Nothing) And (Me.Name = "MainControl") Or _
                (Browser Is Nothing) And (Not Application.ProductName = "TransBrowser") Then
      ' Gives the list grid's department column the same lookup table, so it shows names instead
      ' of ids.
      CreateDataGridViewComboBinding(DgvTrnpkwt, "department_id", "department_id", "department_name", tbl_MstDept)
    End If
    FormatToolbarList()

  End Sub

  ''' <summary>
  ''' Swaps the toolbar between list mode and edit mode. Entering the edit tab opens the current
  ''' list row, or starts a blank record if the list has no current row.
  ''' </summary>
  Private Sub ftabMain_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ftabMain.SelectedIndexChanged
    Select Case ftabMain.SelectedIndex
      Case 0
        tbtnSave.Enabled = False
        tbtnDel.Enabled = False
        tbtnLoad.Enabled = True
        tbtnQuery.Enabled = True
        tbtnRowAdd.Enabled = False
        tbtnRowDel.Enabled = False

        ftabMain.TabPages(0).BackColor = Color.WhiteSmoke
        ftabMain.TabPages(1).BackColor = Color.Gainsboro

      Case 1
        tbtnSave.Enabled = True
        tbtnDel.Enabled = True
        tbtnLoad.Enabled = False
        tbtnQuery.Enabled = False
        tbtnRowAdd.Enabled = True
        tbtnRowDel.Enabled = True
        ftabMain.TabPages(0).BackColor = Color.Gainsboro
        ftabMain.TabPages(1).BackColor = Color.WhiteSmoke

        If Not DgvTrnpkwt.CurrentRow Is Nothing Then
          uiTrnpkwtdetail_OpenRow(DgvTrnpkwt.CurrentRow.Index)
        Else
          uiTrnpkwtdetail_NewData()
        End If
    End Select

  End Sub

  Private Sub ftabMain_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles ftabMain.Selecting
    Select Case ftabMain.SelectedIndex
      Case 0

      Case 1

    End Select
  End Sub

  Private Sub DgvTrnpkwt_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTrnpkwt.CellDoubleClick
    Dim dgv As DataGridView = CType(sender, DataGridView)
    ' A header cell has a row or column index of -1 and is ignored.
    If ((e.ColumnIndex < 0) Or (e.RowIndex < 0)) Then
      Exit Sub
    End If
    Dim BindingRow As DataGridViewRow = dgv.Rows(e.RowIndex)
    If Not DgvTrnpkwt.CurrentRow Is Nothing Then
      ' Switching tabs raises ftabMain_SelectedIndexChanged, which opens the record.
      ftabMain.SelectedIndex = 1
    End If
  End Sub

#End Region

  'Validate Add Overtime
  Public Overridable Function Load_employee() As Boolean
    Dim a As Integer
    Dim openform As Object

    Dim tbl_temployee_master As New DataTable
    Dim tbl_temployee_detail As New DataTable
    Dim tbl_temprowTabs As DataTable = clsDataset.CreateTblPkwtdetail
    Dim temprowTabs As DataRow
    a = 1
    ' The dialog result is used as a Collection whose "tblEmployee" table lists the chosen
    ' employees. Each one becomes a detail row carrying the NIK and name, with its line number
    ' auto-assigned and pkwt_id filled in at save.
    openform = Open_employee()
    If Not (openform Is Nothing) Then
      tbl_temployee_master = CType(openform, Collection)("tblEmployee")

      If tbl_Trnpkwtdetail.Rows.Count = 0 Then
      End If
      For i As Integer = 0 To tbl_temployee_master.Rows.Count - 1
        temprowTabs = tbl_Trnpkwtdetail.NewRow
        temprowTabs("pkwt_id") = ""
        temprowTabs("employee_personalid") = clsUtil.IsDbNull(tbl_temployee_master.Rows(i)("employee_personalid"), "")
        temprowTabs("pkwtdetail_name") = clsUtil.IsDbNull(tbl_temployee_master.Rows(i)("employee_name"), "")
        tbl_Trnpkwtdetail.Rows.Add(temprowTabs)
      Next i
      tbtnSave.Enabled = True
      tbtnDel.Enabled = False
      ' The department is locked once lines exist, so the lines stay consistent with the
      ' department the dialog was seeded with.
      obj_pkwt_dept.Enabled = False

    Else
      ' Nothing returned from the dialog is treated as a cancel.
      bolCancelNewDialog = True
    End If
    tbtnRowAdd.Enabled = True
    tbtnSave.Enabled = True
    tbtnDel.Enabled = False
  End Function
  Public Overridable Function Load_approval() As Boolean

  End Function
  ''' <summary>
  ''' Opens the employee selection dialog seeded with the chosen department's id and name, and
  ''' returns the dialog's result unchanged.
  ''' </summary>
  Friend Function Open_employee()
    Dim ObjForm As New dlgSelect_Employee
    ObjForm.StartPosition = FormStartPosition.CenterScreen
    ObjForm.ShowInTaskbar = False
    ObjForm.txtdept_id.Text = obj_pkwt_dept.SelectedValue
    ObjForm.txtdept_name.Text = obj_pkwt_dept.Text
    Dim OpenResult As Object = ObjForm.OpenDialog(Me, Me, "")
    Return OpenResult
  End Function

  Friend Function Open_approval()

  End Function

  ''' <summary>
  ''' Looks up a display name for an id and puts it in objtxt. An empty string or "0" just clears
  ''' the box.
  ''' </summary>
  Private Function ForObjName(str As String, objtxt As TextBox, colid As String, colname As String, spName As String) As Boolean
    Dim tmp_criteria As String
    Dim tbl As New DataTable
    If str = "" Or str = "0" Then
      objtxt.Text = ""
    Else
      ' Single quotes are doubled so the value stays inside the quoted literal; for example, A'B
      ' becomes colid= 'A''B'.
      tmp_criteria = colid & "= '" & Replace(str, "'", "''") & "'"

      DataFillFromCache(tbl, spName, tmp_criteria, "")
      ' Reads the first returned row, so a lookup that finds no row throws.
      objtxt.Text = "" & tbl.Rows.Item(0).Item(colname)
    End If

    Return True
  End Function

  Private Sub uiTrnpkwtdetail_FormBeforeNew(ByRef result As Object) Handles Me.FormBeforeNew
    ' Starting a new record clears the cancel flag that Load_employee sets when the dialog is
    ' dismissed.
    bolCancelNewDialog = False
  End Sub

  ''' <summary>
  ''' Stores a result handed in from outside the UI code path into the shared fields.
  ''' </summary>
  Public Sub receiveThread(mds As DataSet, mfinish As Boolean, mworker As Boolean)
    mdataset = mds
    finish = mfinish
    worker = mworker
  End Sub


  ''' <summary>
  ''' Sets the pager buttons from the page number and the page count. A page of 0 is shown as 1.
  ''' Next and Last are disabled on the last page, and First and Previous on page 1. For example,
  ''' with 3 pages, page 3 disables Next and Last, while page 1 disables First and Previous.
  ''' </summary>
  Private Function FormatToolbarList() As Boolean

    bnList.Visible = True
    bnpage.Enabled = True
    bntotalPages.Enabled = True
    bnRefresh.Enabled = True
    If bnList.Items.Item("bnpage").Text = 0 Then
      bnList.Items.Item("bnpage").Text = 1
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

  Private Sub bnMoveNextItem_Click(sender As Object, e As System.EventArgs) Handles bnMoveNextItem.Click
    ' Disabling the button during the load blocks a repeated click. Finally re-enables it even if
    ' the load throws, and errors are swallowed.
    bnMoveNextItem.Enabled = False
    Try
      If CInt(bnpage.Text) < CInt(bntotalPages.Text) Then
        bnpage.Text = CInt(bnpage.Text) + 1


        uiTrnpkwtdetail_Retrieve()

      End If
    Catch ex As Exception

    Finally
      bnMoveNextItem.Enabled = True

    End Try
  End Sub

  Private Sub bnMovePreviousItem_Click(sender As Object, e As System.EventArgs) Handles bnMovePreviousItem.Click
    bnMovePreviousItem.Enabled = False
    Try
      ' On page 1, nothing is loaded.
      If CInt(bnpage.Text) > 1 Then
        bnpage.Text = CInt(bnpage.Text) - 1


        uiTrnpkwtdetail_Retrieve()

      End If
    Catch ex As Exception

    Finally
      bnMovePreviousItem.Enabled = True
    End Try


  End Sub


  Private Sub bnMoveLastItem_Click(sender As Object, e As System.EventArgs) Handles bnMoveLastItem.Click
    bnMoveLastItem.Enabled = False
    Try
      ' Jumps straight to the page count last computed by uiTrnpkwtdetail_Retrieve.
      bnpage.Text = CInt(bntotalPages.Text)

      uiTrnpkwtdetail_Retrieve()

    Catch ex As Exception

    Finally
      bnMoveLastItem.Enabled = True
    End Try

  End Sub

  Private Sub bnMoveFirstItem_Click(sender As Object, e As System.EventArgs) Handles bnMoveFirstItem.Click
    bnMoveFirstItem.Enabled = False
    Try
      ' Jumps straight to page 1.
      bnpage.Text = 1

      uiTrnpkwtdetail_Retrieve()

    Catch ex As Exception

    Finally
      bnMoveFirstItem.Enabled = True
    End Try

  End Sub

  Private Sub bnRefresh_Click(sender As Object, e As System.EventArgs) Handles bnRefresh.Click
    ' Reloads the current page with the current filters.
    uiTrnpkwtdetail_Retrieve()
  End Sub


  ''' <summary>
  ''' Enables and whitens the combo when the checkbox is ticked, and greys it out otherwise.
  ''' </summary>
  Private Sub chkCheckedCmb(chk As CheckBox, cmb As ComboBox)
    If chk.Checked = True Then
      cmb.Enabled = True
      cmb.BackColor = Color.White
    Else
      cmb.Enabled = False
      cmb.BackColor = Color.Gainsboro
    End If
  End Sub


  Private Sub cboCategories_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cboCategories.SelectedValueChanged

  End Sub

  Private Sub chkOffice_CheckedChanged(sender As Object, e As System.EventArgs)
  End Sub

  Private Sub chkDivision_CheckedChanged(sender As Object, e As System.EventArgs)

  End Sub

  Private Sub chkUnit_CheckedChanged(sender As Object, e As System.EventArgs)
  End Sub

  Private Sub uiTrnpkwt_GiveFeedback(sender As Object, e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback

  End Sub


  Private Sub DgvTrnpkwt_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvTrnpkwt.CellFormatting
    Dim dgv As DataGridView = CType(sender, DataGridView)
    Dim BindingRow As DataGridViewRow = dgv.Rows(e.RowIndex)
    Try


    Catch ex As Exception
      MessageBox.Show(ex.Message)
    End Try
  End Sub


  Private Sub chkDepartment_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkDepartment.CheckedChanged
    ' The enabled state is finally decided by chkCheckedCmb from the checkbox.
    cboDepartment.Enabled = True
    chkCheckedCmb(chkDepartment, cboDepartment)
  End Sub

  Private Sub chkCategories_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkCategories.CheckedChanged
    ' The category controls are enabled on every change, including when the box is unticked;
    ' uiTrnpkwtdetail_Retrieve applies the category filter only while the box is ticked.
    cboCategories.Enabled = True
    txtSearch.Enabled = True
    cboCategories.BackColor = Color.White
    txtSearch.BackColor = Color.White
  End Sub
End Class
