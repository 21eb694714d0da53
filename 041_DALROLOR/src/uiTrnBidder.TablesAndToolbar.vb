' Builds the in-memory table layouts for bidder headers, detail lines and approval rows, and
' overrides the toolbar handlers of the uiBase form. Most toolbar overrides set the wait cursor,
' call the matching uiTrnBidder_ routine of this class (retrieve, save, print, delete, detail row
' add or delete, record navigation), restore the arrow cursor and return the base handler's
' result. The table builders are Shared, so they need no form instance. The query, new and save
' handlers also read or set form state: the search panel, the tab control, FILTER_QUERY_MODE,
' bolCancelNewDialog and bolConfirmSaveBeforeMove.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms

Partial Public Class uiTrnBidder
    Inherits uiBase

#Region "Initiation "

#Region " Create Table "

    ''' <summary>
    ''' Returns an empty header table in which every column has a default, so a row from NewRow
    ''' starts with empty strings, False flags and filled dates. The date defaults call Now() once,
    ''' when the table is built, so every row added later gets that same moment rather than its own
    ''' creation time.
    ''' </summary>
    Public Shared Function CreateTblTrnBidder() As DataTable
        Dim ltbhdr As DataTable
        ltbhdr = New DataTable

        ltbhdr.Columns.Clear()

        ltbhdr.Columns.Add(New DataColumn("bidder_id", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidder_date", GetType(DateTime)))
        ltbhdr.Columns.Add(New DataColumn("bidder_descr", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidder_iswinner", GetType(Boolean)))
        ltbhdr.Columns.Add(New DataColumn("bidder_isapprove", GetType(Boolean)))
        ltbhdr.Columns.Add(New DataColumn("bidder_islocked", GetType(Boolean)))
        ltbhdr.Columns.Add(New DataColumn("bidder_createby", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidder_createdate", GetType(DateTime)))
        ltbhdr.Columns.Add(New DataColumn("bidder_modifyby", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidder_modifydate", GetType(DateTime)))
        ltbhdr.Columns.Add(New DataColumn("project_id", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("project_name", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("rekanan_id", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("rekanan_name", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("tender_id", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("tender_name", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("strukturunit_name", GetType(String)))


        ltbhdr.Columns("bidder_id").DefaultValue = ""
        ltbhdr.Columns("bidder_date").DefaultValue = Now()
        ltbhdr.Columns("bidder_descr").DefaultValue = ""
        ' The integer 0 goes into Boolean columns; DataColumn converts a default to the column
        ' type, so these flags default to False.
        ltbhdr.Columns("bidder_iswinner").DefaultValue = 0
        ltbhdr.Columns("bidder_isapprove").DefaultValue = 0
        ltbhdr.Columns("bidder_islocked").DefaultValue = 0
        ltbhdr.Columns("bidder_createby").DefaultValue = ""
        ltbhdr.Columns("bidder_createdate").DefaultValue = Now()
        ltbhdr.Columns("bidder_modifyby").DefaultValue = ""
        ltbhdr.Columns("bidder_modifydate").DefaultValue = Now()
        ltbhdr.Columns("project_id").DefaultValue = ""
        ltbhdr.Columns("project_name").DefaultValue = ""
        ltbhdr.Columns("rekanan_id").DefaultValue = ""
        ltbhdr.Columns("rekanan_name").DefaultValue = ""
        ltbhdr.Columns("tender_id").DefaultValue = ""
        ltbhdr.Columns("tender_name").DefaultValue = ""
        ltbhdr.Columns("strukturunit_id").DefaultValue = ""
        ltbhdr.Columns("strukturunit_name").DefaultValue = ""

        Return ltbhdr
    End Function

    ''' <summary>
    ''' Returns an empty detail table that links each line to its header through bidder_id, with
    ''' bidderdetil_line numbering the lines; the quantity and amount columns default to 0.
    ''' </summary>
    Public Shared Function CreateTblTrnBidderdetil() As DataTable
        Dim ltbhdr As DataTable
        ltbhdr = New DataTable

        ltbhdr.Columns.Clear()

        ltbhdr.Columns.Add(New DataColumn("bidder_id", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_line", GetType(Long)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_descr", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_qty", GetType(Decimal)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_subtotal", GetType(Decimal)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_unitid", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_idr", GetType(Decimal)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_foreign", GetType(Decimal)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_foreignrate", GetType(Decimal)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_top", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderdetil_delivery", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("currency_id", GetType(String)))

        ltbhdr.Columns("bidder_id").DefaultValue = ""
        ltbhdr.Columns("bidderdetil_line").DefaultValue = 0
        ltbhdr.Columns("bidderdetil_descr").DefaultValue = ""
        ltbhdr.Columns("bidderdetil_qty").DefaultValue = 0
        ltbhdr.Columns("bidderdetil_subtotal").DefaultValue = 0
        ltbhdr.Columns("bidderdetil_unitid").DefaultValue = ""
        ltbhdr.Columns("bidderdetil_idr").DefaultValue = 0
        ltbhdr.Columns("bidderdetil_foreign").DefaultValue = 0
        ltbhdr.Columns("bidderdetil_foreignrate").DefaultValue = 0
        ltbhdr.Columns("bidderdetil_top").DefaultValue = ""
        ltbhdr.Columns("bidderdetil_delivery").DefaultValue = ""
        ' Unlike the other id columns, currency_id defaults to the string "0" rather than to an
        ' empty string.
        ltbhdr.Columns("currency_id").DefaultValue = "0"
        Return ltbhdr
    End Function

    ''' <summary>
    ''' Returns an empty approval table; bidderapproval_iscommited and bidderapproval_value are Long
    ''' columns, not Boolean, and default to 0.
    ''' </summary>
    Public Shared Function CreateTblTrnBidderApproval() As DataTable
        Dim ltbhdr As DataTable

        ltbhdr = New DataTable

        ltbhdr.Columns.Clear()

        ltbhdr.Columns.Add(New DataColumn("bidder_id", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_line", GetType(Long)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_seq", GetType(Long)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_action", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_header", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_name", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_position", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_username", GetType(String)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_iscommited", GetType(Long)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_date", GetType(DateTime)))
        ltbhdr.Columns.Add(New DataColumn("bidderapproval_value", GetType(Long)))
        ltbhdr.Columns.Add(New DataColumn("rowid", GetType(String)))


        ltbhdr.Columns("bidder_id").DefaultValue = ""
        ltbhdr.Columns("bidderapproval_line").DefaultValue = 0
        ltbhdr.Columns("bidderapproval_seq").DefaultValue = 0
        ltbhdr.Columns("bidderapproval_action").DefaultValue = ""
        ltbhdr.Columns("bidderapproval_header").DefaultValue = ""
        ltbhdr.Columns("bidderapproval_name").DefaultValue = ""
        ltbhdr.Columns("bidderapproval_position").DefaultValue = ""
        ltbhdr.Columns("bidderapproval_username").DefaultValue = ""
        ltbhdr.Columns("bidderapproval_iscommited").DefaultValue = 0
        ' An explicit DBNull keeps the approval date empty until it is set, unlike the header
        ' dates, which default to the time the table was built.
        ltbhdr.Columns("bidderapproval_date").DefaultValue = System.DBNull.Value
        ltbhdr.Columns("bidderapproval_value").DefaultValue = 0
        ltbhdr.Columns("rowid").DefaultValue = ""
        Return ltbhdr
    End Function

#End Region


#End Region

#Region "Ovveride Button dan Navigasi "
    ''' <summary>
    ''' Toggles the search panel and keeps FILTER_QUERY_MODE and the button's check state in step
    ''' with it: a hidden panel becomes visible, the mode becomes True and the button is checked,
    ''' and a second click reverses all three.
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

        Return MyBase.btnQuery_Click()
    End Function
    ''' <summary>
    ''' Starting on the list tab (index 0), switches to the second tab. Starting elsewhere, first
    ''' asks whether to save pending changes and stops if that routine refuses the move.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean
        Dim lalwNewData As Boolean

        Me.Cursor = Cursors.WaitCursor

        lalwNewData = False
        If ftabMain.SelectedIndex = 0 Then 'jika berada pada tab list
            ftabMain.SelectedIndex = 1 'pindahkan ke tabcontrol secondary
            ' lalwNewData becomes True only when starting from the list tab with no current grid
            ' row, and in that case uiTrnBidder_NewData is not called here.
            If DgvTrnBidder.CurrentRow Is Nothing Then
                lalwNewData = True
            End If
        Else 'jika sudah berada pada tab secondary
            Dim lmsgnewdata As String
            lmsgnewdata = "Data has been changed. " & vbCrLf & _
               "Save data changes ?"
            Dim lallowmoverow As Boolean
            lallowmoverow = uiTrnBidder_ConfirmSaveBeforeMove(lmsgnewdata)
            If lallowmoverow = False Then
                Me.Cursor = Cursors.Arrow
                ' Leaves with the default result False, without calling the base handler.
                Exit Function
            End If
        End If
        If lalwNewData = False Then
            'lakukan pembuatan data baru.
            uiTrnBidder_NewData()
        End If
        ' When the new-record dialog was cancelled, returns to the list tab.
        ' bolConfirmSaveBeforeMove is False only during this tab change, so any code that reads it
        ' sees False then, and it is set back to True afterwards.
        If bolCancelNewDialog = True Then
            bolConfirmSaveBeforeMove = False
            ftabMain.SelectedIndex = 0
            bolConfirmSaveBeforeMove = True
        End If
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Reloads the data through uiTrnBidder_Retrieve, then runs the base handler.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        uiTrnBidder_Retrieve()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()
    End Function

    ''' <summary>
    ''' uiTrnBidder_FormError is checked before anything else. When it reports an error, the handler
    ''' returns True at once, without saving or calling the base handler. Otherwise it saves and
    ''' returns the base handler's result.
    ''' </summary>
    Public Overrides Function btnSave_Click() As Boolean

        'cek dulu jika ada error. pada data
        If uiTrnBidder_FormError() = True Then
            Return True
        End If

        Me.Cursor = Cursors.WaitCursor

        uiTrnBidder_Save()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnSave_Click()

    End Function
    ''' <summary>
    ''' Printing is handed entirely to uiTrnBidder_Print; the cursor pattern matches the other
    ''' handlers.
    ''' </summary>
    Public Overrides Function btnPrint_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiTrnBidder_Print()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()

    End Function
    ''' <summary>
    ''' Deletion is handed to uiTrnBidder_Delete before the base handler runs.
    ''' </summary>
    Public Overrides Function btnDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnBidder_Delete()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnDel_Click()

    End Function

    ''' <summary>
    ''' Adds a detail line through uiTrnBidder_RowDetilAdd before the base handler runs.
    ''' </summary>
    Public Overrides Function btnRowAdd_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnBidder_RowDetilAdd()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnRowAdd_Click()
    End Function

    ''' <summary>
    ''' Removes a detail line through uiTrnBidder_RowDetilDelete before the base handler runs.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor

        uiTrnBidder_RowDetilDelete()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnRowDel_Click()
    End Function

    ''' <summary>
    ''' Each of the four navigation handlers (first, previous, next, last) moves through
    ''' uiTrnBidder_First, _Prev, _Next or _Last, then returns the base handler's result.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        uiTrnBidder_First()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnFirst_Click()
    End Function

    Public Overrides Function btnPrev_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        uiTrnBidder_Prev()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnPrev_Click()
    End Function

    Public Overrides Function btnNext_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        uiTrnBidder_Next()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnNext_Click()
    End Function

    Public Overrides Function btnLast_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        uiTrnBidder_Last()

        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLast_Click()
    End Function

#End Region

End Class
