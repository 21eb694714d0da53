''' <summary>
''' Every method builds and returns a new, empty DataTable on each call, so no two callers share a
''' table. No primary key or unique constraint is set anywhere, so nothing here rejects a duplicate
''' id. Defaults of Now and Date.Today are read once, when the method runs, and stored in
''' DefaultValue. Every row added to that table later gets that same instant, not the time the row
''' itself was added. A table kept open across midnight keeps filling in the earlier day's date.
''' </summary>
Public Class clsDataset

#Region "EMPLOYEE ADJSALARY"

    ''' <summary>
    ''' Builds the salary adjustment table. The seven Decimal amount columns all start at 0, so a
    ''' row added without amounts holds zeros rather than DBNull.
    ''' </summary>
    Public Shared Function CreateTblMstAdjustmentsalary() As DataTable
        ' Each call makes its own DataTable with no TableName set. Adding it to a DataSet gives it
        ' a generated name such as Table1, and writing it out as XML needs a name set first.
        ' Columns take ordinals in the order of the Add calls that follow, so employee_id is
        ' ordinal 0 and adjsalary_status ordinal 14 in this table's 15 columns. Code that reads a
        ' row by index depends on that order, so insert new columns at the end.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        ' Columns.Add throws DuplicateNameException if the same name is added twice, so each name
        ' in this list may appear only once. The name given here is also the one every
        ' DefaultValue line below and every reader of a row must use.
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        ' The seven amounts are Decimal, so adding them keeps exact decimal fractions: 0.1 plus
        ' 0.2 gives exactly 0.3, with no binary rounding as a Double column would give. A value
        ' set from a Double is converted to Decimal when stored.
        tbl.Columns.Add(New DataColumn("adjsalary_gadas", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("adjsalary_tudas", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("adjsalary_tupos", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("adjsalary_tukin", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("adjsalary_ths", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("adjsalary_tr", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("adjsalary_trans", GetType(System.Decimal)))
        ' This date gets no default below, so a new row holds DBNull here until a caller sets it.
        ' Read it with a DBNull check.
        tbl.Columns.Add(New DataColumn("adjsalary_effectivedate", GetType(System.DateTime)))
        ' The reference number is text, so a value such as "007" keeps its leading zeros. Its ""
        ' default, set below, lets a caller test an unset reference with a plain string comparison
        ' instead of a DBNull check.
        tbl.Columns.Add(New DataColumn("adjsalary_refrenceno", GetType(System.String)))
        ' The four audit columns of this table carry the employee_ prefix even though the table
        ' holds salary adjustments. Readers must use these names as they stand, since a name
        ' lookup that finds no column returns Nothing.
        tbl.Columns.Add(New DataColumn("employee_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_modifydate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("adjsalary_status", GetType(System.Boolean)))

        ' Each DefaultValue line finds its column by name. If the name matches no column added
        ' above, the lookup returns Nothing and the assignment throws NullReferenceException, so a
        ' rename must be made in both places. Defaults fill only rows created after they are set,
        ' and the table is still empty here, so every row made later by NewRow sees them.
        tbl.Columns("employee_id").DefaultValue = ""
        ' The Integer 0 is converted to the column's Decimal type when assigned, so a new row's
        ' amount reads back as 0 and needs no DBNull check. For example, a row with only
        ' adjsalary_gadas set to 1500000 sums to 1500000 across all seven amount columns, because
        ' the other six hold 0.
        tbl.Columns("adjsalary_gadas").DefaultValue = 0
        tbl.Columns("adjsalary_tudas").DefaultValue = 0
        tbl.Columns("adjsalary_tupos").DefaultValue = 0
        tbl.Columns("adjsalary_tukin").DefaultValue = 0
        tbl.Columns("adjsalary_ths").DefaultValue = 0
        tbl.Columns("adjsalary_tr").DefaultValue = 0
        tbl.Columns("adjsalary_trans").DefaultValue = 0
        tbl.Columns("adjsalary_refrenceno").DefaultValue = ""
        tbl.Columns("employee_createby").DefaultValue = ""
        tbl.Columns("employee_modifyby").DefaultValue = ""
        ' The Integer 0 is converted to False for this Boolean column.
        tbl.Columns("adjsalary_status").DefaultValue = 0
        ' Now is read here and again on the next line, so create and modify defaults can differ by
        ' a few ticks. Do not compare the two for equality to tell whether a row was edited.
        tbl.Columns("employee_createdate").DefaultValue() = Now
        tbl.Columns("employee_modifydate").DefaultValue() = Now

        ' The table leaves this method with its columns and defaults but no rows. Nothing in the
        ' class keeps a reference to it, so rows a caller adds and any later changes to its
        ' defaults stay in that caller's table alone.
        Return tbl
    End Function

#End Region


#Region "EMPLOYEE"

    ''' <summary>
    ''' Builds the employee master table. Every column has a default except race_name,
    ''' employee_costcenter and service_no. A new row holds DBNull in those three and "" or zero in
    ''' the other text and number columns.
    ''' </summary>
    Public Shared Function CreateTblMstEmployee() As DataTable
        ' The 52 columns added below run from employee_id at ordinal 0 to status_posisi at ordinal
        ' 51. The id columns such as division_id, grade_id and position_id are plain Strings with
        ' no DataRelation to any other table here, so an id is stored as given and not checked.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
        ' Both dates are DateTime, but only the entry date gets a real date as its default below.
        ' The out date is set to DBNull, so a row read before a caller sets it has a date on one
        ' side and null on the other.
        tbl.Columns.Add(New DataColumn("employee_entrydate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_outdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_placeofbirthid", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_dateofbirth", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_gender", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_religion", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_maritalstatus", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_bloodtype", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_citizenship", GetType(System.String)))
        ' Height and weight are Decimal and default to 0 below, so a row whose measurements were
        ' never entered reads the same as one with a measured 0. Any check for missing values has
        ' to test for 0.
        tbl.Columns.Add(New DataColumn("employee_height", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("employee_weight", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("employee_jamsostek", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_fingerid", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_idno", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_address1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_address2", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_notelp1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_notelp2", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_npwp", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("division_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("department_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("unit_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("grade_id", GetType(System.String)))
        ' race_id matches the race table's race_id only by equal strings. race_name is kept beside
        ' it as a copy and, unlike race_id, gets no default, so it reads as DBNull in a new row
        ' until a caller fills it.
        tbl.Columns.Add(New DataColumn("race_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("race_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_photo", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("position_id", GetType(System.String)))
        ' employee_deleted is only a flag. Setting it to True leaves the row in the table, so a
        ' view that should hide deleted employees needs a filter such as "employee_deleted =
        ' False".
        tbl.Columns.Add(New DataColumn("employee_deleted", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("employeetype_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetypedetail_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("ptkp_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("office_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("company_id", GetType(System.String)))
        ' This flag is Int64, not Boolean, so its default stays the number 0. Compare it to 0
        ' rather than to False.
        tbl.Columns.Add(New DataColumn("employee_jamsostekflag", GetType(System.Int64)))
        tbl.Columns.Add(New DataColumn("employee_costcenter", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_modifydate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_mail", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("service_no", GetType(System.String)))
        ' employee_bpjs is a Boolean flag, while the number next to it, bpjs_kesehatan_no, is a
        ' separate String. Setting one does not touch the other, so a row can hold True with an
        ' empty number, or False with a number filled in.
        tbl.Columns.Add(New DataColumn("employee_bpjs", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("bpjs_kesehatan_no", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_skno", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_status", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_mutationdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employee_kkno", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_cug", GetType(System.String)))
        ' status_posisi is the last column, at ordinal 51. It gets the literal False below, while
        ' the other flags here get 0. Both store the same Boolean False.
        tbl.Columns.Add(New DataColumn("status_posisi", GetType(System.Boolean)))

        ' All text ids and names start as "" rather than DBNull, so code can compare them to ""
        ' without a null check. The three exceptions named in the method summary still need one.
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employee_name").DefaultValue = ""
        tbl.Columns("employee_personalid").DefaultValue = ""
        ' Date.Today carries no time of day, unlike the Now used for createdate and modifydate
        ' below.
        tbl.Columns("employee_entrydate").DefaultValue = Date.Today
        ' This is the only date in this table that starts as DBNull rather than a date. Code that
        ' reads it must allow for null before converting it.
        tbl.Columns("employee_outdate").DefaultValue = DBNull.Value
        tbl.Columns("employee_placeofbirthid").DefaultValue = ""
        ' Date of birth starts as today's date, so an untouched row shows an age of zero rather
        ' than a missing value.
        tbl.Columns("employee_dateofbirth").DefaultValue = Date.Today
        tbl.Columns("employee_gender").DefaultValue = ""
        tbl.Columns("employee_religion").DefaultValue = ""
        tbl.Columns("employee_maritalstatus").DefaultValue = ""
        tbl.Columns("employee_bloodtype").DefaultValue = ""
        tbl.Columns("employee_citizenship").DefaultValue = ""
        ' The Integer 0 is converted to Decimal for both columns. A new row therefore reads back
        ' as 0, not as DBNull.
        tbl.Columns("employee_height").DefaultValue = 0
        tbl.Columns("employee_weight").DefaultValue = 0
        tbl.Columns("employee_jamsostek").DefaultValue = ""
        tbl.Columns("employee_fingerid").DefaultValue = ""
        tbl.Columns("employee_idno").DefaultValue = ""
        tbl.Columns("employee_address1").DefaultValue = ""
        tbl.Columns("employee_address2").DefaultValue = ""
        tbl.Columns("employee_notelp1").DefaultValue = ""
        tbl.Columns("employee_notelp2").DefaultValue = ""
        tbl.Columns("employee_npwp").DefaultValue = ""
        tbl.Columns("division_id").DefaultValue = ""
        tbl.Columns("department_id").DefaultValue = ""
        tbl.Columns("unit_id").DefaultValue = ""
        tbl.Columns("grade_id").DefaultValue = ""
        tbl.Columns("race_id").DefaultValue = ""
        tbl.Columns("employee_photo").DefaultValue = ""
        tbl.Columns("position_id").DefaultValue = ""
        ' The Integer 0 is converted to False for this Boolean column, so a new row starts as not
        ' deleted.
        tbl.Columns("employee_deleted").DefaultValue = 0
        tbl.Columns("employeetype_id").DefaultValue = ""
        tbl.Columns("employeetypedetail_id").DefaultValue = ""
        tbl.Columns("ptkp_id").DefaultValue = ""
        tbl.Columns("office_id").DefaultValue = ""
        tbl.Columns("company_id").DefaultValue = ""
        tbl.Columns("employee_jamsostekflag").DefaultValue = 0
        ' createdate and modifydate take Now with its time of day, while the entry and mutation
        ' dates take Date.Today. For a table built at 14:30, a new row's entry date is midnight of
        ' that day and its createdate is 14:30 of the same day.
        tbl.Columns("employee_createdate").DefaultValue = Now
        tbl.Columns("employee_modifyby").DefaultValue = ""
        tbl.Columns("employee_modifydate").DefaultValue = Now
        tbl.Columns("employee_createby").DefaultValue = ""
        tbl.Columns("employee_mail").DefaultValue = ""
        ' The Integer 0 becomes False for this Boolean column.
        tbl.Columns("employee_bpjs").DefaultValue = 0
        tbl.Columns("bpjs_kesehatan_no").DefaultValue = ""
        tbl.Columns("employee_skno").DefaultValue = ""
        tbl.Columns("employee_status").DefaultValue = ""
        ' Mutation date starts at today's date at midnight, the same as the entry date.
        tbl.Columns("employee_mutationdate").DefaultValue = Date.Today
        ' This is the last default set in the master table. Every column except race_name,
        ' employee_costcenter and service_no now has one, so a row from NewRow can be added and
        ' saved without filling the rest first.
        tbl.Columns("status_posisi").DefaultValue = False

        Return tbl
    End Function


    ''' <summary>
    ''' Builds the education history table. No DataRelation ties it to the master table, so rows
    ''' match only by equal employee_id strings.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeeeducation() As DataTable
        ' The education table has 12 columns, with employee_id at ordinal 0 and
        ' employeeeducation_id at ordinal 1. Nothing stops two rows from sharing both values, so a
        ' caller that wants one row per id must check for an existing row before adding.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeeducation_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeeducation_level", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeeducation_name", GetType(System.String)))
        ' The years are Int32, not dates, so the length of a course comes from subtraction. A
        ' start of 2015 and an end of 2019 give 4. A row with only the start set to 2015 gives 0
        ' minus 2015, that is -2015, because the end keeps its default of 0.
        tbl.Columns.Add(New DataColumn("employeeeducation_startyear", GetType(System.Int32)))
        tbl.Columns.Add(New DataColumn("employeeeducation_endyear", GetType(System.Int32)))
        tbl.Columns.Add(New DataColumn("employeeeducation_city", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeeducation_majoring", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeeducation_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeeducation_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeeeducation_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeeducation_modifydate", GetType(System.DateTime)))

        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeeeducation_id").DefaultValue = ""
        tbl.Columns("employeeeducation_level").DefaultValue = ""
        tbl.Columns("employeeeducation_name").DefaultValue = ""
        ' Years start at 0, not DBNull, so a missing year must be tested as 0. A sort by year puts
        ' unfilled rows first.
        tbl.Columns("employeeeducation_startyear").DefaultValue = 0
        tbl.Columns("employeeeducation_endyear").DefaultValue = 0
        tbl.Columns("employeeeducation_city").DefaultValue = ""
        tbl.Columns("employeeeducation_majoring").DefaultValue = ""
        tbl.Columns("employeeeducation_createby").DefaultValue = ""
        ' Now() with parentheses is the same call as the bare Now used in other methods. It is
        ' read once for this line and once more for the modifydate line below.
        tbl.Columns("employeeeducation_createdate").DefaultValue = Now()
        tbl.Columns("employeeeducation_modifyby").DefaultValue = ""
        tbl.Columns("employeeeducation_modifydate").DefaultValue = Now()

        Return tbl
    End Function

    ''' <summary>
    ''' Builds the training experience table. Start and end periods both default to today at
    ''' midnight, so a new row spans zero days until the end is set.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeetrainingexp() As DataTable
        ' The training experience table has 11 columns in the order added below, starting with
        ' employee_id. Its two period columns are DateTime, so a caller that sets only a year must
        ' pick a day for it.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetrainingexp_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetrainingexp_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetrainingexp_startperiod", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeetrainingexp_endperiod", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeetrainingexp_vendor", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetrainingexp_place", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetrainingexp_createby", GetType(System.String)))
        ' This column name has a doubled t after employee, unlike the other employeetrainingexp_
        ' columns of this table. The DefaultValue line below uses the same spelling, and any code
        ' that reads or writes this column must use it too, or the lookup returns Nothing.
        tbl.Columns.Add(New DataColumn("employeettrainingexp_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeetrainingexp_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetrainingexp_modifydate", GetType(System.DateTime)))

        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeetrainingexp_id").DefaultValue = ""
        tbl.Columns("employeetrainingexp_name").DefaultValue = ""
        ' Date.Today is read separately for the start and the end period. A table built just
        ' before midnight can therefore hold an end that is one day after its start.
        tbl.Columns("employeetrainingexp_startperiod").DefaultValue = Date.Today
        tbl.Columns("employeetrainingexp_endperiod").DefaultValue = Date.Today
        tbl.Columns("employeetrainingexp_vendor").DefaultValue = ""
        tbl.Columns("employeetrainingexp_place").DefaultValue = ""
        tbl.Columns("employeetrainingexp_createby").DefaultValue = ""
        tbl.Columns("employeettrainingexp_createdate").DefaultValue = Now()
        tbl.Columns("employeetrainingexp_modifyby").DefaultValue = ""
        tbl.Columns("employeetrainingexp_modifydate").DefaultValue = Now()

        Return tbl
    End Function


    ''' <summary>
    ''' Builds the family members table. Date of birth defaults to today's date, so an unfilled row
    ''' looks like a newborn rather than a missing date.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeefamily() As DataTable
        ' The family table has 16 columns, and every one gets a default below. A row from NewRow
        ' is therefore complete, with "" in each text field, today's date as date of birth and Now
        ' in both audit dates.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_type", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_gender", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_job", GetType(System.String)))
        ' Date of birth is a full DateTime. An age taken from it counts from today: a default row
        ' gives Today minus Date.Today, which is zero days, the same as a newborn entered today.
        tbl.Columns.Add(New DataColumn("employeefamily_dateofbirth", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeefamily_placeofbirth", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_phone", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_address", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_level", GetType(System.String)))
        ' Level and status are free Strings with "" as default. No list of allowed values is
        ' enforced here, so any text the caller sets is stored.
        tbl.Columns.Add(New DataColumn("employeefamily_status", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeefamily_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeefamily_modifydate", GetType(System.DateTime)))

        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeefamily_id").DefaultValue = ""
        tbl.Columns("employeefamily_type").DefaultValue = ""
        tbl.Columns("employeefamily_name").DefaultValue = ""
        tbl.Columns("employeefamily_gender").DefaultValue = ""
        tbl.Columns("employeefamily_job").DefaultValue = ""
        tbl.Columns("employeefamily_dateofbirth").DefaultValue = Date.Today
        tbl.Columns("employeefamily_placeofbirth").DefaultValue = ""
        tbl.Columns("employeefamily_phone").DefaultValue = ""
        tbl.Columns("employeefamily_address").DefaultValue = ""
        tbl.Columns("employeefamily_level").DefaultValue = ""
        tbl.Columns("employeefamily_status").DefaultValue = ""
        tbl.Columns("employeefamily_createby").DefaultValue = ""
        tbl.Columns("employeefamily_createdate").DefaultValue = Now()
        tbl.Columns("employeefamily_modifyby").DefaultValue = ""
        tbl.Columns("employeefamily_modifydate").DefaultValue = Now()

        Return tbl
    End Function


    ''' <summary>
    ''' Builds the work history table. The last salary is Decimal starting at 0, and both period
    ''' dates start at today, so a new row spans zero days.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeeworkexp() As DataTable
        ' The work history table has 11 columns, starting with employee_id and employeeworkexp_id.
        ' Like the other history tables, it has no key, so two rows with the same ids are both
        ' kept.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeworkexp_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeworkexp_company", GetType(System.String)))
        ' Both periods take Date.Today below, so a new row has equal start and end. A length
        ' computed as end minus start gives zero days until a caller sets them.
        tbl.Columns.Add(New DataColumn("employeeworkexp_startperiod", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeeworkexp_endperiod", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeeworkexp_lastposition", GetType(System.String)))
        ' Last salary is Decimal and its Integer 0 default is converted on assignment. An unfilled
        ' row therefore reads 0, not DBNull, and adding up a column of such rows needs no null
        ' guard.
        tbl.Columns.Add(New DataColumn("employeeworkexp_lastsalary", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("employeeworkexp_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeworkexp_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeeworkexp_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeworkexp_modifydate", GetType(System.DateTime)))

        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeeworkexp_id").DefaultValue = ""
        tbl.Columns("employeeworkexp_company").DefaultValue = ""
        tbl.Columns("employeeworkexp_startperiod").DefaultValue = Date.Today
        tbl.Columns("employeeworkexp_endperiod").DefaultValue = Date.Today
        tbl.Columns("employeeworkexp_lastposition").DefaultValue = ""
        tbl.Columns("employeeworkexp_lastsalary").DefaultValue = 0
        tbl.Columns("employeeworkexp_createby").DefaultValue = ""
        tbl.Columns("employeeworkexp_createdate").DefaultValue = Now()
        tbl.Columns("employeeworkexp_modifyby").DefaultValue = ""
        tbl.Columns("employeeworkexp_modifydate").DefaultValue = Now()

        Return tbl
    End Function


    ''' <summary>
    ''' Builds the employee relation table. Every text column starts as "", and both audit dates
    ''' take the Now read when this method runs.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeerelation() As DataTable
        ' The relation table has 11 columns. All seven text columns, employee_id included, start
        ' as "", so a row missing only its name still passes an IsDBNull check on every column.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerelation_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerelation_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerelation_relation", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerelation_address", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerelation_phone", GetType(System.String)))
        ' employeerelation_phone and employeerelation_phonenumber are two separate String columns,
        ' each with its own "" default. Writing one leaves the other as it was.
        tbl.Columns.Add(New DataColumn("employeerelation_phonenumber", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerelation_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerelation_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeerelation_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerelation_modifydate", GetType(System.DateTime)))

        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeerelation_id").DefaultValue = ""
        tbl.Columns("employeerelation_name").DefaultValue = ""
        tbl.Columns("employeerelation_relation").DefaultValue = ""
        tbl.Columns("employeerelation_address").DefaultValue = ""
        tbl.Columns("employeerelation_phone").DefaultValue = ""
        tbl.Columns("employeerelation_phonenumber").DefaultValue = ""
        tbl.Columns("employeerelation_createby").DefaultValue = ""
        tbl.Columns("employeerelation_createdate").DefaultValue = Now()
        tbl.Columns("employeerelation_modifyby").DefaultValue = ""
        tbl.Columns("employeerelation_modifydate").DefaultValue = Now()

        Return tbl
    End Function


    ''' <summary>
    ''' Builds the place-of-birth table. No constraint ties placeofbirth_id to
    ''' employee_placeofbirthid in the master table, so an id stored there is not checked against
    ''' this table.
    ''' </summary>
    Public Shared Function CreateTblMstPlaceofbirth() As DataTable
        ' The place-of-birth table has 8 columns. Its company_id is a String matched by equal text
        ' against the company_id columns of the other tables.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("placeofbirth_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("company_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("placeofbirth_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("placeofbirth_description", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("placeofbirth_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("placeofbirth_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("placeofbirth_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("placeofbirth_modifydate", GetType(System.DateTime)))

        tbl.Columns("placeofbirth_id").DefaultValue = ""
        tbl.Columns("company_id").DefaultValue = ""
        tbl.Columns("placeofbirth_name").DefaultValue = ""
        tbl.Columns("placeofbirth_description").DefaultValue = ""
        tbl.Columns("placeofbirth_createby").DefaultValue = ""
        tbl.Columns("placeofbirth_createdate").DefaultValue = Now()
        tbl.Columns("placeofbirth_modifyby").DefaultValue = ""
        tbl.Columns("placeofbirth_modifydate").DefaultValue = Now()

        Return tbl
    End Function

    ''' <summary>
    ''' Builds the race table. Both flags start as False through the converted 0.
    ''' </summary>
    Public Shared Function CreateTblMstRace() As DataTable
        ' The race table has 10 columns, with race_id at ordinal 0 and company_id last, at ordinal
        ' 9. Code that copies rows by ItemArray from a differently ordered source must map the
        ' columns by name.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("race_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("race_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("race_description", GetType(System.String)))
        ' Both flags are Boolean, so their Integer 0 defaults below are converted to False. A
        ' value read from them can be used directly in an If test once a caller has set it.
        tbl.Columns.Add(New DataColumn("race_isdisabled", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("race_isgroup", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("race_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("race_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("race_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("race_modifydate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("company_id", GetType(System.String)))

        tbl.Columns("race_id").DefaultValue = ""
        tbl.Columns("race_name").DefaultValue = ""
        tbl.Columns("race_description").DefaultValue = ""
        tbl.Columns("race_isdisabled").DefaultValue = 0
        tbl.Columns("race_isgroup").DefaultValue = 0
        tbl.Columns("race_createby").DefaultValue = ""
        tbl.Columns("race_createdate").DefaultValue = Now()
        tbl.Columns("race_modifyby").DefaultValue = ""
        tbl.Columns("race_modifydate").DefaultValue = Now()
        tbl.Columns("company_id").DefaultValue = ""

        Return tbl
    End Function

    ''' <summary>
    ''' Builds the training table. Hours are Int64 starting at 0, while employeetraining_point is a
    ''' String starting at "". Summing points needs a parse, and an empty value fails a numeric
    ''' parse.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeetraining() As DataTable
        ' The training table puts employeetraining_id at ordinal 0 and employee_id at ordinal 1,
        ' the reverse of the history tables above. Code that reads by index must use this table's
        ' own order.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employeetraining_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetraining_name", GetType(System.String)))
        ' Hours are Int64, and the Integer 0 default is widened to Int64 on assignment. A total
        ' over many rows has a very wide range before it could overflow.
        tbl.Columns.Add(New DataColumn("employeetraining_hour", GetType(System.Int64)))
        tbl.Columns.Add(New DataColumn("employeetraining_vendor", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetraining_trainer", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetraining_materitraining", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetraining_place", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetraining_location", GetType(System.String)))
        ' Start and end dates both default to Date.Today, so a new row spans zero days. A training
        ' that runs for several days needs the end set by the caller.
        tbl.Columns.Add(New DataColumn("employeetraining_startdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeetraining_enddate", GetType(System.DateTime)))
        ' Because points are text, summing them needs a parse of each value. Decimal.TryParse on
        ' "" returns False instead of throwing, so it can skip unfilled rows where Decimal.Parse
        ' would fail.
        tbl.Columns.Add(New DataColumn("employeetraining_point", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetraining_description", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetraining_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeetraining_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetraining_modifydate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeetraining_modifyby", GetType(System.String)))

        tbl.Columns("employeetraining_id").DefaultValue = ""
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeetraining_name").DefaultValue = ""
        tbl.Columns("employeetraining_hour").DefaultValue = 0
        tbl.Columns("employeetraining_vendor").DefaultValue = ""
        tbl.Columns("employeetraining_trainer").DefaultValue = ""
        tbl.Columns("employeetraining_materitraining").DefaultValue = ""
        tbl.Columns("employeetraining_place").DefaultValue = ""
        tbl.Columns("employeetraining_location").DefaultValue = ""
        tbl.Columns("employeetraining_startdate").DefaultValue = Date.Today
        tbl.Columns("employeetraining_enddate").DefaultValue = Date.Today
        tbl.Columns("employeetraining_point").DefaultValue = ""
        tbl.Columns("employeetraining_description").DefaultValue = ""
        tbl.Columns("employeetraining_createdate").DefaultValue = Now
        tbl.Columns("employeetraining_createby").DefaultValue = ""
        tbl.Columns("employeetraining_modifydate").DefaultValue = Now
        tbl.Columns("employeetraining_modifyby").DefaultValue = ""
        Return tbl
    End Function


#End Region

#Region "EMPLOYEE KEGIATAN"

#Region "EMPLOYEE SHIFT"

    ''' <summary>
    ''' Year and month are Strings defaulting to "", so sorting orders them as text. For example,
    ''' "10" comes before "2" unless months are zero-padded.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeeShift() As DataTable
        ' The shift header table has 6 columns: year, month and four audit columns. It holds no
        ' employee_id, so one row stands for a year and month as a whole, and the per-employee
        ' detail lives in the detil tables below.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employeeshift_year", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_month", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeeshift_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_modifydate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeeshift_modifyby", GetType(System.String)))


        ' Both year and month start as "", so a filter such as "employeeshift_year = '2024'" skips
        ' unfilled rows without needing a null test. Sorting by month puts "" first, then "1",
        ' "10", "11", "12", "2" and so on, unless values are zero-padded.
        tbl.Columns("employeeshift_year").DefaultValue = ""
        tbl.Columns("employeeshift_month").DefaultValue = ""
        tbl.Columns("employeeshift_createdate").DefaultValue = Now
        tbl.Columns("employeeshift_createby").DefaultValue = ""
        tbl.Columns("employeeshift_modifydate").DefaultValue = Now
        tbl.Columns("employeeshift_modifyby").DefaultValue = ""
        Return tbl
    End Function
#End Region

#Region "DETIL EMPLOYEESHIFT"

    ''' <summary>
    ''' Start and end times are Strings, so no time format is checked when a row is set. Comparing
    ''' them compares text, so "9:00" sorts after "17:00".
    ''' </summary>
    Public Shared Function CreateTblMstShift() As DataTable
        ' The shift master table has 11 columns. The start and end times are Strings, so a shift
        ' that runs past midnight, such as "22:00" to "06:00", is stored as given with nothing to
        ' reject the reverse order.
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
        ' Both flags are Boolean, and the Integer 0 becomes False on assignment. A new shift
        ' therefore starts enabled and not a group until a caller sets either flag.
        tbl.Columns("shift_isdisabled").DefaultValue = 0
        tbl.Columns("shift_isgroup").DefaultValue = 0
        tbl.Columns("shift_createby").DefaultValue = ""
        tbl.Columns("shift_createdate").DefaultValue = Now()
        tbl.Columns("shift_modifyby").DefaultValue = ""
        tbl.Columns("shift_modifydate").DefaultValue = Now()

        Return tbl
    End Function

    ''' <summary>
    ''' Beside year and month, 31 numbered String columns, employeeshift_1 to employeeshift_31,
    ''' cover the longest month. In a 30-day month employeeshift_31 keeps its "" default unless a
    ''' caller writes it. All 31 start as "", never DBNull, so an empty check must test for ""
    ''' rather than null.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeeShiftDetil() As DataTable
        ' The detil table has 36 columns: five leading columns, then one column per day of the
        ' month. It holds one row for each employee per year and month, and nothing here stops a
        ' second row for the same pair.
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        ' employee_name is kept beside employee_id in each row, so this table can be shown without
        ' a join to the master table.
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        ' employeeshift_id sits at ordinal 1, between employee_id and employee_name. Code that
        ' reads the name by index must use ordinal 2, not 1.
        tbl.Columns.Add(New DataColumn("employeeshift_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_year", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_month", GetType(System.String)))
        ' Day d of the month is stored in the column named "employeeshift_" followed by d with no
        ' zero padding, at ordinal d plus 4. Day 7 is "employeeshift_7" at ordinal 11, and day 31
        ' is at ordinal 35, the last column.
        tbl.Columns.Add(New DataColumn("employeeshift_1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_2", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_3", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_4", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_5", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_6", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_7", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_8", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_9", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_10", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_11", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_12", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_13", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_14", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_15", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_16", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_17", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_18", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_19", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_20", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_21", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_22", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_23", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_24", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_25", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_26", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_27", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_28", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_29", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_30", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_31", GetType(System.String)))

        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeeshift_id").DefaultValue = ""
        tbl.Columns("employee_name").DefaultValue = ""
        tbl.Columns("employeeshift_year").DefaultValue = ""
        tbl.Columns("employeeshift_month").DefaultValue = ""
        ' All 31 day columns default to "". A caller that fills a month of 28 days leaves days 29
        ' to 31 holding "", which reads the same as a day with no shift set.
        tbl.Columns("employeeshift_1").DefaultValue = ""
        tbl.Columns("employeeshift_2").DefaultValue = ""
        tbl.Columns("employeeshift_3").DefaultValue = ""
        tbl.Columns("employeeshift_4").DefaultValue = ""
        tbl.Columns("employeeshift_5").DefaultValue = ""
        tbl.Columns("employeeshift_6").DefaultValue = ""
        tbl.Columns("employeeshift_7").DefaultValue = ""
        tbl.Columns("employeeshift_8").DefaultValue = ""
        tbl.Columns("employeeshift_9").DefaultValue = ""
        tbl.Columns("employeeshift_10").DefaultValue = ""
        tbl.Columns("employeeshift_11").DefaultValue = ""
        tbl.Columns("employeeshift_12").DefaultValue = ""
        tbl.Columns("employeeshift_13").DefaultValue = ""
        tbl.Columns("employeeshift_14").DefaultValue = ""
        tbl.Columns("employeeshift_15").DefaultValue = ""
        tbl.Columns("employeeshift_16").DefaultValue = ""
        tbl.Columns("employeeshift_17").DefaultValue = ""
        tbl.Columns("employeeshift_18").DefaultValue = ""
        tbl.Columns("employeeshift_19").DefaultValue = ""
        tbl.Columns("employeeshift_20").DefaultValue = ""
        tbl.Columns("employeeshift_21").DefaultValue = ""
        tbl.Columns("employeeshift_22").DefaultValue = ""
        tbl.Columns("employeeshift_23").DefaultValue = ""
        tbl.Columns("employeeshift_24").DefaultValue = ""
        tbl.Columns("employeeshift_25").DefaultValue = ""
        tbl.Columns("employeeshift_26").DefaultValue = ""
        tbl.Columns("employeeshift_27").DefaultValue = ""
        tbl.Columns("employeeshift_28").DefaultValue = ""
        tbl.Columns("employeeshift_29").DefaultValue = ""
        tbl.Columns("employeeshift_30").DefaultValue = ""
        tbl.Columns("employeeshift_31").DefaultValue = ""
        Return tbl
    End Function

    ''' <summary>
    ''' Same column names, types and order as CreateTblMstEmployeeShiftDetil. Keep the two in step,
    ''' so that rows copied from one into the other line up column for column.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeeShiftDetil_Temp() As DataTable
        ' This builds a second table with the same 36-column layout as the detil table. Copying a
        ' row by ItemArray, or by ImportRow, lines up correctly only while both methods add the
        ' same columns in the same order.
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        ' The first five columns, employee_id, employeeshift_id, employee_name, year and month,
        ' sit at ordinals 0 to 4, as in the detil table. Any column added to one method must be
        ' added at the same place in the other.
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_year", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_month", GetType(System.String)))
        ' As in the detil table, day d sits at ordinal d plus 4, so day 1 is at ordinal 5 and day
        ' 31 at ordinal 35.
        tbl.Columns.Add(New DataColumn("employeeshift_1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_2", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_3", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_4", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_5", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_6", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_7", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_8", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_9", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_10", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_11", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_12", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_13", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_14", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_15", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_16", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_17", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_18", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_19", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_20", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_21", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_22", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_23", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_24", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_25", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_26", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_27", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_28", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_29", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_30", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeshift_31", GetType(System.String)))

        ' These defaults match the detil table one for one. Every column starts as "", so a row
        ' copied between the two tables keeps its empty days as "" on both sides.
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeeshift_id").DefaultValue = ""
        tbl.Columns("employee_name").DefaultValue = ""
        tbl.Columns("employeeshift_year").DefaultValue = ""
        tbl.Columns("employeeshift_month").DefaultValue = ""
        tbl.Columns("employeeshift_1").DefaultValue = ""
        tbl.Columns("employeeshift_2").DefaultValue = ""
        tbl.Columns("employeeshift_3").DefaultValue = ""
        tbl.Columns("employeeshift_4").DefaultValue = ""
        tbl.Columns("employeeshift_5").DefaultValue = ""
        tbl.Columns("employeeshift_6").DefaultValue = ""
        tbl.Columns("employeeshift_7").DefaultValue = ""
        tbl.Columns("employeeshift_8").DefaultValue = ""
        tbl.Columns("employeeshift_9").DefaultValue = ""
        tbl.Columns("employeeshift_10").DefaultValue = ""
        tbl.Columns("employeeshift_11").DefaultValue = ""
        tbl.Columns("employeeshift_12").DefaultValue = ""
        tbl.Columns("employeeshift_13").DefaultValue = ""
        tbl.Columns("employeeshift_14").DefaultValue = ""
        tbl.Columns("employeeshift_15").DefaultValue = ""
        tbl.Columns("employeeshift_16").DefaultValue = ""
        tbl.Columns("employeeshift_17").DefaultValue = ""
        tbl.Columns("employeeshift_18").DefaultValue = ""
        tbl.Columns("employeeshift_19").DefaultValue = ""
        tbl.Columns("employeeshift_20").DefaultValue = ""
        tbl.Columns("employeeshift_21").DefaultValue = ""
        tbl.Columns("employeeshift_22").DefaultValue = ""
        tbl.Columns("employeeshift_23").DefaultValue = ""
        tbl.Columns("employeeshift_24").DefaultValue = ""
        tbl.Columns("employeeshift_25").DefaultValue = ""
        tbl.Columns("employeeshift_26").DefaultValue = ""
        tbl.Columns("employeeshift_27").DefaultValue = ""
        tbl.Columns("employeeshift_28").DefaultValue = ""
        tbl.Columns("employeeshift_29").DefaultValue = ""
        tbl.Columns("employeeshift_30").DefaultValue = ""
        tbl.Columns("employeeshift_31").DefaultValue = ""
        Return tbl
    End Function
#End Region

#Region "EMPLOYEE EXIT"
    ''' <summary>
    ''' Builds the employee exit table. Unlike most tables here, createdate and modifydate default
    ''' to Date.Today, so they carry midnight rather than the time of entry.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeeexit() As DataTable
        ' The exit table has 12 columns. It keeps employee_name beside employee_id, so the name
        ' stored in a row stays as it was written, even after the master table's name for that id
        ' changes.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employeeexit_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeexit_status", GetType(System.String)))
        ' An Int64 starting at 0. No range is set, so a negative value is accepted.
        tbl.Columns.Add(New DataColumn("employeeexit_onleaveleft", GetType(System.Int64)))
        ' The out date is a DateTime with a Date.Today default. Comparing it with the master
        ' table's employee_outdate needs a DBNull check on the master side only, since that column
        ' starts as DBNull.
        tbl.Columns.Add(New DataColumn("employeeexit_outdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeeexit_description", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeexit_reason", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeexit_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeeexit_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeeexit_modifydate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeeexit_createby", GetType(System.String)))

        tbl.Columns("employeeexit_id").DefaultValue = ""
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employee_name").DefaultValue = ""
        tbl.Columns("employeeexit_status").DefaultValue = ""
        tbl.Columns("employeeexit_onleaveleft").DefaultValue = 0
        ' The out date starts at today, so a new exit row is dated the day the table was built
        ' unless a caller changes it.
        tbl.Columns("employeeexit_outdate").DefaultValue = Date.Today
        tbl.Columns("employeeexit_description").DefaultValue = ""
        tbl.Columns("employeeexit_reason").DefaultValue = ""
        ' Both audit dates here take Date.Today. A row made at 16:45 reads 00:00 of that day, so
        ' sorting several exit rows by createdate does not put same-day entries in time order.
        tbl.Columns("employeeexit_createdate").DefaultValue = Date.Today
        tbl.Columns("employeeexit_modifyby").DefaultValue = ""
        tbl.Columns("employeeexit_modifydate").DefaultValue = Date.Today
        tbl.Columns("employeeexit_createby").DefaultValue = ""
        Return tbl
    End Function
#End Region

#End Region


#Region "EMPLOYEE ASSET"
    ''' <summary>
    ''' Builds the asset handover table. assetdetail_isback starts False through the converted 0,
    ''' and assetdetail_date takes the Now read when this method runs.
    ''' </summary>
    Public Shared Function CreateTblMstAssetdetail() As DataTable
        ' The asset table has 6 columns and no audit columns. assetdetail_date is the only record
        ' of when a row was entered, and it holds the Now read when this method ran, not when the
        ' row was added.
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        tbl.Columns.Add(New DataColumn("assetdetail_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("asset_id", GetType(System.String)))
        ' assetdetail_isback is Boolean, and its 0 default below becomes False. A new handover row
        ' therefore counts as not returned until a caller sets the flag to True.
        tbl.Columns.Add(New DataColumn("assetdetail_isback", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("assetdetail_date", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("assetdetail_description", GetType(System.String)))

        tbl.Columns("assetdetail_id").DefaultValue = ""
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("asset_id").DefaultValue = ""
        tbl.Columns("assetdetail_isback").DefaultValue = 0
        tbl.Columns("assetdetail_date").DefaultValue = Now
        tbl.Columns("assetdetail_description").DefaultValue = ""
        Return tbl
    End Function
#End Region

#Region "EMPLOYEE COMPONENT"
    ''' <summary>
    ''' component_id is a String here but Int64 in CreateTblMstComponent. Matching rows across the
    ''' two tables needs a conversion, for example "12" to 12.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeesalary() As DataTable
        ' The employee salary table has 9 columns. Both component_name and groupschema_name are
        ' kept beside their ids as copies, so they can be shown without a lookup. They are not
        ' refreshed when the source names change.
        Dim tbl As New DataTable
        tbl.Columns.Clear()

        ' groupschema_name sits beside groupschema_id in the same way, and both start as "".
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeesalary_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeesalary_type", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("component_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("component_name", GetType(System.String)))
        ' Amount and multiple are both Decimal, so their product stays exact. For example, 2500000
        ' times 1.5 gives 3750000 with no rounding.
        tbl.Columns.Add(New DataColumn("employeesalary_amount", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("employeesalary_multiple", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("groupschema_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("groupschema_name", GetType(System.String)))


        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeesalary_id").DefaultValue = ""
        tbl.Columns("employeesalary_type").DefaultValue = ""
        tbl.Columns("component_id").DefaultValue = ""
        tbl.Columns("component_name").DefaultValue = ""
        tbl.Columns("employeesalary_amount").DefaultValue = 0
        ' A multiple of 0 times any amount gives 0, for example 0 × 5000000 = 0. A row left at its
        ' defaults adds nothing wherever the two are multiplied.
        tbl.Columns("employeesalary_multiple").DefaultValue = 0
        tbl.Columns("groupschema_id").DefaultValue = ""
        tbl.Columns("groupschema_name").DefaultValue = ""

        Return tbl
    End Function
#End Region

#Region "EMPLOYEE BANK"
    ''' <summary>
    ''' Builds the bank account table. The account number is a String, so leading zeros survive:
    ''' "0012345" stays seven characters.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeerekening() As DataTable
        ' The bank account table has 6 columns. bank_id and bank_name here differ from the bank
        ' table's Bank_id and Bank_name only in the case of the first letter.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerekening_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("bank_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("bank_name", GetType(System.String)))
        ' Storing the account number as String keeps it apart from numeric handling. Sorting it
        ' sorts text, so "10" comes before "9".
        tbl.Columns.Add(New DataColumn("employeerekening_no", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeerekening_cabangbank", GetType(System.String)))


        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employeerekening_id").DefaultValue = ""
        tbl.Columns("bank_id").DefaultValue = ""
        tbl.Columns("bank_name").DefaultValue = ""
        tbl.Columns("employeerekening_no").DefaultValue = ""
        tbl.Columns("employeerekening_cabangbank").DefaultValue = ""

        Return tbl
    End Function
#End Region

    ''' <summary>
    ''' Builds the component table. Both Boolean flags start as False through the converted 0.
    ''' </summary>
    Public Shared Function CreateTblMstComponent() As DataTable
        ' The component table has 4 columns and is the only table in this class with an Int64 id.
        ' The id defaults to 0, so every new row holds id 0 until a caller sets one, and no key
        ' stops two rows from both holding 0.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        ' Int64 here, with default 0, against the String component_id of the employee salary
        ' table.
        tbl.Columns.Add(New DataColumn("component_id", GetType(System.Int64)))
        tbl.Columns.Add(New DataColumn("component_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("component_istax", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("component_isplus", GetType(System.Boolean)))
        tbl.Columns("component_id").DefaultValue = 0
        tbl.Columns("component_name").DefaultValue = ""
        ' Both flags are Boolean, and their Integer 0 defaults become False. A new component
        ' counts as not taxed and not a plus item until a caller sets either flag.
        tbl.Columns("component_istax").DefaultValue = 0
        tbl.Columns("component_isplus").DefaultValue = 0
        Return tbl
    End Function

#Region "BANK"
    ''' <summary>
    ''' Builds the bank table. The disabled flag starts as False through the converted 0.
    ''' </summary>
    Public Shared Function CreateTblMstBank() As DataTable
        ' The bank table has 4 columns: id, name, description and a disabled flag. Its rows match
        ' the bank account table's bank_id by equal strings, with no DataRelation.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        ' The column name keeps its capital B. A lookup by "bank_id" still finds it, because name
        ' lookup falls back to a case-insensitive match when the exact name is absent.
        tbl.Columns.Add(New DataColumn("Bank_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("Bank_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("bank_descr", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("bank_isdisabled", GetType(System.Boolean)))

        tbl.Columns("Bank_id").DefaultValue = ""
        tbl.Columns("Bank_name").DefaultValue = ""
        tbl.Columns("bank_descr").DefaultValue = ""
        tbl.Columns("bank_isdisabled").DefaultValue = 0

        Return tbl
    End Function
#End Region

#Region "EMPLOYEE CONTRACT"
    ''' <summary>
    ''' Builds the employee contract table. Start and end both default to Now, so a new row's
    ''' contract lasts almost no time until the end date is set. Unlike the Date.Today defaults of
    ''' the master table, both carry the time of day at which the table was built.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeecontract() As DataTable
        ' The contract table has 12 columns. employeetype_id and employeetypedetail_id repeat the
        ' master table's columns of the same names, so a contract row stores its own copy that
        ' does not change when the master row changes.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employeecontract_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeecontract_startdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeecontract_enddate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeetype_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeetypedetail_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeecontract_description", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeecontract_no", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeecontract_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeecontract_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeecontract_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeecontract_modifydate", GetType(System.DateTime)))

        tbl.Columns("employeecontract_id").DefaultValue = ""
        tbl.Columns("employee_id").DefaultValue = ""
        ' Start and end each take Now read on its own line, so the end can be a few ticks after
        ' the start. A duration taken from a default row is near zero, not exactly zero.
        tbl.Columns("employeecontract_startdate").DefaultValue = Now
        tbl.Columns("employeecontract_enddate").DefaultValue = Now
        tbl.Columns("employeetype_id").DefaultValue = ""
        tbl.Columns("employeetypedetail_id").DefaultValue = ""
        tbl.Columns("employeecontract_description").DefaultValue = ""
        tbl.Columns("employeecontract_no").DefaultValue = ""
        tbl.Columns("employeecontract_createby").DefaultValue = ""
        tbl.Columns("employeecontract_createdate").DefaultValue = Now
        tbl.Columns("employeecontract_modifyby").DefaultValue = ""
        tbl.Columns("employeecontract_modifydate").DefaultValue = Now
        Return tbl
    End Function
#End Region

#Region "EMPLOYEE MUTATION"
    ''' <summary>
    ''' Builds the transfer table. The date, effective date and end date all default to Now as read
    ''' when the method runs. A new row's end date is therefore not a real end until a caller sets
    ''' it.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeemutation() As DataTable
        ' The transfer table has 18 columns. It repeats the six placement ids of the master table
        ' (office, division, department, unit, grade and position) as its own String columns, so
        ' each row records a placement separately from the master row.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employeemutation_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("office_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("division_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("department_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("unit_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("grade_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("position_id", GetType(System.String)))
        ' The three dates here are set separately by callers. A row with only the effective date
        ' changed still holds the build-time Now in employeemutation_date and
        ' employeemutation_enddate.
        tbl.Columns.Add(New DataColumn("employeemutation_date", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeemutation_effectivedate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeemutation_enddate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeemutation_description", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeemutation_sk", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeemutation_type", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeemutation_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeemutation_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeemutation_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeemutation_modifydate", GetType(System.DateTime)))

        tbl.Columns("employeemutation_id").DefaultValue = ""
        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("office_id").DefaultValue = ""
        tbl.Columns("division_id").DefaultValue = ""
        tbl.Columns("department_id").DefaultValue = ""
        tbl.Columns("unit_id").DefaultValue = ""
        tbl.Columns("grade_id").DefaultValue = ""
        tbl.Columns("position_id").DefaultValue = ""
        ' Each of the five Now reads in this method is separate, so the three dates and two audit
        ' dates of a default row can differ by a few ticks. Do not compare them for equality.
        tbl.Columns("employeemutation_date").DefaultValue = Now
        tbl.Columns("employeemutation_effectivedate").DefaultValue = Now
        tbl.Columns("employeemutation_enddate").DefaultValue = Now
        tbl.Columns("employeemutation_description").DefaultValue = ""
        tbl.Columns("employeemutation_sk").DefaultValue = ""
        tbl.Columns("employeemutation_type").DefaultValue = ""
        tbl.Columns("employeemutation_createby").DefaultValue = ""
        tbl.Columns("employeemutation_createdate").DefaultValue = Now
        tbl.Columns("employeemutation_modifyby").DefaultValue = ""
        tbl.Columns("employeemutation_modifydate").DefaultValue = Now
        Return tbl
    End Function
#End Region

#Region "EMPLOYEE REMINDER"

    ''' <summary>
    ''' Builds the contract reminder table. Department, position and the two status names are plain
    ''' String columns, not ids. Both contract dates default to the Now read when the method runs.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeereminder() As DataTable
        ' The reminder table has 9 columns, and every one of them gets a default below. Department
        ' and position hold display text, not ids, so this table cannot be joined to the master
        ' table's department_id or position_id.
        Dim tbl As New DataTable
        tbl.Columns.Clear()
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("department", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("position", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("status_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("statusdetail_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employeecontract_startdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("employeecontract_enddate", GetType(System.DateTime)))

        tbl.Columns("employee_id").DefaultValue = ""
        tbl.Columns("employee_name").DefaultValue = ""
        tbl.Columns("employee_personalid").DefaultValue = ""
        tbl.Columns("department").DefaultValue = ""
        tbl.Columns("position").DefaultValue = ""
        tbl.Columns("status_name").DefaultValue = ""
        tbl.Columns("statusdetail_name").DefaultValue = ""
        ' Both contract dates take separate Now reads. A reminder that compares end date with
        ' today sees a default row's end as already reached, since it equals the time the table
        ' was built.
        tbl.Columns("employeecontract_startdate").DefaultValue = Now
        tbl.Columns("employeecontract_enddate").DefaultValue = Now
        Return tbl
    End Function
#End Region

#Region "LEAVE"
    ''' <summary>A leave request header (034's uiTrnleave list and header).</summary>
    Public Shared Function CreateTblLeave() As DataTable
        ' Here defaults are set in the With block of each column that has one. Every other column
        ' has none, so a new row holds DBNull in them, and converting DBNull to a number, date or
        ' Boolean throws InvalidCastException.
        Dim tbl As New DataTable
        ' employee_leaveid is an Int32 with a default of 0 and no AutoIncrement. Every new row
        ' starts with 0, so a caller must assign the id before detail or approval rows can be tied
        ' to it.
        tbl.Columns.Add(New DataColumn("employee_leaveid", GetType(System.Int32)) With {.DefaultValue = 0})
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        ' leave_date has no default, so it is DBNull until a caller sets it. This differs from the
        ' earlier tables, whose dates start at Today or Now.
        tbl.Columns.Add(New DataColumn("leave_date", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("leave_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("cuti_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("name_job1", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("name_job2", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_phone", GetType(System.String)))
        ' leave_total, cuti_pakai and sisa_cuti are separate Decimal columns with no Expression
        ' and no default. No one of them is computed from the others here, so each starts as
        ' DBNull and must be set by the caller.
        tbl.Columns.Add(New DataColumn("leave_total", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("cuti_pakai", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("sisa_cuti", GetType(System.Decimal)))
        ' Only the header gets False here. The detil table's leave_isapproval below has no
        ' default, so the two columns of the same name start differently: False here and DBNull
        ' there.
        tbl.Columns.Add(New DataColumn("leave_isapproval", GetType(System.Boolean)) With {.DefaultValue = False})
        tbl.Columns.Add(New DataColumn("leave_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("leave_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("leave_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("leave_modifydate", GetType(System.DateTime)))
        Return tbl
    End Function
    ''' <summary>The days of a leave request.</summary>
    Public Shared Function CreateTblLeavedetil() As DataTable
        ' The detil table has 9 columns. Its employee_leaveid is Int32, the same type as in the
        ' header, so the two match by equal numbers. No DataRelation links them, and no key stops
        ' two rows from sharing an employee_leaveid and a leavedetil_line.
        Dim tbl As New DataTable
        tbl.Columns.Add(New DataColumn("employee_leaveid", GetType(System.Int32)))
        tbl.Columns.Add(New DataColumn("leavedetil_line", GetType(System.Int32)))
        tbl.Columns.Add(New DataColumn("leavedetil_date", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("leavedetil_desc", GetType(System.String)))
        ' This column has no default, so a new day row holds DBNull. An If test on it needs an
        ' IsDBNull check first, because converting DBNull to Boolean throws.
        tbl.Columns.Add(New DataColumn("leave_isapproval", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("leavedetil_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("leavedetil_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("leavedetil_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("leavedetil_modifydate", GetType(System.DateTime)))
        Return tbl
    End Function
    ''' <summary>The approval steps of a leave request.</summary>
    Public Shared Function CreateTblLeaveApproval() As DataTable
        ' The approval table has 11 columns. Its column names after employee_leaveid start with a
        ' capital L. A lookup by a lowercase name still finds them through the case-insensitive
        ' fallback, but exact-name code such as a RowFilter on a DataView should use the spelling
        ' given here.
        Dim tbl As New DataTable
        tbl.Columns.Add(New DataColumn("employee_leaveid", GetType(System.Int32)))
        tbl.Columns.Add(New DataColumn("Leaveapproval_line", GetType(System.Int32)))
        ' Line and sequence are separate Int32 columns with no defaults, so both read as DBNull
        ' until set. Sorting by Leaveapproval_seq places DBNull rows before any number.
        tbl.Columns.Add(New DataColumn("Leaveapproval_seq", GetType(System.Int32)))
        tbl.Columns.Add(New DataColumn("Leaveapproval_action", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("Leaveapproval_header", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("Leaveapproval_name", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("Leaveapproval_position", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("Leaveapproval_username", GetType(System.String)))
        ' Leaveapproval_iscommited is a Boolean with no default, so a new step holds DBNull, which
        ' is neither True nor False. A count of committed steps must decide how to treat such
        ' rows.
        tbl.Columns.Add(New DataColumn("Leaveapproval_iscommited", GetType(System.Boolean)))
        tbl.Columns.Add(New DataColumn("Leaveapproval_date", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("Leaveapproval_value", GetType(System.String)))
        Return tbl
    End Function
    ''' <summary>A leave year (034's uiMstleave list and header).</summary>
    Public Shared Function CreateTblMstEmployeeleave() As DataTable
        Dim tbl As New DataTable
        ' leave_id gets "" through the With block, but leave_year has no default and starts as
        ' DBNull. isclosed starts as False.
        tbl.Columns.Add(New DataColumn("leave_id", GetType(System.String)) With {.DefaultValue = ""})
        tbl.Columns.Add(New DataColumn("leave_year", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("isclosed", GetType(System.Boolean)) With {.DefaultValue = False})
        tbl.Columns.Add(New DataColumn("leave_createby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("leave_createdate", GetType(System.DateTime)))
        tbl.Columns.Add(New DataColumn("leave_modifyby", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("leave_modifydate", GetType(System.DateTime)))
        Return tbl
    End Function
    ''' <summary>The employees' entitlements of a leave year.</summary>
    Public Shared Function CreateTblMstEmployeeleaveyear() As DataTable
        Dim tbl As New DataTable
        ' leave_id here is a String with no default, while the leave year table gives it "". Rows
        ' from the two tables match by equal leave_id text.
        tbl.Columns.Add(New DataColumn("leave_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_id", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
        tbl.Columns.Add(New DataColumn("employee_name", GetType(System.String)))
        ' This table names the total total_leave, while the request header names it leave_total.
        ' Code that copies between them must map those two names by hand. cuti_pakai and sisa_cuti
        ' keep the same names in both.
        tbl.Columns.Add(New DataColumn("total_leave", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("cuti_pakai", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("sisa_cuti", GetType(System.Decimal)))
        tbl.Columns.Add(New DataColumn("expired_date", GetType(System.DateTime)))
        ' isclosed is Int32 here but Boolean in the leave year table. Copying a value across
        ' converts it, True to 1 and False to 0, and comparing the two needs the same conversion.
        tbl.Columns.Add(New DataColumn("isclosed", GetType(System.Int32)))
        Return tbl
    End Function
#End Region

End Class
