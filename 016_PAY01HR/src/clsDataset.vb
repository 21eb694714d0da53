''' <summary>
''' Factories for the part's table layouts: the employee (001's) and shift (027's) layouts, and the
''' payroll period (header) and its department lines (detail) that uiTrnPayroll binds.
''' </summary>
Public Class clsDataset
    ''' <summary>
    ''' Employee master layout. String columns default to "" and date columns to the moment the
    ''' table was built.
    ''' </summary>
    Public Shared Function CreateTblMstEmployee() As DataTable

        ' Each call returns a new, separate table with no rows, no primary key and no unique
        ' constraint, so duplicate employee_id values are accepted. Columns keep the order in
        ' which they are added here.
        Dim MTable As DataTable = New DataTable
        MTable.Columns.Clear()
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
        ' Height and weight are Decimal. The DefaultValue of 0 assigned below is converted to a
        ' Decimal zero, so a new row reads 0 rather than DBNull.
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
        ' This flag is Int64. Its default of 0 below is converted to an Int64 zero when it is
        ' assigned.
        MTable.Columns.Add(New DataColumn("employee_jamsostekflag", GetType(System.Int64)))
        MTable.Columns.Add(New DataColumn("employee_createdate", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("employee_modifyby", GetType(System.String)))
        MTable.Columns.Add(New DataColumn("employee_modifydate", GetType(System.DateTime)))
        MTable.Columns.Add(New DataColumn("employee_createby", GetType(System.String)))

        ' Defaults are set only after every column exists. Columns("name") returns Nothing for a
        ' name not yet added, and setting DefaultValue on Nothing would throw. A default fills a
        ' column only when a row is created without a value for it.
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
        ' Now is read separately for each assignment, so the created and modified defaults are
        ' fixed at build time. For example, a row added an hour after the table was built still
        ' reads the build time in both columns unless they are set.
        MTable.Columns("employee_createdate").DefaultValue = Now
        MTable.Columns("employee_modifyby").DefaultValue = ""
        MTable.Columns("employee_modifydate").DefaultValue = Now
        MTable.Columns("employee_createby").DefaultValue = ""
        ' The table is returned empty. Callers fill it or add rows themselves.
        Return MTable
    End Function

    ''' <summary>
    ''' Shift layout. Start and end times are kept as String, so the table does no time parsing or
    ''' range checks, and any text, including "", is accepted.
    ''' </summary>
    Public Shared Function CreateTblMstShift() As DataTable
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("shift_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("shift_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("shift_description", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("shift_starttime", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("shift_endtime", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("shift_isdisabled", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("shift_isgroup", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("shift_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("shift_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("shift_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("shift_modifydate", GetType(System.DateTime)))

        tbl.Columns("shift_id").DefaultValue = ""
        tbl.Columns("shift_name").DefaultValue = ""
        tbl.Columns("shift_description").DefaultValue = ""
        tbl.Columns("shift_starttime").DefaultValue = ""
        tbl.Columns("shift_endtime").DefaultValue = ""
        ' Both flags are Boolean columns given 0. DataColumn converts that default to False, so a
        ' new shift row reads False for both.
        tbl.Columns("shift_isdisabled").DefaultValue = 0
        tbl.Columns("shift_isgroup").DefaultValue = 0
        tbl.Columns("shift_createby").DefaultValue = ""
        ' Now() and Now are the same call, so the build-time rule described for the employee dates
        ' holds here too.
        tbl.Columns("shift_createdate").DefaultValue = Now()
        tbl.Columns("shift_modifyby").DefaultValue = ""
        tbl.Columns("shift_modifydate").DefaultValue = Now()

        Return tbl
    End Function

    ''' <summary>

    ''' <summary>A payroll period: month and year.</summary>
    Public Shared Function CreateTblTrnPayroll() As DataTable
        ' A period header holds only year and month, both strings with no defaults. A row built
        ' with NewRow holds DBNull in each until they are assigned.
        Dim tbl As New DataTable
        tbl.Columns.Add(New DataColumn("payroll_year", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("payroll_month", GetType(System.String)))
        Return tbl
    End Function

    ''' <summary>A period's line per department (or per employee picked by Row Add), posted or not.</summary>
    Public Shared Function CreateTblTrnPayrollDetil() As DataTable
        ' payroll_id is Int64. An id such as 2030031000 (year 2030, month 03, then 1000) would fit
        ' Int32 as well, but 2148011000 exceeds Int32.MaxValue (2147483647) and needs the wider
        ' type.
        Dim tbl As New DataTable
        tbl.Columns.Add(New DataColumn("payroll_id", GetType(System.Int64)))
        ' The generate handler writes obj_Year.Text and the month's SelectedValue into these
        ' String columns. Month 3 is therefore stored as "3", without the zero padding ("03") that
        ' the year-month id uses.
        tbl.Columns.Add(New DataColumn("payroll_year", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("payroll_month", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("department_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("department_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("isposted", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("payroll_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("payroll_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("payroll_modifydate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("payroll_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        ' Only isposted and employee_id get defaults. Every other column, including the create and
        ' modify dates, holds DBNull in a new row until it is set. employee_id starts as "", and
        ' the payroll screen's save path overwrites it on rows still in the Added state.
        tbl.Columns("isposted").DefaultValue = False
        tbl.Columns("employee_id").DefaultValue = ""
        Return tbl
    End Function
End Class
