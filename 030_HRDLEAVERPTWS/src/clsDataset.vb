''' <summary>
''' Defines the empty in-memory schema for budget project rows, with the column types and new-row
''' defaults. A shared factory method builds it, so no instance is needed and each call returns a
''' new table.
''' </summary>
Public Class clsDataset
    ''' <summary>
    ''' Builds an empty table with defaults for new rows. Now() is evaluated once, here, so every
    ''' row added later gets the table's creation time. The Boolean defaults of 0 become False. The
    ''' id defaults are "0", the same value the combo placeholder rows use.
    ''' </summary>
    Public Shared Function CreateTblMstBudgetproject() As DataTable
        Dim tm As New DataTable

        tm.Columns.Clear()
        ' Names here must match the DefaultValue lines below exactly, because those lines look
        ' columns up by name. A misspelled name there returns Nothing, and the line throws a
        ' NullReferenceException.
        tm.Columns.Add(New DataColumn("budgetproject_id", GetType(String)))
        tm.Columns.Add(New DataColumn("budgetproject_name", GetType(String)))
        tm.Columns.Add(New DataColumn("budgetproject_descr", GetType(String)))
        ' The budget amount is the only Decimal column. The ids, including the keys to other
        ' records, are all stored as strings.
        tm.Columns.Add(New DataColumn("budgetproject_anggaran", GetType(Decimal)))
        tm.Columns.Add(New DataColumn("budgetproject_isapproved", GetType(Boolean)))
        tm.Columns.Add(New DataColumn("budgetproject_isdisabled", GetType(Boolean)))
        tm.Columns.Add(New DataColumn("budgetproject_isclosed", GetType(Boolean)))
        tm.Columns.Add(New DataColumn("budgetproject_createby", GetType(String)))
        tm.Columns.Add(New DataColumn("budgetproject_createdate", GetType(Date)))
        tm.Columns.Add(New DataColumn("budgetproject_modifyby", GetType(String)))
        tm.Columns.Add(New DataColumn("budgetproject_modifydate", GetType(Date)))
        tm.Columns.Add(New DataColumn("budgetprojectkerja_id", GetType(String)))
        tm.Columns.Add(New DataColumn("region_id", GetType(String)))
        tm.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        tm.Columns.Add(New DataColumn("channel_id", GetType(String)))
        tm.Columns.Add(New DataColumn("rowid", GetType(String)))

        tm.Columns("budgetproject_id").DefaultValue = ""
        tm.Columns("budgetproject_name").DefaultValue = ""
        tm.Columns("budgetproject_descr").DefaultValue = ""
        ' An Integer 0 assigned as DefaultValue is converted to the column's type, here Decimal 0.
        ' A value that cannot convert would throw when assigned.
        tm.Columns("budgetproject_anggaran").DefaultValue = 0
        tm.Columns("budgetproject_isapproved").DefaultValue = 0
        tm.Columns("budgetproject_isdisabled").DefaultValue = 0
        tm.Columns("budgetproject_isclosed").DefaultValue = 0
        tm.Columns("budgetproject_createby").DefaultValue = ""
        tm.Columns("budgetproject_createdate").DefaultValue = Now()
        tm.Columns("budgetproject_modifyby").DefaultValue = ""
        tm.Columns("budgetproject_modifydate").DefaultValue = Now()
        tm.Columns("budgetprojectkerja_id").DefaultValue = "0"
        tm.Columns("region_id").DefaultValue = "0"
        tm.Columns("strukturunit_id").DefaultValue = "0"
        ' Unlike the other id columns, channel_id and rowid default to an empty string, so a check
        ' for the "0" placeholder does not match their defaults.
        tm.Columns("channel_id").DefaultValue = ""
        tm.Columns("rowid").DefaultValue = ""
        Return tm
    End Function
End Class
