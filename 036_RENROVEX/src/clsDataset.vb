''' <summary>
''' Builds blank, typed DataTable layouts on request, one shared function per layout, covering
''' welviren entries, pkwt headers, details and contracts, employee and salary records, overtime
''' lines and approvals, and pasal and warning-letter records. Every function follows the same
''' steps: it creates a new table, adds named columns with fixed types, sets a default on each
''' column, and returns the table. Nothing is stored between calls, so the functions can be called
''' in any order and each caller owns the table it gets back. Several layouts reuse a key column
''' such as welviren_id, pkwt_id, pasal_id or employee_pasalid, but no DataSet, DataRelation or
''' primary key ties them together here.
''' </summary>
Public Class clsDataset

#Region " Master Set "

    ''' <summary>
    ''' Layout that pairs a welviren_id with a pkwt_id and one employee, plus start and end dates and
    ''' create and modify stamps. All date defaults come from the single moment this function runs.
    ''' </summary>
    Public Shared Function CreateTblpkkuwt() As System.Data.DataTable
        ' Each call makes a fresh table with no TableName, key or constraint, so two callers never
        ' share rows, and duplicate welviren_id values are accepted.
        Dim pTable As DataTable = New DataTable
        ' The table was just created and has no columns, so Clear removes nothing. The Add calls
        ' below alone set the layout, and their order fixes each value's position when rows are
        ' filled through ItemArray or by index.
        pTable.Columns.Clear()
        pTable.Columns.Add(New System.Data.DataColumn("welviren_id", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("pkwt_id", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("employee_id", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("employee_personalid", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("employee_name", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("start_date", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("end_date", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_createby", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_createdate", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_modifyby", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_modifydate", GetType(DateTime)))

        ' Defaults only fill values that a caller leaves unset after NewRow. AllowDBNull stays
        ' true, so code can still store DBNull in any of these columns on purpose.
        pTable.Columns("welviren_id").DefaultValue = ""
        pTable.Columns("pkwt_id").DefaultValue = ""
        pTable.Columns("employee_id").DefaultValue = ""
        pTable.Columns("employee_personalid").DefaultValue = ""
        pTable.Columns("employee_name").DefaultValue = ""
        ' Now is read again on this line and on each later date line, so these defaults can differ
        ' by a few ticks. Each one stays fixed for the life of the table: if the table is built at
        ' 09:00, a row added at 10:00 still gets 09:00 unless the caller sets the value.
        pTable.Columns("start_date").DefaultValue = Now
        ' end_date gets the same moment as start_date, so a row that is never filled in has a
        ' zero-length range. Nothing here checks that end_date is not before start_date.
        pTable.Columns("end_date").DefaultValue = Now
        pTable.Columns("welviren_createby").DefaultValue = ""
        pTable.Columns("welviren_createdate").DefaultValue = Now
        pTable.Columns("welviren_modifyby").DefaultValue = ""
        pTable.Columns("welviren_modifydate").DefaultValue = Now


        Return pTable
    End Function

    ''' <summary>
    ''' Layout for a welviren entry of one employee and department, with a date, a description and
    ''' tipe_mail. String columns default to "" so new rows never hold DBNull there.
    ''' </summary>
    Public Shared Function CreateTblkkuwt() As System.Data.DataTable
        ' Unlike CreateTblpkkuwt, this layout has no pkwt_id or employee name. It links one
        ' employee_id to a department_id, and welviren_id is its only identifier.
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New System.Data.DataColumn("welviren_id", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("employee_id", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_date", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_desc", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("department_id", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_createdate", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_createby", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_modifydate", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_modifyby", GetType(String)))
        ' tipe_mail is free text with a blank default. No allowed values or length limit are set
        ' on the column.
        pTable.Columns.Add(New System.Data.DataColumn("tipe_mail", GetType(String)))

        pTable.Columns("welviren_id").DefaultValue = ""
        pTable.Columns("employee_id").DefaultValue = ""
        ' Now includes the time of day, so an unset welviren_date holds the build time, not
        ' midnight. Filters that compare whole dates must strip the time first.
        pTable.Columns("welviren_date").DefaultValue = Now
        pTable.Columns("welviren_desc").DefaultValue = ""
        pTable.Columns("department_id").DefaultValue = ""
        pTable.Columns("welviren_createdate").DefaultValue = Now
        pTable.Columns("welviren_createby").DefaultValue = ""
        pTable.Columns("welviren_modifydate").DefaultValue = Now
        pTable.Columns("welviren_modifyby").DefaultValue = ""
        pTable.Columns("tipe_mail").DefaultValue = ""

        Return pTable
    End Function

    ''' <summary>
    ''' Layout that carries welviren_id2 alongside welviren_id, with an employee name and an in and out
    ''' date. Creation and audit dates all default to the build moment.
    ''' </summary>
    Public Shared Function CreateTblMstWelviren2() As System.Data.DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        ' welviren_id2 is the first column and welviren_id the fourth. Code that fills rows by
        ' position must follow this order, not the order used by the other welviren layouts.
        pTable.Columns.Add(New System.Data.DataColumn("welviren_id2", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("employee_name", GetType(String)))
        ' datecreate is a separate column from welviren_createdate. Each gets its own Now default,
        ' so the two are not kept in step by anything here.
        pTable.Columns.Add(New System.Data.DataColumn("datecreate", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_id", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("date_in", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("date_out", GetType(DateTime)))

        pTable.Columns.Add(New System.Data.DataColumn("welviren_createby", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_createdate", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_modifyby", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_modifydate", GetType(DateTime)))

        pTable.Columns("welviren_id2").DefaultValue = ""
        pTable.Columns("employee_name").DefaultValue = ""
        pTable.Columns("datecreate").DefaultValue = Now
        pTable.Columns("welviren_id").DefaultValue = ""
        ' date_in and date_out start at about the same moment, so an unfilled row covers no time
        ' at all.
        pTable.Columns("date_in").DefaultValue = Now
        pTable.Columns("date_out").DefaultValue = Now


        pTable.Columns("welviren_createby").DefaultValue = ""
        pTable.Columns("welviren_createdate").DefaultValue = Now
        pTable.Columns("welviren_modifyby").DefaultValue = ""
        pTable.Columns("welviren_modifydate").DefaultValue = Now
        Return pTable
    End Function

    ''' <summary>
    ''' Detail-line layout for a welviren_id. kkuwtdetail_line is Long, thp is Decimal, and both start
    ''' at 0.
    ''' </summary>
    Public Shared Function CreateTblkkuwtconfirm() As System.Data.DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New System.Data.DataColumn("welviren_id", GetType(String)))
        ' The line column has no AutoIncrement and no key, so the caller must number lines itself,
        ' and two rows with the same welviren_id and line are both accepted.
        pTable.Columns.Add(New System.Data.DataColumn("kkuwtdetail_line", GetType(Long)))
        pTable.Columns.Add(New System.Data.DataColumn("employee_personalid", GetType(String)))
        ' Column lookups by name ignore case when no other column differs only in case, so
        ' "kkuwtdetail_name" also finds this column.
        pTable.Columns.Add(New System.Data.DataColumn("kkuwtdetail_Name", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("kkuwtdetail_in", GetType(DateTime)))
        ' thp is Decimal, so amounts keep exact base-10 values with no binary rounding.
        pTable.Columns.Add(New System.Data.DataColumn("thp", GetType(Decimal)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_createdate", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_createby", GetType(String)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_modifydate", GetType(DateTime)))
        pTable.Columns.Add(New System.Data.DataColumn("welviren_modifyby", GetType(String)))
        ' row_id is a plain string that defaults to blank. No uniqueness is enforced, so many new
        ' rows can share the empty value.
        pTable.Columns.Add(New System.Data.DataColumn("row_id", GetType(String)))

        pTable.Columns("welviren_id").DefaultValue = ""
        ' The Integer literal 0 is converted to the column's type when assigned as DefaultValue,
        ' so the line default is stored as a Long 0 and the thp default as a Decimal 0.
        pTable.Columns("kkuwtdetail_line").DefaultValue = 0
        pTable.Columns("employee_personalid").DefaultValue = ""
        pTable.Columns("kkuwtdetail_Name").DefaultValue = ""
        pTable.Columns("kkuwtdetail_in").DefaultValue = Now
        pTable.Columns("thp").DefaultValue = 0
        pTable.Columns("welviren_createdate").DefaultValue = Now
        pTable.Columns("welviren_createby").DefaultValue = ""
        pTable.Columns("welviren_modifydate").DefaultValue = Now
        pTable.Columns("welviren_modifyby").DefaultValue = ""
        pTable.Columns("row_id").DefaultValue = ""
        Return pTable
    End Function

    ''' <summary>
    ''' Lists employees under a pkwt_id with their in and out dates, and, unlike the other pkwt
    ''' detail layouts, includes both employee_id and employee_personalid.
    ''' </summary>
    Public Shared Function CreateTblemployeekkuwt() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_line", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_Name", GetType(String)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_in", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_out", GetType(DateTime)))

        pTable.Columns("pkwt_id").DefaultValue = ""
        pTable.Columns("pkwtdetail_line").DefaultValue = ""
        pTable.Columns("employee_id").DefaultValue = ""
        pTable.Columns("employee_personalid").DefaultValue = ""
        pTable.Columns("pkwtdetail_Name").DefaultValue = ""
        ' DateTime.Today is midnight of the current date, so these defaults have no time of day.
        ' The same-named columns in CreateTblPkwtdetail default to Now and so carry the build
        ' time.
        pTable.Columns("pkwtdetail_in").DefaultValue = DateTime.Today
        pTable.Columns("pkwtdetail_out").DefaultValue = DateTime.Today
        Return pTable
    End Function
    ''' <summary>
    ''' The pkwt header: pkwt_id, pkwt_date, pkwt_desc, department_id and the audit columns.
    ''' </summary>
    Public Shared Function CreateTblPkwt() As DataTable
        ' There is no Columns.Clear here. A new table is already empty, so the resulting layout is
        ' the same as in the other functions.
        Dim tmp As New DataTable
        tmp.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        ' pkwt_date defaults to the build time, including the time of day, as do the audit dates
        ' below.
        tmp.Columns.Add(New DataColumn("pkwt_date", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("pkwt_desc", GetType(String)))
        tmp.Columns.Add(New DataColumn("department_id", GetType(String)))
        ' The audit columns use a pkwt_ prefix, so code shared with the welviren layouts cannot
        ' read them by the same names.
        tmp.Columns.Add(New DataColumn("pkwt_createdate", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("pkwt_createby", GetType(String)))
        tmp.Columns.Add(New DataColumn("pkwt_modifydate", GetType(DateTime)))
        tmp.Columns.Add(New DataColumn("pkwt_modifyby", GetType(String)))

        tmp.Columns("pkwt_id").DefaultValue = ""
        tmp.Columns("pkwt_date").DefaultValue = Now
        tmp.Columns("pkwt_desc").DefaultValue = ""
        tmp.Columns("department_id").DefaultValue = ""
        tmp.Columns("pkwt_createdate").DefaultValue = Now
        tmp.Columns("pkwt_createby").DefaultValue = ""
        tmp.Columns("pkwt_modifydate").DefaultValue = Now
        tmp.Columns("pkwt_modifyby").DefaultValue = ""

        Return tmp
    End Function

    ''' <summary>
    ''' Detail lines under a pkwt_id, one per employee, keyed by employee_personalid rather than
    ''' employee_id, with a description and a no_keputusan text.
    ''' </summary>
    Public Shared Function CreateTblPkwtdetail() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        ' This Integer line column accepts duplicates and is not numbered automatically. The
        ' caller must assign 1, 2, 3 and so on in its own order.
        pTable.Columns.Add(New DataColumn("pkwtdetail_line", GetType(Integer)))
        pTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_Name", GetType(String)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_in", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_out", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_descr", GetType(String)))
        ' no_keputusan is an unchecked string that defaults to blank.
        pTable.Columns.Add(New DataColumn("no_keputusan", GetType(String)))


        pTable.Columns("pkwt_id").DefaultValue = ""
        pTable.Columns("pkwtdetail_line").DefaultValue = 0
        pTable.Columns("employee_personalid").DefaultValue = ""
        pTable.Columns("pkwtdetail_Name").DefaultValue = ""
        ' Now is used here, so an unset in or out value carries the time of day. For the same
        ' column names, CreateTblemployeekkuwt uses midnight.
        pTable.Columns("pkwtdetail_in").DefaultValue = Now
        pTable.Columns("pkwtdetail_out").DefaultValue = Now
        pTable.Columns("pkwtdetail_descr").DefaultValue = ""
        pTable.Columns("no_keputusan").DefaultValue = ""

        Return pTable
    End Function

    ''' <summary>
    ''' The widest layout, with 40 columns holding one employee's identity, personal data,
    ''' organisation links, tax and insurance fields, a deleted flag and audit stamps.
    ''' </summary>
    Public Shared Function CreateTblMstEmployee() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_name", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        ' An unset entry date becomes the moment the table was built, not the moment the row was
        ' added.
        pTable.Columns.Add(New DataColumn("employee_entrydate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_outdate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_placeofbirthid", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_dateofbirth", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_gender", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_religion", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_maritalstatus", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_bloodtype", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_citizenship", GetType(String)))
        ' Height and weight are Decimal and start at 0, so a row that was never filled reads as 0
        ' rather than DBNull.
        pTable.Columns.Add(New DataColumn("employee_height", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("employee_weight", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("employee_jamsostek", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_fingerid", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_idno", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_address1", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_address2", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_notelp1", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_notelp2", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_npwp", GetType(String)))
        pTable.Columns.Add(New DataColumn("division_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("department_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("unit_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("grade_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("race_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_photo", GetType(String)))
        pTable.Columns.Add(New DataColumn("position_id", GetType(String)))
        ' employee_deleted is Boolean. Its 0 default below is converted to False, so new rows
        ' start as not deleted.
        pTable.Columns.Add(New DataColumn("employee_deleted", GetType(Boolean)))
        pTable.Columns.Add(New DataColumn("employeetype_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("employeetypedetail_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("ptkp_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("office_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        ' employee_jamsostekflag is a Long kept apart from the employee_jamsostek string, and it
        ' defaults to 0.
        pTable.Columns.Add(New DataColumn("employee_jamsostekflag", GetType(Long)))
        pTable.Columns.Add(New DataColumn("employee_createdate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_modifyby", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_modifydate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_createby", GetType(String)))


        pTable.Columns("employee_id").DefaultValue = ""
        pTable.Columns("employee_name").DefaultValue = ""
        pTable.Columns("employee_personalid").DefaultValue = ""
        pTable.Columns("employee_entrydate").DefaultValue = Now
        ' This is the only column that starts as DBNull. Readers must test IsNull before
        ' converting it, because CDate or DirectCast on DBNull.Value throws InvalidCastException.
        pTable.Columns("employee_outdate").DefaultValue = DBNull.Value
        pTable.Columns("employee_placeofbirthid").DefaultValue = ""
        ' The date of birth defaults to midnight today, so an unfilled row looks like a person
        ' born today.
        pTable.Columns("employee_dateofbirth").DefaultValue = DateTime.Today
        pTable.Columns("employee_gender").DefaultValue = ""
        pTable.Columns("employee_religion").DefaultValue = ""
        pTable.Columns("employee_maritalstatus").DefaultValue = ""
        pTable.Columns("employee_bloodtype").DefaultValue = ""
        pTable.Columns("employee_citizenship").DefaultValue = ""
        pTable.Columns("employee_height").DefaultValue = 0
        pTable.Columns("employee_weight").DefaultValue = 0
        pTable.Columns("employee_jamsostek").DefaultValue = ""
        pTable.Columns("employee_fingerid").DefaultValue = ""
        pTable.Columns("employee_idno").DefaultValue = ""
        pTable.Columns("employee_address1").DefaultValue = ""
        pTable.Columns("employee_address2").DefaultValue = ""
        pTable.Columns("employee_notelp1").DefaultValue = ""
        pTable.Columns("employee_notelp2").DefaultValue = ""
        pTable.Columns("employee_npwp").DefaultValue = ""
        pTable.Columns("division_id").DefaultValue = ""
        pTable.Columns("department_id").DefaultValue = ""
        pTable.Columns("unit_id").DefaultValue = ""
        pTable.Columns("grade_id").DefaultValue = ""
        pTable.Columns("race_id").DefaultValue = ""
        pTable.Columns("employee_photo").DefaultValue = ""
        pTable.Columns("position_id").DefaultValue = ""
        ' The Integer 0 is turned into the Boolean False when stored as the default.
        pTable.Columns("employee_deleted").DefaultValue = 0
        pTable.Columns("employeetype_id").DefaultValue = ""
        pTable.Columns("employeetypedetail_id").DefaultValue = ""
        pTable.Columns("ptkp_id").DefaultValue = ""
        pTable.Columns("office_id").DefaultValue = ""
        pTable.Columns("company_id").DefaultValue = ""
        pTable.Columns("employee_jamsostekflag").DefaultValue = 0
        pTable.Columns("employee_createdate").DefaultValue = Now
        pTable.Columns("employee_modifyby").DefaultValue = ""
        pTable.Columns("employee_modifydate").DefaultValue = Now
        pTable.Columns("employee_createby").DefaultValue = ""
        Return pTable
    End Function

    Public Shared Function CreateTblPkwtcontract() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("start_date", GetType(DateTime)))
        ' employee_entrydate sits between start_date and end_date, so fills by position must
        ' follow this order.
        pTable.Columns.Add(New DataColumn("employee_entrydate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("end_date", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_name", GetType(String)))
        ' The three salary amounts are Decimal with a default of 0. A row with only basic_salary
        ' set to 5000 therefore totals 5000 + 0 + 0 = 5000, with no DBNull in the sum.
        pTable.Columns.Add(New DataColumn("basic_salary", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("transport_salary", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("meal_salary", GetType(Decimal)))
        ' effective_date is a separate column from start_date. Both default to the build time, and
        ' nothing here relates the two.
        pTable.Columns.Add(New DataColumn("effective_date", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("pkwt_createby", GetType(String)))
        pTable.Columns.Add(New DataColumn("pkwt_createdate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("pkwt_modifyby", GetType(String)))
        pTable.Columns.Add(New DataColumn("pkwt_modifydate", GetType(DateTime)))

        pTable.Columns("pkwt_id").DefaultValue = ""
        pTable.Columns("start_date").DefaultValue = Now
        pTable.Columns("employee_entrydate").DefaultValue = Now
        pTable.Columns("end_date").DefaultValue = Now
        pTable.Columns("employee_id").DefaultValue = ""
        pTable.Columns("employee_name").DefaultValue = ""
        pTable.Columns("basic_salary").DefaultValue = 0
        pTable.Columns("transport_salary").DefaultValue = 0
        pTable.Columns("meal_salary").DefaultValue = 0
        pTable.Columns("effective_date").DefaultValue = Now
        pTable.Columns("pkwt_createby").DefaultValue = ""
        pTable.Columns("pkwt_createdate").DefaultValue = Now
        pTable.Columns("pkwt_modifyby").DefaultValue = ""
        pTable.Columns("pkwt_modifydate").DefaultValue = Now

        Return pTable
    End Function

    Public Shared Function CreateTblPkwtdetil() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        ' The line column is a Long that the caller numbers. Many component rows can share one
        ' pkwt_id.
        pTable.Columns.Add(New DataColumn("employeedetil_line", GetType(Long)))
        pTable.Columns.Add(New DataColumn("component_id", GetType(String)))
        ' Component amounts are Decimal with a default of 0, so a line added without an amount
        ' counts as zero.
        pTable.Columns.Add(New DataColumn("component_amount", GetType(Decimal)))
        ' Column lookups must use this exact spelling. Columns("...") returns Nothing for a name
        ' that does not match, and reading DefaultValue from Nothing throws
        ' NullReferenceException.
        pTable.Columns.Add(New DataColumn("empoyee_desc", GetType(String)))

        pTable.Columns("pkwt_id").DefaultValue = ""
        pTable.Columns("employeedetil_line").DefaultValue = 0
        pTable.Columns("component_id").DefaultValue = ""
        pTable.Columns("component_amount").DefaultValue = 0
        pTable.Columns("empoyee_desc").DefaultValue = ""
        Return pTable
    End Function

    Public Shared Function CreateEmployeesalary() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("pkwt_id", GetType(String)))
        ' pkwtdetail_line is an Integer here, the same as in CreateTblPkwtdetail and unlike the
        ' String in CreateTblemployeekkuwt.
        pTable.Columns.Add(New DataColumn("pkwtdetail_line", GetType(Integer)))
        pTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_Name", GetType(String)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_in", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("pkwtdetail_out", GetType(DateTime)))
        ' There are nine Decimal pay columns, gaji_pokok through tunj_telp, and each defaults to 0
        ' below. Summing across a row therefore never meets DBNull: gaji_pokok 3000 plus transport
        ' 200 with the rest unset gives 3200.
        pTable.Columns.Add(New DataColumn("gaji_pokok", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("transport", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("uang_makan", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("tunj_rj", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("tunj_ri", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("tunj_lahir", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("tunj_km", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("tunj_jabatan", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("tunj_telp", GetType(Decimal)))
        ' Birth date, gender, religion, address and phone numbers are carried as plain columns on
        ' each salary row. Nothing links them back to the CreateTblMstEmployee layout.
        pTable.Columns.Add(New DataColumn("employee_dateofbirth", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_gender", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_religion", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_address1", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_notelp1", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_notelp2", GetType(String)))

        pTable.Columns("pkwt_id").DefaultValue = ""
        pTable.Columns("pkwtdetail_line").DefaultValue = 0
        pTable.Columns("employee_id").DefaultValue = ""
        pTable.Columns("pkwtdetail_Name").DefaultValue = ""
        ' The in and out defaults use midnight today, like CreateTblemployeekkuwt, not the build
        ' time.
        pTable.Columns("pkwtdetail_in").DefaultValue = DateTime.Today
        pTable.Columns("pkwtdetail_out").DefaultValue = DateTime.Today
        pTable.Columns("gaji_pokok").DefaultValue = 0
        pTable.Columns("transport").DefaultValue = 0
        pTable.Columns("uang_makan").DefaultValue = 0
        pTable.Columns("tunj_rj").DefaultValue = 0
        pTable.Columns("tunj_ri").DefaultValue = 0
        pTable.Columns("tunj_lahir").DefaultValue = 0
        pTable.Columns("tunj_km").DefaultValue = 0
        pTable.Columns("tunj_jabatan").DefaultValue = 0
        pTable.Columns("tunj_telp").DefaultValue = 0
        pTable.Columns("employee_dateofbirth").DefaultValue = DateTime.Today
        pTable.Columns("employee_gender").DefaultValue = ""
        pTable.Columns("employee_religion").DefaultValue = ""
        pTable.Columns("employee_address1").DefaultValue = ""
        pTable.Columns("employee_notelp1").DefaultValue = ""
        pTable.Columns("employee_notelp2").DefaultValue = ""
        Return pTable
    End Function

    Public Shared Function CreateTblMstEmployeesalary() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        ' One row holds one component amount for one employee. With no key, the same employee_id
        ' and component_id pair can appear twice, and both rows are kept.
        pTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("employeesalary_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("employeesalary_type", GetType(String)))
        pTable.Columns.Add(New DataColumn("component_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("component_name", GetType(String)))
        ' The amount is Decimal and starts at 0. employeesalary_type and the groupschema columns
        ' are free text.
        pTable.Columns.Add(New DataColumn("employeesalary_amount", GetType(Decimal)))
        pTable.Columns.Add(New DataColumn("groupschema_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("groupschema_name", GetType(String)))


        pTable.Columns("employee_id").DefaultValue = ""
        pTable.Columns("employeesalary_id").DefaultValue = ""
        pTable.Columns("employeesalary_type").DefaultValue = ""
        pTable.Columns("component_id").DefaultValue = ""
        pTable.Columns("component_name").DefaultValue = ""
        pTable.Columns("employeesalary_amount").DefaultValue = 0
        pTable.Columns("groupschema_id").DefaultValue = ""
        pTable.Columns("groupschema_name").DefaultValue = ""

        Return pTable
    End Function

    Public Shared Function CreateTblOvertimedetail() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("Overtime_id", GetType(String)))
        ' The line column is a Long with no AutoIncrement, so the caller must number detail lines
        ' under each Overtime_id.
        pTable.Columns.Add(New DataColumn("Overtimedetail_line", GetType(Long)))
        pTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        pTable.Columns.Add(New DataColumn("Overtimedetail_Name", GetType(String)))
        ' In and out are Strings, not DateTime, so times are kept as text. Text comparison puts
        ' "10:00" before "9:00", so ordering by these columns needs a parse first.
        pTable.Columns.Add(New DataColumn("Overtimedetail_in", GetType(String)))
        pTable.Columns.Add(New DataColumn("Overtimedetail_out", GetType(String)))
        ' The quantity is a Long, so it holds whole numbers only, and it defaults to 0.
        pTable.Columns.Add(New DataColumn("Overtimedetail_qty", GetType(Long)))
        pTable.Columns.Add(New DataColumn("Overtimedetail_descr", GetType(String)))
        ' The defaults are set right after the columns are added and follow the same column order.
        pTable.Columns("Overtime_id").DefaultValue = ""
        pTable.Columns("Overtimedetail_line").DefaultValue = 0
        pTable.Columns("employee_personalid").DefaultValue = ""
        pTable.Columns("Overtimedetail_Name").DefaultValue = ""
        pTable.Columns("Overtimedetail_in").DefaultValue = ""
        pTable.Columns("Overtimedetail_out").DefaultValue = ""
        pTable.Columns("Overtimedetail_qty").DefaultValue = 0
        pTable.Columns("Overtimedetail_descr").DefaultValue = ""

        Return pTable
    End Function

    Public Shared Function CreateTblOvertimeapproval() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("Overtime_id", GetType(String)))
        ' line and seq are two separate Long columns, both defaulting to 0. Nothing here ties the
        ' sequence to the line number.
        pTable.Columns.Add(New DataColumn("Overtimeapproval_line", GetType(Long)))
        pTable.Columns.Add(New DataColumn("Overtimeapproval_seq", GetType(Long)))
        pTable.Columns.Add(New DataColumn("Overtimeapproval_action", GetType(String)))
        pTable.Columns.Add(New DataColumn("Overtimeapproval_header", GetType(String)))
        pTable.Columns.Add(New DataColumn("Overtimeapproval_name", GetType(String)))
        pTable.Columns.Add(New DataColumn("Overtimeapproval_position", GetType(String)))
        pTable.Columns.Add(New DataColumn("Overtimeapproval_username", GetType(String)))
        ' Overtimeapproval_iscommited is Boolean. Its 0 default is converted to False, so new
        ' approval rows start as not committed.
        pTable.Columns.Add(New DataColumn("Overtimeapproval_iscommited", GetType(Boolean)))
        pTable.Columns.Add(New DataColumn("Overtimeapproval_date", GetType(DateTime)))
        ' Overtimeapproval_value is a Long and starts at 0.
        pTable.Columns.Add(New DataColumn("Overtimeapproval_value", GetType(Long)))

        pTable.Columns("Overtime_id").DefaultValue = ""
        pTable.Columns("Overtimeapproval_line").DefaultValue = 0
        pTable.Columns("Overtimeapproval_seq").DefaultValue = 0
        pTable.Columns("Overtimeapproval_action").DefaultValue = ""
        pTable.Columns("Overtimeapproval_header").DefaultValue = ""
        pTable.Columns("Overtimeapproval_name").DefaultValue = ""
        pTable.Columns("Overtimeapproval_position").DefaultValue = ""
        pTable.Columns("Overtimeapproval_username").DefaultValue = ""
        pTable.Columns("Overtimeapproval_iscommited").DefaultValue = 0
        ' The approval date defaults to the build time even while iscommited is still False, so a
        ' date alone does not show that a step was approved.
        pTable.Columns("Overtimeapproval_date").DefaultValue = Now
        pTable.Columns("Overtimeapproval_value").DefaultValue = 0

        Return pTable
    End Function

    ''' <summary>
    ''' Letter layout for a welviren_id, with the employee, a position and an in and out date.
    ''' </summary>
    Public Shared Function CreateTblKkuwtletter() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("welviren_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("date_in", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("date_out", GetType(DateTime)))
        ' position_id is the only organisation field in this layout. The employee's name is not
        ' carried here.
        pTable.Columns.Add(New DataColumn("position_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("welviren_createby", GetType(String)))
        pTable.Columns.Add(New DataColumn("welviren_createdate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("welviren_modifyby", GetType(String)))
        pTable.Columns.Add(New DataColumn("welviren_modifydate", GetType(DateTime)))

        pTable.Columns("welviren_id").DefaultValue = ""
        pTable.Columns("employee_id").DefaultValue = ""
        ' date_in and date_out start at about the same build moment, so an unfilled letter covers
        ' no time.
        pTable.Columns("date_in").DefaultValue = Now
        pTable.Columns("date_out").DefaultValue = Now
        pTable.Columns("position_id").DefaultValue = ""
        pTable.Columns("welviren_createby").DefaultValue = ""
        pTable.Columns("welviren_createdate").DefaultValue = Now
        pTable.Columns("welviren_modifyby").DefaultValue = ""
        pTable.Columns("welviren_modifydate").DefaultValue = Now
        Return pTable
    End Function

    ''' <summary>
    ''' Header layout for a pasal, holding a name, a pasal_huruf text and a description, with
    ''' pasal_-prefixed audit columns.
    ''' </summary>
    Public Shared Function CreateTblRenroVex() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("pasal_id", GetType(String)))
        pTable.Columns.Add(New DataColumn("pasal_name", GetType(String)))
        ' pasal_huruf is a free string with a blank default. No length or allowed values are set.
        pTable.Columns.Add(New DataColumn("pasal_huruf", GetType(String)))
        pTable.Columns.Add(New DataColumn("pasal_descr", GetType(String)))
        pTable.Columns.Add(New DataColumn("pasal_createdate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("pasal_createby", GetType(String)))
        pTable.Columns.Add(New DataColumn("pasal_modifydate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("pasal_modifyby", GetType(String)))

        pTable.Columns("pasal_id").DefaultValue = ""
        pTable.Columns("pasal_name").DefaultValue = ""
        pTable.Columns("pasal_huruf").DefaultValue = ""
        pTable.Columns("pasal_descr").DefaultValue = ""
        pTable.Columns("pasal_createdate").DefaultValue = Now
        pTable.Columns("pasal_createby").DefaultValue = ""
        pTable.Columns("pasal_modifydate").DefaultValue = Now
        pTable.Columns("pasal_modifyby").DefaultValue = ""

        Return pTable
    End Function

    Public Shared Function CreateTblRenroVexdetil() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("pasal_id", GetType(String)))
        ' pasal_line is a Long numbered by the caller. Together with pasal_id it identifies a
        ' detail line only by convention, since there is no key or relation.
        pTable.Columns.Add(New DataColumn("pasal_line", GetType(Long)))
        ' pasal_description is a different column from pasal_descr in the header layout, so code
        ' moving text between the two must map the names.
        pTable.Columns.Add(New DataColumn("pasal_description", GetType(String)))
        pTable.Columns.Add(New DataColumn("pasal_createby", GetType(String)))
        pTable.Columns.Add(New DataColumn("pasal_createdate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("pasal_modifyby", GetType(String)))
        pTable.Columns.Add(New DataColumn("pasal_modifydate", GetType(DateTime)))

        pTable.Columns("pasal_id").DefaultValue = ""
        pTable.Columns("pasal_line").DefaultValue = 0
        pTable.Columns("pasal_description").DefaultValue = ""
        pTable.Columns("pasal_createby").DefaultValue = ""
        pTable.Columns("pasal_createdate").DefaultValue = Now
        pTable.Columns("pasal_modifyby").DefaultValue = ""
        pTable.Columns("pasal_modifydate").DefaultValue = Now
        Return pTable
    End Function

    Public Shared Function CreateTblWarningletter() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        ' employee_pasalid is the same column name that CreateTblWarningletterdetail uses for its
        ' lines. Matching rows between the two tables is left to the caller.
        pTable.Columns.Add(New DataColumn("employee_pasalid", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_pasaldate", GetType(DateTime)))
        ' employee_enddate starts at about the same moment as employee_pasaldate, so an unset
        ' letter has a zero-length period.
        pTable.Columns.Add(New DataColumn("employee_enddate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_name", GetType(String)))
        ' employee_warning is free text that defaults to blank.
        pTable.Columns.Add(New DataColumn("employee_warning", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_createdate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_createby", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_modifyby", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_modifydate", GetType(DateTime)))

        pTable.Columns("employee_pasalid").DefaultValue = ""
        pTable.Columns("employee_pasaldate").DefaultValue = Now
        pTable.Columns("employee_enddate").DefaultValue = Now
        pTable.Columns("employee_personalid").DefaultValue = ""
        pTable.Columns("employee_name").DefaultValue = ""
        pTable.Columns("employee_warning").DefaultValue = ""
        pTable.Columns("employee_createdate").DefaultValue = Now
        pTable.Columns("employee_createby").DefaultValue = ""
        pTable.Columns("employee_modifyby").DefaultValue = ""
        pTable.Columns("employee_modifydate").DefaultValue = Now
        Return pTable

    End Function

    ''' <summary>
    ''' Lines of a warning letter. Each line links employee_pasalid and employee_pasalline to one
    ''' pasal_id. No relation enforces that the pasal_id exists in CreateTblRenroVex.
    ''' </summary>
    Public Shared Function CreateTblWarningletterdetail() As DataTable
        Dim pTable As DataTable = New DataTable
        pTable.Columns.Clear()
        pTable.Columns.Add(New DataColumn("employee_pasalid", GetType(String)))
        ' The line column is a Long with a default of 0 and is not numbered automatically. Two
        ' lines left unnumbered under one employee_pasalid would both hold 0.
        pTable.Columns.Add(New DataColumn("employee_pasalline", GetType(Long)))
        pTable.Columns.Add(New DataColumn("pasal_id", GetType(String)))
        ' The description defaults to blank, and the audit columns follow the employee_ prefix
        ' used by CreateTblWarningletter.
        pTable.Columns.Add(New DataColumn("employee_description", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_createdate", GetType(DateTime)))
        pTable.Columns.Add(New DataColumn("employee_createby", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_modifyby", GetType(String)))
        pTable.Columns.Add(New DataColumn("employee_modifydate", GetType(DateTime)))

        pTable.Columns("employee_pasalid").DefaultValue = ""
        pTable.Columns("employee_pasalline").DefaultValue = 0
        pTable.Columns("pasal_id").DefaultValue = ""
        pTable.Columns("employee_description").DefaultValue = ""
        pTable.Columns("employee_createdate").DefaultValue = Now
        pTable.Columns("employee_createby").DefaultValue = ""
        pTable.Columns("employee_modifyby").DefaultValue = ""
        pTable.Columns("employee_modifydate").DefaultValue = Now
        Return pTable
    End Function
#End Region

End Class
