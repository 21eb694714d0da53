' Links the form's standard navigation and row-delete buttons to its own routines, and sets out
' the column layout of each of the form's data grids. Each button override shows a wait cursor,
' runs its routine, restores the arrow cursor and then calls the base class handler, returning
' that handler's Boolean. Each FormatDgv function clears a grid and rebuilds its columns through
' CreateDataGridViewColumn. It then looks columns up by name to set read-only flags, display
' formats and visibility, so within each function the AddRange call must come before those
' lookups. The master grid is fully read-only with whole-row selection. The other grids stay
' editable, and some of them lock individual columns and shade them grey.
Imports System.Data.SqlClient
Imports System.Windows.Forms


Partial Public Class uiMstIteminventory
    Inherits uiBase


#Region "Standard navigation button"

    ''' <summary>
    ''' Clears the cursor only after the detail-row delete finishes. The result returned is the base
    ''' row-delete handler's.
    ''' </summary>
    Public Overrides Function btnRowDel_Click() As Boolean
        ' The wait cursor is set before the synchronous routine so the pointer shows busy while it
        ' runs. No Try/Finally surrounds the call, so if it throws, the arrow cursor is not
        ' restored and the base handler never runs.
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventory_RowDetilDelete()
        Me.Cursor = Cursors.Arrow
        ' The base handler runs after the form's own delete routine and after the cursor is reset,
        ' so any work it does is not covered by the wait cursor.
        Return MyBase.btnRowDel_Click()
    End Function


    ''' <summary>
    ''' Follows the same four steps as every other button override here: busy cursor, form routine,
    ''' arrow cursor, then the base handler's result.
    ''' </summary>
    Public Overrides Function btnFirst_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' The form-specific move runs before MyBase.btnFirst_Click, so whatever that routine
        ' changes is already in place when the base handler runs.
        uiMstIteminventory_First()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnFirst_Click()
    End Function

    ''' <summary>
    ''' Same pattern as btnFirst_Click, but calls the routine for the previous record.
    ''' </summary>
    Public Overrides Function btnPrev_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        uiMstIteminventory_Prev()
        Me.Cursor = Cursors.Arrow
        ' Because the base call comes last, a False returned by the base handler reaches the
        ' caller only after the form routine has already run.
        Return MyBase.btnPrev_Click()
    End Function

    ''' <summary>
    ''' Same pattern again, calling the routine for the next record.
    ''' </summary>
    Public Overrides Function btnNext_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' The routine runs with no check on the current position. Any limit at the last record is
        ' left to that routine or to the base handler.
        uiMstIteminventory_Next()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNext_Click()
    End Function

    ''' <summary>
    ''' Same pattern, calling the routine for the last record.
    ''' </summary>
    Public Overrides Function btnLast_Click() As Boolean
        Me.Cursor = Cursors.WaitCursor
        ' The wait cursor is shown only while this routine runs. It is already back to the arrow
        ' when MyBase.btnLast_Click executes.
        uiMstIteminventory_Last()
        Me.Cursor = Cursors.Arrow
        Return MyBase.btnLast_Click()
    End Function

#End Region


#Region "Data Grid View"

    ''' <summary>
    ''' Lays out the master item list grid with 29 columns. Of these, 4 are checkbox columns for the
    ''' flag fields and 1 is a combo column for region_id; all the others are text columns.
    ''' </summary>
    Private Function FormatDgvMstIteminventory(ByRef objDgv As DataGridView) As Boolean

        ' Clearing first means a repeat call rebuilds the layout instead of appending a second set
        ' of columns after the first.
        objDgv.Columns.Clear()

        With objDgv.Columns
            ' Each CreateDataGridViewColumn call takes a new column object, three strings and a
            ' width. In this table the first and third strings are always equal, and the second
            ' holds short labels such as "F. Code" and "Ass". The order of the array is the order
            ' in which the columns are added from left to right. The widths run from 30 for the
            ' flag columns up to 200 for the description.
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_id", "ID", "iteminventory_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_name", "Name", "iteminventory_name", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_factorycode", "F. Code", "iteminventory_factorycode", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "season_id", "Sea", "season_id", 35), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_article", "Art.", "iteminventory_article", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_material", "Mat", "iteminventory_material", 35), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_color", "Col", "iteminventory_color", 35), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_size", "Size", "iteminventory_size", 35), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_descr", "Descr", "iteminventory_descr", 200), _
                                                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), _
                                                                         "iteminventory_isassembly", "Ass", "iteminventory_isassembly", 30), _
                                                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), _
                                                                         "iteminventory_isdisabled", "Dis", "iteminventory_isdisabled", 30), _
                                                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), _
                                                                         "iteminventory_isbufferenable", "BE", "iteminventory_isbufferenable", 30), _
                                                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), _
                                                                         "iteminventory_isdefaultcost", "Cost", "iteminventory_isdefaultcost", 30), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_createby", "Create By", "iteminventory_createby", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_createdate", "Create Date", "iteminventory_createdate", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_buypricedefault", "Buy", "iteminventory_buypricedefault", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_sellpricedefault", "Sell", "iteminventory_sellpricedefault", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_discountdefault", "Discount", "iteminventory_discountdefault", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_minsupplies", "Min", "iteminventory_minsupplies", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_maxsupplies", "Max", "iteminventory_maxsupplies", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_format", "Format", "iteminventory_format", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventorytype_id", "Type", "iteminventorytype_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventorysubtype_id", "SubType", "iteminventorysubtype_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventorygroup_id", "Group", "iteminventorygroup_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventorysubgroup_id", "SubGroup", "iteminventorysubgroup_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventoryunittype_id", "Unit Type", "iteminventoryunittype_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventoryunit_id", "Unit", "iteminventoryunit_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                         "region_id", "Region", "region_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "channel_id", "Channel", "channel_id", 100) _
                                                 })
        End With


        ' Grid-wide settings are applied after the columns exist. ReadOnly = True locks every cell
        ' of this grid, and FullRowSelect makes a click select the whole item row rather than a
        ' single cell.
        With objDgv
            ' With adding and deleting turned off, rows enter or leave the grid only through code
            ' or its data source, never through the grid's new-row line or the Delete key.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            ' With AutoGenerateColumns off, binding a data source later adds no columns of its
            ' own. A field that is not declared in the array above stays out of the grid.
            .AutoGenerateColumns = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        ' The price fields remain in the grid as hidden columns, so their values can still be read
        ' from a row without being shown. Each name looked up here must match a column name from
        ' the array. A name that is not found returns Nothing, and the assignment then throws a
        ' NullReferenceException.
        objDgv.Columns("iteminventory_buypricedefault").Visible = False
        objDgv.Columns("iteminventory_sellpricedefault").Visible = False
        objDgv.Columns("iteminventory_discountdefault").Visible = False

        ' The minimum and maximum supply columns are hidden in the same way. They are still bound
        ' and can be read from a row.
        objDgv.Columns("iteminventory_minsupplies").Visible = False
        objDgv.Columns("iteminventory_maxsupplies").Visible = False

        ' After these nine columns are hidden, 20 of the 29 columns remain visible in the master
        ' list.
        objDgv.Columns("iteminventory_format").Visible = False
        objDgv.Columns("iteminventorytype_id").Visible = False
        objDgv.Columns("iteminventorysubtype_id").Visible = False
        objDgv.Columns("channel_id").Visible = False

    End Function
    ''' <summary>
    ''' Lays out the item property grid with 5 columns. The first column carries the parent item
    ''' key. Its second string repeats the field name instead of a short label, which never shows
    ''' because the column is hidden at the end.
    ''' </summary>
    Private Function FormatDgvMstIteminventoryprop(ByRef objDgv As DataGridView) As Boolean

        ' Rebuilding from an empty collection keeps the line, name, value and description columns
        ' in the order declared below, even when this function runs more than once.
        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_id", "iteminventory_id", "iteminventory_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventoryprop_line", "Line", "iteminventoryprop_line", 30), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventoryprop_name", "Name", "iteminventoryprop_name", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventoryprop_value", "Value", "iteminventoryprop_value", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventoryprop_descr", "Descr", "iteminventoryprop_descr", 250) _
                                                 })
        End With


        ' Unlike the master grid, ReadOnly and SelectionMode are not set here. Cells can be edited
        ' and selection follows the grid's default mode, but the user still cannot add or delete
        ' rows directly.
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AutoGenerateColumns = False
        End With

        ' The line number column is locked and shaded Gainsboro. That grey marks the columns the
        ' user cannot edit in each of these detail grids.
        With objDgv.Columns("iteminventoryprop_line")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With

        ' Hiding the parent key keeps it on every row for any code that reads it, while only line,
        ' name, value and description are shown.
        objDgv.Columns("iteminventory_id").Visible = False
    End Function
    ''' <summary>
    ''' Lays out the pricing rule grid with 10 columns. Three DataGridViewCalendarColumn columns
    ''' hold the date fields, a combo column holds currency_id and a checkbox column holds the
    ''' disabled flag.
    ''' </summary>
    Private Function FormatDgvMstIteminventorypricingrule(ByRef objDgv As DataGridView) As Boolean


        ' Clearing first removes any previous layout of this grid, so the lookups by name below
        ' always find the columns just added.
        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_id", "ID", "iteminventory_id", 100), _
                                                  CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                           "iteminventoryruleprice_line", "Line", "iteminventoryruleprice_line", 30), _
                                                  CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                           "iteminventoryruleprice_idr", "IDR", "iteminventoryruleprice_idr", 100), _
                                                  CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                           "iteminventoryruleprice_foreign", "Foreign", "iteminventoryruleprice_foreign", 100), _
                                                  CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                           "iteminventoryruleprice_descr", "Descr", "iteminventoryruleprice_descr", 250), _
                                                  CreateDataGridViewColumn(New DataGridViewCalendarColumn(), _
                                                                           "iteminventoryruleprice_date", "Date", "iteminventoryruleprice_date", 84), _
                                                  CreateDataGridViewColumn(New DataGridViewCalendarColumn(), _
                                                                           "iteminventoryruleprice_datestart", "Date Start", "iteminventoryruleprice_datestart", _
                                                                           84), _
                                                  CreateDataGridViewColumn(New DataGridViewCalendarColumn(), _
                                                                           "iteminventoryruleprice_dateend", "Date End", "iteminventoryruleprice_dateend", 84), _
                                                  CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                           "currency_id", "Curr", "currency_id", 75), _
                                                  CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), _
                                                                           "iteminventoryruleprice_isdisabled", "Dis", "iteminventoryruleprice_isdisabled", 30) _
                                                   })
        End With

        ' Only the line column is locked. The amounts, description, dates, currency and disabled
        ' flag stay editable.
        With objDgv.Columns("iteminventoryruleprice_line")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With

        ' The format "dd/MM/yyyy" puts the day first, so a value on day 5 of month 3 shows as
        ' "05/03/" followed by the four-digit year. The "/" is shown as the current culture's date
        ' separator. The format only takes effect when the cell holds a formattable value such as
        ' a DateTime.
        With objDgv.Columns("iteminventoryruleprice_date")
            With .DefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .Format = "dd/MM/yyyy"
            End With
        End With


        ' The start date gets the same centred day-first format as the rule date, so the three
        ' date columns read alike.
        With objDgv.Columns("iteminventoryruleprice_datestart")
            With .DefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .Format = "dd/MM/yyyy"
            End With
        End With

        ' The end date is formatted in the same way. Nothing in this method checks that it falls
        ' after the start date.
        With objDgv.Columns("iteminventoryruleprice_dateend")
            With .DefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .Format = "dd/MM/yyyy"
            End With
        End With

        ' "#,##0.00" groups thousands and always shows two decimals, so 1234567.5 displays as
        ' 1,234,567.50 and 0 as 0.00. The group and decimal marks follow the current culture, and
        ' right alignment lines up the digits.
        With objDgv.Columns("iteminventoryruleprice_idr")
            With .DefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleRight
                .Format = "#,##0.00"
            End With
        End With

        ' The foreign amount uses the same two-decimal format as the IDR amount, so the two prices
        ' line up side by side.
        With objDgv.Columns("iteminventoryruleprice_foreign")
            With .DefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleRight
                .Format = "#,##0.00"
            End With

        End With

        ' The grid-level flags are set after the column styles in this function. The order does
        ' not affect the result, since each setting is independent.
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AutoGenerateColumns = False
        End With

        ' The parent item key stays bound on each pricing row but is not shown.
        objDgv.Columns("iteminventory_id").Visible = False
    End Function
    ''' <summary>
    ''' Lays out the discount rule grid with 8 columns. Three of these are calendar date columns. No
    ''' format is set on the percent column, so it shows its value's default text, and 12.5 appears
    ''' as the culture's rendering of 12.5.
    ''' </summary>
    Private Function FormatDgvMstIteminventoryruledisc(ByRef objDgv As DataGridView) As Boolean

        ' Clearing first means the date and line settings below always apply to freshly created
        ' columns.
        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_id", "iteminventory_id", "iteminventory_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventoryruledisc_line", "Line", "iteminventoryruledisc_line", 30), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventoryruledisc_descr", "Descr", "iteminventoryruledisc_descr", 200), _
                                                CreateDataGridViewColumn(New DataGridViewCalendarColumn(), _
                                                                         "iteminventoryruledisc_date", "Date", "iteminventoryruledisc_date", 90), _
                                                CreateDataGridViewColumn(New DataGridViewCalendarColumn(), _
                                                                         "iteminventoryruledisc_datestart", "Date Start", "iteminventoryruledisc_datestart", 90), _
                                                CreateDataGridViewColumn(New DataGridViewCalendarColumn(), _
                                                                         "iteminventoryruledisc_dateend", "Date End", "iteminventoryruledisc_dateend", 90), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventoryruledisc_percent", "Percent", "iteminventoryruledisc_percent", 100), _
                                                CreateDataGridViewColumn(New DataGridViewCheckBoxColumn(), _
                                                                         "iteminventoryruledisc_isdisabled", "Dis", "iteminventoryruledisc_isdisabled", 30) _
                                                 })
        End With

        ' The line column is locked and shaded grey, the same as the line columns in the other
        ' detail grids.
        With objDgv.Columns("iteminventoryruledisc_line")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With

        ' The rule date is shown centred with the day first, as in the pricing rule grid.
        With objDgv.Columns("iteminventoryruledisc_date")
            With .DefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .Format = "dd/MM/yyyy"
            End With
        End With


        ' The start date uses the same centred "dd/MM/yyyy" display.
        With objDgv.Columns("iteminventoryruledisc_datestart")
            With .DefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .Format = "dd/MM/yyyy"
            End With
        End With

        ' The end date uses the same format. The format changes only the display, not the stored
        ' value.
        With objDgv.Columns("iteminventoryruledisc_dateend")
            With .DefaultCellStyle
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .Format = "dd/MM/yyyy"
            End With
        End With

        ' Rows can be changed only through code or the bound data. AutoGenerateColumns off keeps
        ' the grid to the 8 declared columns.
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AutoGenerateColumns = False
        End With

        ' The parent key is hidden but remains readable from each discount rule row.
        objDgv.Columns("iteminventory_id").Visible = False

    End Function
    ''' <summary>
    ''' Lays out the buffer grid with 5 columns: the hidden parent key, a locked line number, a
    ''' branch combo column and the minimum and maximum limits.
    ''' </summary>
    Private Function FormatDgvMstIteminventorybuffer(ByRef objDgv As DataGridView) As Boolean

        ' Any previous columns are removed before the new ones are added.
        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_id", "iteminventory_id", "iteminventory_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventorybuffer_line", "Line", "iteminventorybuffer_line", 30), _
                                                CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                         "branch_id", "Branch", "branch_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventorybuffer_min", "Min", "iteminventorybuffer_min", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventorybuffer_max", "Max", "iteminventorybuffer_max", 100) _
                                                 })
        End With

        ' The line column is read-only and grey. Branch, min and max stay editable.
        With objDgv.Columns("iteminventorybuffer_line")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With

        ' "#,##0" shows whole numbers with thousands grouping, so 1500 displays as 1,500 and 2.6
        ' is rounded to 3 for display. Any decimals in the stored value are kept.
        With objDgv.Columns("iteminventorybuffer_min")
            With .DefaultCellStyle
                .Format = "#,##0"
                .Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End With

        ' The maximum uses the same whole-number, right-aligned format as the minimum, so the two
        ' limits line up.
        With objDgv.Columns("iteminventorybuffer_max")
            With .DefaultCellStyle
                .Format = "#,##0"
                .Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End With

        ' The user cannot add or delete rows here, but can still edit the cells that are not
        ' locked.
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AutoGenerateColumns = False
        End With

        ' The parent item key is hidden and carried on each buffer row.
        objDgv.Columns("iteminventory_id").Visible = False
    End Function
    ''' <summary>
    ''' Lays out the moving balance grid with 9 columns, 5 of which are combo columns: region,
    ''' branch, strukturunit, unit and currency. Here the item key is the seventh column, not the
    ''' first. No column and no grid-wide ReadOnly is set in this method, so its visible cells are
    ''' not locked here.
    ''' </summary>
    Private Function FormatDgvTrnInventorymovingsaldo(ByRef objDgv As DataGridView) As Boolean

        ' Clearing first drops the old layout, so a repeat call does not produce duplicate region
        ' or branch columns.
        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                         "region_id", "Region", "region_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                         "branch_id", "Branch", "branch_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                         "strukturunit_id", "Struktur Unit", "strukturunit_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "inventorymovingsaldo_qty", "Qty", "inventorymovingsaldo_qty", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "inventorymovingsaldo_idr", "IDR", "inventorymovingsaldo_idr", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "inventorymovingsaldo_foreign", "Foreign", "inventorymovingsaldo_foreign", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_id", "iteminventory_id", "iteminventory_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                         "iteminventoryunit_id", "Unit", "iteminventoryunit_id", 75), _
                                                CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                         "currency_id", "Curr", "currency_id", 75) _
                                                 })
        End With

        ' The quantity shows as a whole number with grouping, so 2500 displays as 2,500.
        With objDgv.Columns("inventorymovingsaldo_qty")
            With .DefaultCellStyle
                .Format = "#,##0"
                .Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End With


        ' The IDR balance uses two decimals, so 1000 displays as 1,000.00.
        With objDgv.Columns("inventorymovingsaldo_idr")
            With .DefaultCellStyle
                .Format = "#,##0.00"
                .Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End With

        ' The foreign balance uses the same two-decimal, right-aligned format as the IDR balance.
        With objDgv.Columns("inventorymovingsaldo_foreign")
            With .DefaultCellStyle
                .Format = "#,##0.00"
                .Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        End With

        ' The same row-add and row-delete limits as the other grids apply here.
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AutoGenerateColumns = False
        End With

        ' Hiding the key does not change column positions, so it still counts as the seventh
        ' column when columns are accessed by index.
        objDgv.Columns("iteminventory_id").Visible = False

    End Function
    ''' <summary>
    ''' Lays out the assembly component grid with 10 columns. Two of them, the text column
    ''' "Component" and the combo column "Name", take "iteminventory_assid" as their third string,
    ''' so both cells read the same field.
    ''' </summary>
    Private Function FormatDgvMstIteminventoryassembly(ByRef objDgv As DataGridView) As Boolean

        ' Clearing first keeps the column names below unique to this layout on every call.
        objDgv.Columns.Clear()

        With objDgv.Columns
            .AddRange(New DataGridViewColumn() {CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_id", "iteminventory_id", "iteminventory_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_line", "Line", "iteminventory_line", 30), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_assid", "Component", "iteminventory_assid", 100), _
                                                CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                         "iteminventory_assname", "Name", "iteminventory_assid", 120), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_qty", "Qty", "iteminventory_qty", 100), _
                                                CreateDataGridViewColumn(New DataGridViewComboBoxColumn(), _
                                                                         "iteminventoryunit_id", "Satuan", "iteminventoryunit_id", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_createby", "Create By", "iteminventory_createby", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_createdate", "Create Date", "iteminventory_createdate", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_modifyby", "Modify By", "iteminventory_modifyby", 100), _
                                                CreateDataGridViewColumn(New DataGridViewTextBoxColumn(), _
                                                                         "iteminventory_modifydate", "Modify Date", "iteminventory_modifydate", 100) _
                                                 })
        End With

        ' Each column except the quantity and the hidden key is locked and shaded grey. That
        ' leaves the quantity as the only editable visible cell in a component row.
        With objDgv.Columns("iteminventory_line")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With
        ' The component id is read-only, so it can be changed only through code.
        With objDgv.Columns("iteminventory_assid")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With
        ' The combo name column is locked as well, so the user cannot pick a different component
        ' from it.
        With objDgv.Columns("iteminventory_assname")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With

        ' "#,##0.0000" shows four decimals, so 2.5 displays as 2.5000 and 1234.56789 as
        ' 1,234.5679.
        With objDgv.Columns("iteminventory_qty")
            With .DefaultCellStyle
                .Format = "#,##0.0000"
                .Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End With
        ' The unit is read-only here, so the quantity is always entered in whatever unit the row
        ' already holds.
        With objDgv.Columns("iteminventoryunit_id")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With
        ' The creation and modification columns are display-only and shaded grey, like the line
        ' column.
        With objDgv.Columns("iteminventory_createby")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With
        With objDgv.Columns("iteminventory_createdate")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With
        With objDgv.Columns("iteminventory_modifyby")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With
        ' This is the last of the locked audit columns. A new audit column would need the same
        ' block to match them.
        With objDgv.Columns("iteminventory_modifydate")
            .ReadOnly = True
            With .DefaultCellStyle
                .BackColor = Color.Gainsboro
            End With
        End With


        ' The user cannot add or remove rows directly, but can still edit the quantity cells.
        With objDgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AutoGenerateColumns = False
        End With

        ' The parent assembly key stays hidden on each component row.
        objDgv.Columns("iteminventory_id").Visible = False

    End Function

#End Region

End Class
