''' <summary>
''' Factories for the empty table layouts. Each call builds a new DataTable, so callers never share
''' columns or rows through these methods. No primary key or unique constraint is set on any layout,
''' so duplicate ids are accepted.
''' </summary>
Public Class clsDataset
    ''' <summary>
    ''' Header layout for an absence/overtime entry. String columns default to "", so a row added
    ''' without values holds an empty string rather than DBNull.
    ''' </summary>
    Public Shared Function CreateTblTrnAbsenceovertime() As DataTable
        Dim MTable As DataTable = New DataTable
        MTable.Columns.Clear()

        ' Columns are added in this order, so their ordinal positions are fixed by it.
        ' absenceovertime_id is column 0 and absenceovertime_createby, added last, is column 10.
        ' Code that reads rows by index, or passes a value array to Rows.Add, must follow this
        ' order.
        MTable.Columns.Add(New DataColumn("absenceovertime_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("office_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("division_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("department_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("unit_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        ' The audit columns run createdate, modifyby, modifydate, createby, so a value array
        ' filling them by position must keep this interleaved order rather than grouping the two
        ' dates together.
        MTable.Columns.Add(New DataColumn("absenceovertime_createdate", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("absenceovertime_modifyby", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absenceovertime_modifydate", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("absenceovertime_createby", GetType(System.String)))

        ' DefaultValue is copied into each row created through NewRow. It also fills the trailing
        ' columns left out when Rows.Add gets a shorter value array. A value assigned explicitly
        ' replaces it. AllowDBNull keeps its default of True, so DBNull can still be stored over
        ' these defaults.
        MTable.Columns("absenceovertime_id").DefaultValue = ""
        MTable.Columns("office_id").DefaultValue = ""
        MTable.Columns("division_id").DefaultValue = ""
        MTable.Columns("department_id").DefaultValue = ""
        MTable.Columns("unit_id").DefaultValue = ""
        MTable.Columns("employee_personalid").DefaultValue = ""
        MTable.Columns("employee_name").DefaultValue = ""
        ' Now is read once, when the table is built. Every row added later takes that same
        ' timestamp, not the time it was inserted. A table kept open past midnight still stamps
        ' the earlier date.
        MTable.Columns("absenceovertime_createdate").DefaultValue = Now
        MTable.Columns("absenceovertime_modifyby").DefaultValue = ""
        ' Now is read again here, apart from the createdate default. The two defaults come from
        ' two reads of the clock a moment apart and need not be exactly equal.
        MTable.Columns("absenceovertime_modifydate").DefaultValue = Now
        MTable.Columns("absenceovertime_createby").DefaultValue = ""
        Return MTable
    End Function

    ''' <summary>
    ''' Detail layout. It repeats the absenceovertime_id column name from the header layout and adds
    ''' per-date hour values.
    ''' </summary>
    Public Shared Function CreateTblTrnAbsenceovertimedetail() As DataTable

        ' Nothing in this layout links a detail row to a header row. No DataRelation or foreign
        ' key constraint is created, so matching detail rows to their header by absenceovertime_id
        ' is left to the code that fills both tables.
        Dim MTable As DataTable = New DataTable
        MTable.Columns.Clear()
        MTable.Columns.Add(New DataColumn("absenceovertime_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absenceovertimedetail_id", GetType(System.String)))
        ' The default carries the full local time, not midnight. For example, a table built at
        ' 14:30 gives new rows that day at 14:30, so a comparison with a date-only value needs the
        ' Date part.
        MTable.Columns.Add(New DataColumn("absenceovertimedetail_date", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("absenceovertimedetail_hour", GetType(System.Decimal)))
        ' Nothing here ties totalhour to hour or to a sum over detail rows. Both start at 0 and
        ' hold whatever the filling code writes.
        MTable.Columns.Add(New DataColumn("absenceovertimedetail_totalhour", GetType(System.Decimal)))


        MTable.Columns("absenceovertime_id").DefaultValue = ""
        MTable.Columns("absenceovertimedetail_id").DefaultValue = ""
        MTable.Columns("absenceovertimedetail_date").DefaultValue = Now
        ' The integer 0 is converted to the Decimal column type, so new rows read 0 rather than
        ' DBNull.
        MTable.Columns("absenceovertimedetail_hour").DefaultValue = 0
        MTable.Columns("absenceovertimedetail_totalhour").DefaultValue = 0
        Return MTable
    End Function

    ''' <summary>
    ''' Employee master layout. String columns default to "" and date columns to the moment the
    ''' table was built.
    ''' </summary>
    Public Shared Function CreateTblMstEmployee() As DataTable

        Dim MTable As DataTable = New DataTable
        MTable.Columns.Clear()
        ' DataColumnCollection looks up names without regard to case, so Columns("Employee_ID")
        ' finds this same column.
        MTable.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_entrydate", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("employee_outdate", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("employee_placeofbirthid", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_dateofbirth", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("employee_gender", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_religion", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_maritalstatus", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_bloodtype", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_citizenship", GetType(System.String)))
        ' Height and weight are Decimal, so a value such as 172.5 keeps its fraction. A row whose
        ' value was never written reads 0.
        MTable.Columns.Add(New DataColumn("employee_height", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("employee_weight", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("employee_jamsostek", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_fingerid", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_idno", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_address1", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_address2", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_notelp1", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_notelp2", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_npwp", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("division_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("department_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("unit_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("grade_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("race_id", GetType(System.String)))
        ' employee_photo is a String column, so it holds text rather than binary data.
        MTable.Columns.Add(New DataColumn("employee_photo", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("position_id", GetType(System.String)))
        ' employee_deleted is the only column here with no DefaultValue. A new row holds DBNull in
        ' it until it is set, so check for DBNull before casting it to Boolean.
        MTable.Columns.Add(New DataColumn("employee_deleted", GetType(System.Boolean)))
        MTable.Columns.Add(New DataColumn("employeetype_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employeetypedetail_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("ptkp_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("office_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("company_id", GetType(System.String)))
        ' The jamsostek flag is Int64 rather than Boolean, so it can hold values other than 0 and
        ' 1. Its default of 0 is converted to Int64 0.
        MTable.Columns.Add(New DataColumn("employee_jamsostekflag", GetType(System.Int64)))
        MTable.Columns.Add(New DataColumn("employee_createdate", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("employee_modifyby", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_modifydate", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("employee_createby", GetType(System.String)))

        ' Each DefaultValue is set by column name. If a name in the Add list above is changed
        ' without changing it here, Columns(name) returns Nothing and this assignment throws a
        ' NullReferenceException when the table is built.
        MTable.Columns("employee_id").DefaultValue = ""
        MTable.Columns("employee_name").DefaultValue = ""
        MTable.Columns("employee_personalid").DefaultValue = ""
        ' An entry, out or birth date left unset reads as the build time of the table, not as
        ' empty.
        MTable.Columns("employee_entrydate").DefaultValue = Now
        MTable.Columns("employee_outdate").DefaultValue = Now
        MTable.Columns("employee_placeofbirthid").DefaultValue = ""
        MTable.Columns("employee_dateofbirth").DefaultValue = Now
        MTable.Columns("employee_gender").DefaultValue = ""
        MTable.Columns("employee_religion").DefaultValue = ""
        MTable.Columns("employee_maritalstatus").DefaultValue = ""
        MTable.Columns("employee_bloodtype").DefaultValue = ""
        MTable.Columns("employee_citizenship").DefaultValue = ""
        MTable.Columns("employee_height").DefaultValue = 0
        MTable.Columns("employee_weight").DefaultValue = 0
        MTable.Columns("employee_jamsostek").DefaultValue = ""
        MTable.Columns("employee_fingerid").DefaultValue = ""
        MTable.Columns("employee_idno").DefaultValue = ""
        MTable.Columns("employee_address1").DefaultValue = ""
        MTable.Columns("employee_address2").DefaultValue = ""
        MTable.Columns("employee_notelp1").DefaultValue = ""
        MTable.Columns("employee_notelp2").DefaultValue = ""
        MTable.Columns("employee_npwp").DefaultValue = ""
        MTable.Columns("division_id").DefaultValue = ""
        MTable.Columns("department_id").DefaultValue = ""
        MTable.Columns("unit_id").DefaultValue = ""
        MTable.Columns("grade_id").DefaultValue = ""
        MTable.Columns("race_id").DefaultValue = ""
        MTable.Columns("employee_photo").DefaultValue = ""
        MTable.Columns("position_id").DefaultValue = ""
        MTable.Columns("employeetype_id").DefaultValue = ""
        MTable.Columns("employeetypedetail_id").DefaultValue = ""
        MTable.Columns("ptkp_id").DefaultValue = ""
        MTable.Columns("office_id").DefaultValue = ""
        MTable.Columns("company_id").DefaultValue = ""
        MTable.Columns("employee_jamsostekflag").DefaultValue = 0
        MTable.Columns("employee_createdate").DefaultValue = Now
        MTable.Columns("employee_modifyby").DefaultValue = ""
        MTable.Columns("employee_modifydate").DefaultValue = Now
        MTable.Columns("employee_createby").DefaultValue = ""
        Return MTable
    End Function

    ''' <summary>
    ''' absence_tin and absence_tout are held as strings, not DateTime, so any time arithmetic on
    ''' them needs parsing first.
    ''' </summary>
    Public Shared Function CreateTblAbsence() As DataTable
        Dim MTable As DataTable = New DataTable
        MTable.Columns.Clear()
        ' The absence row carries the employee only through employee_fingerid and a copied
        ' employee_name. No key or relation to the employee layout is set, so a name here is not
        ' updated when the employee row changes.
        MTable.Columns.Add(New DataColumn("absence_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_fingerid", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absence_date", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("absence_tin", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absence_tout", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absence_code", GetType(System.String)))
        ' overtime is a Decimal held beside the string times. With its 0 default, a row that never
        ' had overtime written reads 0, not DBNull.
        MTable.Columns.Add(New DataColumn("overtime", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("absence_reason", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absence_description", GetType(System.String)))

        MTable.Columns("absence_id").DefaultValue = ""
        MTable.Columns("employee_fingerid").DefaultValue = ""
        MTable.Columns("employee_name").DefaultValue = ""
        MTable.Columns("absence_date").DefaultValue = Now
        MTable.Columns("absence_tin").DefaultValue = ""
        MTable.Columns("absence_tout").DefaultValue = ""
        MTable.Columns("absence_code").DefaultValue = ""
        MTable.Columns("overtime").DefaultValue = 0
        MTable.Columns("absence_reason").DefaultValue = ""
        MTable.Columns("absence_description").DefaultValue = ""
        Return MTable
    End Function

    ''' <summary>
    ''' Same first seven columns, types and defaults as CreateTblAbsence, without overtime,
    ''' absence_reason and absence_description.
    ''' </summary>
    Public Shared Function CreateTblAbsence_Temp() As DataTable
        Dim MTable As DataTable = New DataTable
        MTable.Columns.Clear()
        ' absence_id comes first here, as in CreateTblAbsence, so positional reads of columns 0 to
        ' 6 give the same fields in both layouts.
        MTable.Columns.Add(New DataColumn("absence_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_fingerid", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absence_date", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("absence_tin", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absence_tout", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absence_code", GetType(System.String)))


        MTable.Columns("absence_id").DefaultValue = ""
        MTable.Columns("employee_fingerid").DefaultValue = ""
        MTable.Columns("employee_name").DefaultValue = ""
        MTable.Columns("absence_date").DefaultValue = Now
        MTable.Columns("absence_tin").DefaultValue = ""
        MTable.Columns("absence_tout").DefaultValue = ""
        MTable.Columns("absence_code").DefaultValue = ""
        Return MTable
    End Function

    ''' <summary>
    ''' Per-day overtime layout. Each row names an absence row through absence_id and an employee
    ''' through employee_fingerid. Clock-in and clock-out are kept as strings, with two flags and
    ''' two Decimal amounts. No key, relation or constraint ties these ids to the other layouts.
    ''' </summary>
    Public Shared Function CreateTblAbsenceovertime() As DataTable
        Dim MTable As DataTable = New DataTable
        MTable.Columns.Clear()
        MTable.Columns.Add(New DataColumn("absenceovertime_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absence_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_fingerid", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absenceovertime_date", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("absenceovertime_tin", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absenceovertime_tout", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absenceovertime_isholiday", GetType(System.Boolean)))
        MTable.Columns.Add(New DataColumn("absenceovertime_ismanual", GetType(System.Boolean)))
        ' Total and duration are both Decimal and start at 0. This layout computes neither from
        ' tin and tout, so any link between the four columns comes from the code that fills them.
        MTable.Columns.Add(New DataColumn("absenceovertime_totalovertime", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("absenceovertime_durationovertime", GetType(System.Decimal)))

        MTable.Columns("absenceovertime_id").DefaultValue = ""
        MTable.Columns("absence_id").DefaultValue = ""
        MTable.Columns("employee_fingerid").DefaultValue = ""
        MTable.Columns("absenceovertime_date").DefaultValue = Now
        MTable.Columns("absenceovertime_tin").DefaultValue = ""
        MTable.Columns("absenceovertime_tout").DefaultValue = ""
        ' The integer 0 is converted to Boolean, so both flags start as False.
        MTable.Columns("absenceovertime_isholiday").DefaultValue = 0
        MTable.Columns("absenceovertime_ismanual").DefaultValue = 0
        MTable.Columns("absenceovertime_totalovertime").DefaultValue = 0
        MTable.Columns("absenceovertime_durationovertime").DefaultValue = 0
        Return MTable
    End Function

    ''' <summary>
    ''' Same columns, types and defaults as CreateTblAbsenceovertime. A change to one layout is not
    ''' carried over to the other.
    ''' </summary>
    Public Shared Function CreateTblAbsenceSearch() As DataTable
        Dim MTable As DataTable = New DataTable
        MTable.Columns.Clear()
        ' Because names and order match CreateTblAbsenceovertime column for column, values copied
        ' between the two tables give the same result by position as by name.
        MTable.Columns.Add(New DataColumn("absenceovertime_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absence_id", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_fingerid", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absenceovertime_date", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("absenceovertime_tin", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absenceovertime_tout", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("absenceovertime_isholiday", GetType(System.Boolean)))
        MTable.Columns.Add(New DataColumn("absenceovertime_ismanual", GetType(System.Boolean)))
        MTable.Columns.Add(New DataColumn("absenceovertime_totalovertime", GetType(System.Decimal)))
        MTable.Columns.Add(New DataColumn("absenceovertime_durationovertime", GetType(System.Decimal)))

        MTable.Columns("absenceovertime_id").DefaultValue = ""
        MTable.Columns("absence_id").DefaultValue = ""
        MTable.Columns("employee_fingerid").DefaultValue = ""
        MTable.Columns("absenceovertime_date").DefaultValue = Now
        MTable.Columns("absenceovertime_tin").DefaultValue = ""
        MTable.Columns("absenceovertime_tout").DefaultValue = ""
        ' DefaultValue converts its value to the column's DataType when it is assigned. A default
        ' the type cannot take therefore fails here, when the table is built, rather than when a
        ' row is added.
        MTable.Columns("absenceovertime_isholiday").DefaultValue = 0
        MTable.Columns("absenceovertime_ismanual").DefaultValue = 0
        MTable.Columns("absenceovertime_totalovertime").DefaultValue = 0
        MTable.Columns("absenceovertime_durationovertime").DefaultValue = 0
        Return MTable
    End Function
End Class
