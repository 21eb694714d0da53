' Builds the empty in-memory table layouts for project records and project template records, and
' overrides the base form's toolbar handlers for query, new, load, save and print. The two table
' factories are shared, so they need no form instance and return a fresh table on each call. Most
' handlers follow the same sequence: show the wait cursor, run a form-specific routine, restore
' the arrow cursor, then call the base handler and return its result. The query handler instead
' toggles the search panel and keeps the filter-mode flag and the toolbar button's check state
' matched to it. Save runs the validation routine first and saves only when that routine returns
' False.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient

Partial Public Class uiTrnMaster_Project
    Inherits GALREZA.uiBase

    ''' <summary>
    ''' These events are private, so only code inside this class can raise them, and handlers can
    ''' only be attached from within the class through AddHandler or a Handles clause.
    ''' </summary>
    Private Event FormBeforeOpenRow As FormBeforeOpenRowEventHandler

    Private Event FormAfterOpenRow As FormAfterOpenRowEventHandler

    Private Event FormBeforeSave As FormBeforeSaveEventHandler

    Private Event FormAfterSave As FormAfterSaveEventHandler

    Private Event FormBeforeNew As FormBeforeNewEventHandler

    Private Event FormBeforeDelete As FormBeforeDeleteEventHandler

    Private Event FormAfterDelete As FormAfterDeleteEventHandler

#Region "Function"

    ''' <summary>
    ''' Returns a new, row-free table with 40 typed columns for one project record and a default for
    ''' every column, so a row made with NewRow is fully populated before any value is set. Callers
    ''' that fill it from a query or bind it to a grid depend on these exact column names.
    ''' </summary>
    Public Shared Function CreateTblMstProject() As DataTable
        Dim lTbl As DataTable
        lTbl = New DataTable

        lTbl.Columns.Clear()
        ' Column order here sets the ordinal positions, so any code that reads these columns by
        ' index depends on this sequence.
        lTbl.Columns.Add(New DataColumn("project_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_idext", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_date", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("project_name", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_descr", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_createdate", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("project_createby", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_modifydate", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("project_modifyby", GetType(String)))
        ' The closed flag is stored as a 16-bit integer, while the group and approved flags are
        ' Boolean columns.
        lTbl.Columns.Add(New DataColumn("project_isclosed", GetType(Int16)))
        lTbl.Columns.Add(New DataColumn("project_isgroup", GetType(Boolean)))
        lTbl.Columns.Add(New DataColumn("project_datestart", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("project_weight", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_duration", GetType(Int64)))
        lTbl.Columns.Add(New DataColumn("project_idr", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_foreign", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_foreignrate", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_path", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_parent", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_requirement", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_type", GetType(String)))
        lTbl.Columns.Add(New DataColumn("currency_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("channel_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_interval", GetType(String)))
        lTbl.Columns.Add(New DataColumn("project_qty", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_unitprice", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_unitid", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projectprogress_percentage", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projectprogress_date", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("project_idr_rev1", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_foreign_rev1", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_foreignrate_rev1", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_idr_rev2", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_foreign_rev2", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_foreignrate_rev2", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("project_isapproved", GetType(Boolean)))
        lTbl.Columns.Add(New DataColumn("projectprogress_descr", GetType(String)))
        lTbl.Columns.Add(New DataColumn("requirement_name", GetType(String)))

        ' menetapkan nilai default
        lTbl.Columns("project_id").DefaultValue = ""
        lTbl.Columns("project_idext").DefaultValue = ""
        ' Now is read once, when the table is built, so every row added later gets that same
        ' timestamp rather than the time the row itself was created, for example two rows added a
        ' minute apart still share the build time.
        lTbl.Columns("project_date").DefaultValue = Now
        lTbl.Columns("project_name").DefaultValue = ""
        lTbl.Columns("project_descr").DefaultValue = ""
        lTbl.Columns("project_createdate").DefaultValue = Now
        lTbl.Columns("project_createby").DefaultValue = ""
        lTbl.Columns("project_modifydate").DefaultValue = Now
        lTbl.Columns("project_modifyby").DefaultValue = ""
        lTbl.Columns("project_isclosed").DefaultValue = 0
        ' The integer 0 is converted to the column's Boolean type when it is assigned as a
        ' default, so new rows start with False here.
        lTbl.Columns("project_isgroup").DefaultValue = 0
        lTbl.Columns("project_datestart").DefaultValue = Now
        lTbl.Columns("project_weight").DefaultValue = 0
        ' The Int32 literal 0 is converted to the Int64 type of the duration column.
        lTbl.Columns("project_duration").DefaultValue = 0
        lTbl.Columns("project_idr").DefaultValue = 0
        lTbl.Columns("project_foreign").DefaultValue = 0
        lTbl.Columns("project_foreignrate").DefaultValue = 0
        lTbl.Columns("project_path").DefaultValue = ""
        lTbl.Columns("project_parent").DefaultValue = ""
        lTbl.Columns("project_requirement").DefaultValue = ""
        lTbl.Columns("project_type").DefaultValue = ""
        ' The currency, region and structure-unit keys default to the text "0", while the channel
        ' key defaults to an empty string, so code that tests for an unset key must handle both
        ' forms.
        lTbl.Columns("currency_id").DefaultValue = "0"
        lTbl.Columns("region_id").DefaultValue = "0"
        lTbl.Columns("strukturunit_id").DefaultValue = "0"
        lTbl.Columns("channel_id").DefaultValue = ""
        ' The interval column is a String, so the numeric default 0 is converted and stored as the
        ' text "0".
        lTbl.Columns("project_interval").DefaultValue = 0
        lTbl.Columns("project_qty").DefaultValue = 0
        lTbl.Columns("project_unitprice").DefaultValue = 0
        lTbl.Columns("project_unitid").DefaultValue = ""
        ' Progress percentage and progress date default to 0 and to the table's build time, even
        ' for a project that has no progress entry yet.
        lTbl.Columns("projectprogress_percentage").DefaultValue = 0
        lTbl.Columns("projectprogress_date").DefaultValue = Now
        ' The two revision sets each repeat the local amount, foreign amount and exchange rate,
        ' and all of them start at 0, so an unrevised record cannot be told apart from one revised
        ' to zero.
        lTbl.Columns("project_idr_rev1").DefaultValue = 0
        lTbl.Columns("project_foreign_rev1").DefaultValue = 0
        lTbl.Columns("project_foreignrate_rev1").DefaultValue = 0
        lTbl.Columns("project_idr_rev2").DefaultValue = 0
        lTbl.Columns("project_foreign_rev2").DefaultValue = 0
        lTbl.Columns("project_foreignrate_rev2").DefaultValue = 0
        ' As with the group flag, 0 is converted to False for the Boolean approval column.
        lTbl.Columns("project_isapproved").DefaultValue = 0
        lTbl.Columns("projectprogress_descr").DefaultValue = ""
        ' requirement_name is present only in the project table, not in the template table below.
        lTbl.Columns("requirement_name").DefaultValue = ""

        Return lTbl
    End Function

    ''' <summary>
    ''' Returns a new, row-free template table with 38 columns. It follows the project layout with a
    ''' projecttemplate_ prefix, but it has no weight or requirement_name column. The currency,
    ''' region, structure-unit, channel and progress columns keep their unprefixed names, so rows
    ''' can be mapped to the project table by name for those fields only.
    ''' </summary>
    Public Shared Function CreateTblMstProjectTemplate() As DataTable
        Dim lTbl As DataTable
        lTbl = New DataTable

        lTbl.Columns.Clear()
        lTbl.Columns.Add(New DataColumn("projecttemplate_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_idext", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_date", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_name", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_descr", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_createdate", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_createby", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_modifydate", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_modifyby", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_isclosed", GetType(Int16)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_isgroup", GetType(Boolean)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_datestart", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_duration", GetType(Int64)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_idr", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_foreign", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_foreignrate", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_path", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_parent", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_requirement", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_type", GetType(String)))
        lTbl.Columns.Add(New DataColumn("currency_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("region_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("channel_id", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_interval", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_qty", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_unitprice", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_unitid", GetType(String)))
        lTbl.Columns.Add(New DataColumn("projectprogress_percentage", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projectprogress_date", GetType(DateTime)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_idr_rev1", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_foreign_rev1", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_foreignrate_rev1", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_idr_rev2", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_foreign_rev2", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_foreignrate_rev2", GetType(Decimal)))
        lTbl.Columns.Add(New DataColumn("projecttemplate_isapproved", GetType(Boolean)))
        lTbl.Columns.Add(New DataColumn("projectprogress_descr", GetType(String)))

        ' menetapkan nilai default
        lTbl.Columns("projecttemplate_id").DefaultValue = ""
        lTbl.Columns("projecttemplate_idext").DefaultValue = ""
        ' As in the project table, every date default is the single moment at which this table was
        ' built.
        lTbl.Columns("projecttemplate_date").DefaultValue = Now
        lTbl.Columns("projecttemplate_name").DefaultValue = ""
        lTbl.Columns("projecttemplate_descr").DefaultValue = ""
        lTbl.Columns("projecttemplate_createdate").DefaultValue = Now
        lTbl.Columns("projecttemplate_createby").DefaultValue = ""
        lTbl.Columns("projecttemplate_modifydate").DefaultValue = Now
        lTbl.Columns("projecttemplate_modifyby").DefaultValue = ""
        lTbl.Columns("projecttemplate_isclosed").DefaultValue = 0
        lTbl.Columns("projecttemplate_isgroup").DefaultValue = 0
        lTbl.Columns("projecttemplate_datestart").DefaultValue = Now
        lTbl.Columns("projecttemplate_duration").DefaultValue = 0
        lTbl.Columns("projecttemplate_idr").DefaultValue = 0
        lTbl.Columns("projecttemplate_foreign").DefaultValue = 0
        lTbl.Columns("projecttemplate_foreignrate").DefaultValue = 0
        lTbl.Columns("projecttemplate_path").DefaultValue = ""
        lTbl.Columns("projecttemplate_parent").DefaultValue = ""
        lTbl.Columns("projecttemplate_requirement").DefaultValue = ""
        lTbl.Columns("projecttemplate_type").DefaultValue = ""
        lTbl.Columns("currency_id").DefaultValue = "0"
        lTbl.Columns("region_id").DefaultValue = "0"
        lTbl.Columns("strukturunit_id").DefaultValue = "0"
        lTbl.Columns("channel_id").DefaultValue = ""
        ' The String interval column again receives the converted text "0".
        lTbl.Columns("projecttemplate_interval").DefaultValue = 0
        lTbl.Columns("projecttemplate_qty").DefaultValue = 0
        lTbl.Columns("projecttemplate_unitprice").DefaultValue = 0
        lTbl.Columns("projecttemplate_unitid").DefaultValue = ""
        lTbl.Columns("projectprogress_percentage").DefaultValue = 0
        lTbl.Columns("projectprogress_date").DefaultValue = Now
        lTbl.Columns("projecttemplate_idr_rev1").DefaultValue = 0
        lTbl.Columns("projecttemplate_foreign_rev1").DefaultValue = 0
        lTbl.Columns("projecttemplate_foreignrate_rev1").DefaultValue = 0
        lTbl.Columns("projecttemplate_idr_rev2").DefaultValue = 0
        lTbl.Columns("projecttemplate_foreign_rev2").DefaultValue = 0
        lTbl.Columns("projecttemplate_foreignrate_rev2").DefaultValue = 0
        lTbl.Columns("projecttemplate_isapproved").DefaultValue = 0
        lTbl.Columns("projectprogress_descr").DefaultValue = ""

        Return lTbl
    End Function

#End Region

    ''' <summary>
    ''' Each click flips the search panel. For example, if the panel was hidden, it becomes visible,
    ''' FILTER_QUERY_MODE becomes True and the toolbar button shows as checked. A second click
    ''' reverses all three.
    ''' </summary>
    Public Overrides Function btnQuery_Click() As Boolean

        PnlDfSearch.Visible = Not PnlDfSearch.Visible

        ' The flag and the check state are set from the panel's new visibility, not from their own
        ' earlier values, so they cannot drift out of step with the panel.
        If PnlDfSearch.Visible Then
            FILTER_QUERY_MODE = True
            tbtnQuery.CheckState = CheckState.Checked
        Else
            FILTER_QUERY_MODE = False
            tbtnQuery.CheckState = CheckState.Unchecked
        End If

        ' The base handler runs only after the flag is updated, so any base logic that reads
        ' FILTER_QUERY_MODE sees the new mode.
        Return MyBase.btnQuery_Click()
    End Function

    ''' <summary>
    ''' Shows the wait cursor while the form-specific new-data routine runs, then restores the arrow
    ''' cursor and returns whatever the base handler returns.
    ''' </summary>
    Public Overrides Function btnNew_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        Dim msg As String
        If ftabMain.SelectedIndex <> 0 Then
            msg = "Data has been changed. " & vbCrLf & "Save data changes ?"
        End If

        ' The arrow cursor is restored only after this call returns. If the call throws, the wait
        ' cursor stays and the base handler is not reached.
        uiTrnMaster_Project_NewData()

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnNew_Click()
    End Function

    ''' <summary>
    ''' Same sequence as the new handler, but it runs the form's retrieve routine before the base
    ''' load handler.
    ''' </summary>
    Public Overrides Function btnLoad_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        uiTrnMaster_Project_Retrieve()


        Me.Cursor = Cursors.Arrow

        Return MyBase.btnLoad_Click()
    End Function

    Public Overrides Function btnSave_Click() As Boolean

        ' When the validation routine returns True, the handler returns True at once. Nothing is
        ' saved, the cursor is not changed and the base save handler is skipped.
        If uiTrnMaster_Project_FormError() Then
            Return True

        Else
            Me.Cursor = Cursors.WaitCursor

            ' The save routine runs only after validation returns False, with the wait cursor
            ' shown for its duration.
            uiTrnMaster_Project_Save()

            Me.Cursor = Cursors.Arrow

        End If

        ' This point is reached only on the path where validation returned False, so the base save
        ' handler runs after the form's own save.
        Return MyBase.btnSave_Click()
    End Function

    ''' <summary>
    ''' The wait cursor is set and cleared with no work between them, so printing is left entirely
    ''' to the base handler, whose result is returned.
    ''' </summary>
    Public Overrides Function btnPrint_Click() As Boolean

        Me.Cursor = Cursors.WaitCursor

        Me.Cursor = Cursors.Arrow
        Return MyBase.btnPrint_Click()
    End Function

End Class
