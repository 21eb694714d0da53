' Builds empty DataTable templates for master and detail records, one Shared factory function per
' entity, each returning a new table with typed columns and per-column default values. No state is
' shared between calls. Each function creates its own DataTable, adds columns in an order that
' sets their ordinals, and then assigns defaults so that a row made with NewRow starts filled with
' empty strings, zeros, False or a timestamp. Timestamp defaults are captured once, when the
' function runs, not when a row is added. Many detail tables share one layout: a parent id, a Long
' line number, name, value and descr strings, and a rowid. No keys, relations or constraints are
' declared, so any pairing of a master table with its detail table rests only on matching id
' values.
Option Strict Off
Option Explicit On 
Imports System
Imports System.Data
Imports System.DBNull
''' <summary>
''' Holds only Shared functions and no fields, so the functions can be called in any order and any
''' number of times. This class keeps no reference to a returned table, so each table belongs wholly
''' to its caller.
''' </summary>
Public Class clsDataset

    ''' <summary>
    ''' Department template with thirteen columns. Because each Add appends, the order of the Add
    ''' lines is the ordinal order: department_id is column 0, department_city is column 8, and the
    ''' audit block runs createdate 9, modifyby 10, modifydate 11, createby 12. Code that reads
    ''' fields by index must follow that order.
    ''' </summary>
    Public Shared Function CreateTblMstDepartment() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        ' company_id, office_id and division_id are plain String columns, so values held here
        ' compare directly with the String id columns of the division and other tables.
        oTable.Columns.Add(New DataColumn("department_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("office_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_address", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_ext", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_city", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("department_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("department_createby", GetType(String)))

        ' Defaults apply only to rows created afterwards through NewRow; values loaded into the
        ' table or set by the caller replace them. Every String column here defaults to an empty
        ' string rather than DBNull, so a direct cast of a fresh row's field to String succeeds.
        oTable.Columns("department_id").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""
        oTable.Columns("office_id").DefaultValue = ""
        oTable.Columns("division_id").DefaultValue = ""
        oTable.Columns("department_name").DefaultValue = ""
        oTable.Columns("department_description").DefaultValue = ""
        oTable.Columns("department_address").DefaultValue = ""
        oTable.Columns("department_ext").DefaultValue = ""
        oTable.Columns("department_city").DefaultValue = ""
        ' Now is read once, while this function runs, and stored as a constant default. For
        ' example, a table built at 09:00 that gets a new row at 17:00 still stamps that row with
        ' 09:00, unless the caller writes the time itself.
        oTable.Columns("department_createdate").DefaultValue = Now
        oTable.Columns("department_modifyby").DefaultValue = ""
        oTable.Columns("department_modifydate").DefaultValue = Now
        oTable.Columns("department_createby").DefaultValue = ""

        ' The table is returned with its columns and defaults set but no rows. Its TableName is
        ' left empty.
        Return oTable
    End Function
    ''' <summary>
    ''' Unit template with thirteen columns. It carries company_id, division_id, department_id and
    ''' area_id as String columns ahead of its own fields. Its audit block starts with unit_createby
    ''' before unit_createdate, an order that differs from the department table, so index-based code
    ''' cannot reuse the department ordinals.
    ''' </summary>
    Public Shared Function CreateTblMstUnit() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("unit_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("area_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("unit_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("unit_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("unit_city", GetType(String)))
        oTable.Columns.Add(New DataColumn("unit_ext", GetType(String)))
        oTable.Columns.Add(New DataColumn("unit_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("unit_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("unit_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("unit_modifydate", GetType(DateTime)))
        ' The defaults follow the column order: every String is blank and both audit dates hold
        ' the moment of this call.
        oTable.Columns("unit_id").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""
        oTable.Columns("division_id").DefaultValue = ""
        oTable.Columns("department_id").DefaultValue = ""
        oTable.Columns("area_id").DefaultValue = ""
        oTable.Columns("unit_name").DefaultValue = ""
        oTable.Columns("unit_description").DefaultValue = ""
        oTable.Columns("unit_city").DefaultValue = ""
        oTable.Columns("unit_ext").DefaultValue = ""
        oTable.Columns("unit_createby").DefaultValue = ""
        oTable.Columns("unit_createdate").DefaultValue = Now
        oTable.Columns("unit_modifyby").DefaultValue = ""
        oTable.Columns("unit_modifydate").DefaultValue = Now
        ' No primary key is set, so two rows with the same unit_id are both accepted by the
        ' returned table.
        Return oTable
    End Function
    ''' <summary>
    ''' Division template with two Boolean flags, division_isdisable and division_isgroup, besides
    ''' its text and audit columns. It is the first table in this class whose columns are not only
    ''' strings and dates.
    ''' </summary>
    Public Shared Function CreateTblMstDivision() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("division_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("office_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_address", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_city", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_ext", GetType(String)))
        ' The Boolean columns are the only non-text, non-date columns of this table.
        ' division_isdisable is at ordinal 8 and division_isgroup at ordinal 9.
        oTable.Columns.Add(New DataColumn("division_isdisable", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("division_isgroup", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("division_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("division_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_modifydate", GetType(DateTime)))
        oTable.Columns("division_id").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""
        oTable.Columns("office_id").DefaultValue = ""
        oTable.Columns("division_name").DefaultValue = ""
        oTable.Columns("division_description").DefaultValue = ""
        oTable.Columns("division_address").DefaultValue = ""
        oTable.Columns("division_city").DefaultValue = ""
        oTable.Columns("division_ext").DefaultValue = ""
        ' The integer 0 is converted to the column's Boolean type when assigned as a default, so
        ' both flags on a fresh row read False rather than DBNull.
        oTable.Columns("division_isdisable").DefaultValue = 0
        oTable.Columns("division_isgroup").DefaultValue = 0
        oTable.Columns("division_createby").DefaultValue = ""
        ' As in the other templates, the creation and modification dates of every new row default
        ' to the same captured instant. Code that needs the two to differ must set them itself.
        oTable.Columns("division_createdate").DefaultValue = Now
        oTable.Columns("division_modifyby").DefaultValue = ""
        oTable.Columns("division_modifydate").DefaultValue = Now
        Return oTable
    End Function
    ''' <summary>
    ''' Grade template. grade_level, a Long, is its only numeric column, and the audit block puts
    ''' createdate first and createby last.
    ''' </summary>
    Public Shared Function CreateTblMstGrade() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("grade_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("grade_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("grade_description", GetType(String)))
        ' grade_level is a whole-number Long, so a level such as 2.5 cannot be held exactly in
        ' this column.
        oTable.Columns.Add(New DataColumn("grade_level", GetType(Long)))
        oTable.Columns.Add(New DataColumn("grade_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("grade_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("grade_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("grade_createby", GetType(String)))
        oTable.Columns("grade_id").DefaultValue = ""
        oTable.Columns("grade_name").DefaultValue = ""
        oTable.Columns("grade_description").DefaultValue = ""
        ' 0 becomes a Long zero default, so a fresh grade row has level 0 rather than DBNull, and
        ' numeric comparisons on it work without a null check.
        oTable.Columns("grade_level").DefaultValue = 0
        oTable.Columns("grade_createdate").DefaultValue = Now
        oTable.Columns("grade_modifyby").DefaultValue = ""
        oTable.Columns("grade_modifydate").DefaultValue = Now
        oTable.Columns("grade_createby").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Position template that refers to office_id and grade_id by string and keeps its own Long
    ''' position_level.
    ''' </summary>
    Public Shared Function CreateTblMstPosition() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("position_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("office_id", GetType(String)))
        ' grade_id is a String here, as it is in the grade table, so values can be matched between
        ' the two without conversion.
        oTable.Columns.Add(New DataColumn("grade_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("position_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("position_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("position_level", GetType(Long)))
        oTable.Columns.Add(New DataColumn("position_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("position_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("position_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("position_createby", GetType(String)))
        oTable.Columns("position_id").DefaultValue = ""
        oTable.Columns("office_id").DefaultValue = ""
        oTable.Columns("grade_id").DefaultValue = ""
        oTable.Columns("position_name").DefaultValue = ""
        oTable.Columns("position_description").DefaultValue = ""
        ' position_level starts at 0, the same default as grade_level, so a fresh position and a
        ' fresh grade both report level 0.
        oTable.Columns("position_level").DefaultValue = 0
        oTable.Columns("position_createdate").DefaultValue = Now
        oTable.Columns("position_modifyby").DefaultValue = ""
        oTable.Columns("position_modifydate").DefaultValue = Now
        oTable.Columns("position_createby").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Grade detail template. It has one row per gradedetail_id, tied to a grade through grade_id,
    ''' with two Decimal value columns and no audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstGradedetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("gradedetail_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("grade_id", GetType(String)))
        ' Both value columns are Decimal, so amounts keep exact decimal digits, and a value such
        ' as 0.1 is stored without binary rounding.
        oTable.Columns.Add(New DataColumn("gradedetail_amount", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("gradedetail_constanta", GetType(Decimal)))
        oTable.Columns("gradedetail_id").DefaultValue = ""
        oTable.Columns("grade_id").DefaultValue = ""
        ' Each integer literal is converted to a Decimal zero default, so a fresh row holds 0 in
        ' both columns and sums across several fresh rows give 0 instead of failing on DBNull.
        oTable.Columns("gradedetail_amount").DefaultValue = 0
        oTable.Columns("gradedetail_constanta").DefaultValue = 0

        Return oTable
    End Function
    ''' <summary>
    ''' Overtime template with seventeen columns. After id, name and description come ten Decimal
    ''' columns, overtime_hour1 to overtime_hour10, in numeric order. These occupy ordinals 3 to 12,
    ''' so overtime_hour1 is at 3 and overtime_hour10 at 12, and the four audit columns follow at 13
    ''' to 16.
    ''' </summary>
    Public Shared Function CreateTblMstOvertime() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("overtime_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("overtime_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("overtime_description", GetType(String)))
        ' The hour columns are distinguished only by their numeric suffix. Code that loops over
        ' them can build each name as overtime_hour followed by 1 to 10.
        oTable.Columns.Add(New DataColumn("overtime_hour1", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_hour2", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_hour3", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_hour4", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_hour5", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_hour6", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_hour7", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_hour8", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_hour9", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_hour10", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtime_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("overtime_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("overtime_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("overtime_createby", GetType(String)))
        oTable.Columns("overtime_id").DefaultValue = ""
        oTable.Columns("overtime_name").DefaultValue = ""
        oTable.Columns("overtime_description").DefaultValue = ""
        ' All ten hour columns default to Decimal zero, so every hour slot of a new row has a
        ' value. A total across the ten gives 0 rather than failing on DBNull.
        oTable.Columns("overtime_hour1").DefaultValue = 0
        oTable.Columns("overtime_hour2").DefaultValue = 0
        oTable.Columns("overtime_hour3").DefaultValue = 0
        oTable.Columns("overtime_hour4").DefaultValue = 0
        oTable.Columns("overtime_hour5").DefaultValue = 0
        oTable.Columns("overtime_hour6").DefaultValue = 0
        oTable.Columns("overtime_hour7").DefaultValue = 0
        oTable.Columns("overtime_hour8").DefaultValue = 0
        oTable.Columns("overtime_hour9").DefaultValue = 0
        oTable.Columns("overtime_hour10").DefaultValue = 0
        ' The creation date is the only non-Decimal default in the middle of this block, and it
        ' holds the instant the template was built.
        oTable.Columns("overtime_createdate").DefaultValue = Now
        oTable.Columns("overtime_modifyby").DefaultValue = ""
        oTable.Columns("overtime_modifydate").DefaultValue = Now
        oTable.Columns("overtime_createby").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Overtime detail template linked to its master by overtime_id. It has three Decimal columns,
    ''' for amount, constanta and maximum, and no audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstOvertimedetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("overtimedetail_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("overtime_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("overtimedetail_amount", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("overtimedetail_constanta", GetType(Decimal)))
        ' overtimedetail_maximum is the third Decimal and the last column, at ordinal 4.
        oTable.Columns.Add(New DataColumn("overtimedetail_maximum", GetType(Decimal)))
        oTable.Columns("overtimedetail_id").DefaultValue = ""
        oTable.Columns("overtime_id").DefaultValue = ""
        ' All three Decimal columns start at 0. A fresh row therefore cannot be told apart from
        ' one whose amount, constanta and maximum were deliberately set to 0.
        oTable.Columns("overtimedetail_amount").DefaultValue = 0
        oTable.Columns("overtimedetail_constanta").DefaultValue = 0
        oTable.Columns("overtimedetail_maximum").DefaultValue = 0

        Return oTable
    End Function
    ''' <summary>
    ''' Employee type template with eight columns. company_id is the last column added, at ordinal
    ''' 7, after the four audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeetype() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("employeetype_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeetype_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeetype_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeetype_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeetype_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("employeetype_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeetype_modifydate", GetType(DateTime)))
        ' company_id sits after the audit block here, whereas several other templates place it
        ' second. Positional code must look up its index per table.
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        ' No default is assigned to company_id in this block, so a fresh row holds DBNull in that
        ' column until the caller sets it.
        oTable.Columns("employeetype_id").DefaultValue = ""
        oTable.Columns("employeetype_name").DefaultValue = ""
        oTable.Columns("employeetype_description").DefaultValue = ""
        oTable.Columns("employeetype_createby").DefaultValue = ""
        oTable.Columns("employeetype_createdate").DefaultValue = Now
        oTable.Columns("employeetype_modifyby").DefaultValue = ""
        oTable.Columns("employeetype_modifydate").DefaultValue = Now

        Return oTable
    End Function
    ''' <summary>
    ''' Employee type detail template with four String columns. Rows are keyed by
    ''' employeetypedetail_id and linked to their type through employeetype_id.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeetypedetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("employeetypedetail_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeetype_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeetypedetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeetypedetail_description", GetType(String)))
        ' Every column defaults to an empty string, so a fresh row carries an empty
        ' employeetype_id. It matches no master row until the link is filled in.
        oTable.Columns("employeetypedetail_id").DefaultValue = ""
        oTable.Columns("employeetype_id").DefaultValue = ""
        oTable.Columns("employeetypedetail_name").DefaultValue = ""
        oTable.Columns("employeetypedetail_description").DefaultValue = ""

        Return oTable
    End Function

    ''' <summary>
    ''' Group schema template. Its column names use the mixed-case prefix GroupSchema_, while the
    ''' detail table names its link column groupschema_id in lower case.
    ''' </summary>
    Public Shared Function CreateTblMstGroupSchema() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        ' When no exact match exists, name lookups in a DataColumnCollection ignore case, so
        ' groupschema_id and GroupSchema_id reach the same column. If a second column differing
        ' only in case were added, a lookup that matches neither name exactly would raise an
        ' error.
        oTable.Columns.Add(New DataColumn("GroupSchema_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("GroupSchema_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("GroupSchema_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("GroupSchema_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("GroupSchema_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("GroupSchema_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("GroupSchema_modifydate", GetType(DateTime)))
        oTable.Columns("GroupSchema_id").DefaultValue = ""
        oTable.Columns("GroupSchema_name").DefaultValue = ""
        oTable.Columns("GroupSchema_description").DefaultValue = ""
        oTable.Columns("GroupSchema_createby").DefaultValue = ""
        ' Both audit dates share the captured instant. A row edited later keeps that value in
        ' GroupSchema_modifydate unless the editing code overwrites it.
        oTable.Columns("GroupSchema_createdate").DefaultValue = Now
        oTable.Columns("GroupSchema_modifyby").DefaultValue = ""
        oTable.Columns("GroupSchema_modifydate").DefaultValue = Now

        Return oTable
    End Function
    ''' <summary>
    ''' Group schema detail template. Each row ties a groupschema_id to a component_id with a
    ''' Decimal amount. The id and amount columns use the prefix groupschemadetil_, and code must
    ''' name them exactly as written.
    ''' </summary>
    Public Shared Function CreateTblMstGroupSchemadetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("groupschemadetil_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("groupschema_id", GetType(String)))
        ' component_id is a String here but a Long in the component table. Matching the two
        ' therefore needs a conversion: the number 7 there must be compared with the text "7"
        ' here.
        oTable.Columns.Add(New DataColumn("component_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("groupschemadetil_amount", GetType(Decimal)))
        oTable.Columns("groupschemadetil_id").DefaultValue = ""
        oTable.Columns("groupschema_id").DefaultValue = ""
        oTable.Columns("component_id").DefaultValue = ""
        ' The amount starts at Decimal zero. A schema row added without an amount contributes
        ' nothing to any sum of amounts.
        oTable.Columns("groupschemadetil_amount").DefaultValue = 0

        Return oTable
    End Function
    ''' <summary>
    ''' Allowance template with ten columns. It has a Decimal allowance_amount, a Boolean
    ''' allowance_isdaily flag and company_id as the last column. Unlike in the employee type table,
    ''' company_id does receive a default here.
    ''' </summary>
    Public Shared Function CreateTblMstAllowance() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("allowance_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("allowance_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("allowance_description", GetType(String)))
        ' allowance_amount is Decimal at ordinal 3, and allowance_isdaily is the Boolean at
        ' ordinal 4.
        oTable.Columns.Add(New DataColumn("allowance_amount", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("allowance_isdaily", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("allowance_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("allowance_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("allowance_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("allowance_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns("allowance_id").DefaultValue = ""
        oTable.Columns("allowance_name").DefaultValue = ""
        oTable.Columns("allowance_description").DefaultValue = ""
        ' The amount starts at Decimal zero and the flag at False, after 0 is converted to each
        ' column's type.
        oTable.Columns("allowance_amount").DefaultValue = 0
        oTable.Columns("allowance_isdaily").DefaultValue = 0
        oTable.Columns("allowance_createby").DefaultValue = ""
        oTable.Columns("allowance_createdate").DefaultValue = Now
        oTable.Columns("allowance_modifyby").DefaultValue = ""
        oTable.Columns("allowance_modifydate").DefaultValue = Now
        ' Because company_id gets an empty-string default, a fresh allowance row has a blank
        ' company rather than DBNull.
        oTable.Columns("company_id").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Allowance detail template in the shared six-column layout. allowance_id links to the master,
    ''' allowancedetail_line is a Long ordering number, name, value and descr are free strings, and
    ''' rowid is a string identifier.
    ''' </summary>
    Public Shared Function CreateTblMstAllowancedetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("allowance_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("allowancedetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("allowancedetail_name", GetType(String)))
        ' Values are stored as text whatever they represent. A caller that puts 12.5 here reads
        ' back the string "12.5" and must parse it for arithmetic.
        oTable.Columns.Add(New DataColumn("allowancedetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("allowancedetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("allowance_id").DefaultValue = ""
        oTable.Columns("allowancedetail_line").DefaultValue = 0
        oTable.Columns("allowancedetail_name").DefaultValue = ""
        oTable.Columns("allowancedetail_value").DefaultValue = ""
        oTable.Columns("allowancedetail_descr").DefaultValue = ""
        ' rowid starts empty, so it cannot tell apart rows the caller has not yet given an
        ' identifier.
        oTable.Columns("rowid").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Area template with ten columns, including Boolean area_isdisabled and area_isgroup flags.
    ''' company_id comes last and does receive a default.
    ''' </summary>
    Public Shared Function CreateTblMstArea() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("area_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("area_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("area_description", GetType(String)))
        ' The flag is spelled area_isdisabled here, while the division table uses
        ' division_isdisable. Code shared between the two must use each name as it stands.
        oTable.Columns.Add(New DataColumn("area_isdisabled", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("area_isgroup", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("area_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("area_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("area_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("area_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))

        oTable.Columns("area_id").DefaultValue = ""
        oTable.Columns("area_name").DefaultValue = ""
        oTable.Columns("area_description").DefaultValue = ""
        ' Both flags start False after the integer default is converted to Boolean.
        oTable.Columns("area_isdisabled").DefaultValue = 0
        oTable.Columns("area_isgroup").DefaultValue = 0
        oTable.Columns("area_createby").DefaultValue = ""
        oTable.Columns("area_createdate").DefaultValue = Now
        oTable.Columns("area_modifyby").DefaultValue = ""
        oTable.Columns("area_modifydate").DefaultValue = Now
        oTable.Columns("company_id").DefaultValue = ""

        Return oTable
    End Function
    Public Shared Function CreateTblMstAreadetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("area_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("areadetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("areadetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("areadetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("areadetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("area_id").DefaultValue = ""
        ' As in the other detail tables, the line defaults to 0 and no uniqueness is enforced, so
        ' the caller must assign lines such as 1, 2, 3 itself.
        oTable.Columns("areadetail_line").DefaultValue = 0
        oTable.Columns("areadetail_name").DefaultValue = ""
        oTable.Columns("areadetail_value").DefaultValue = ""
        oTable.Columns("areadetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Race template with the same shape as the area table, column for column, under the race_
    ''' prefix: id, name, description, two Boolean flags, four audit columns and company_id.
    ''' </summary>
    Public Shared Function CreateTblMstRace() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("race_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("race_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("race_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("race_isdisabled", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("race_isgroup", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("race_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("race_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("race_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("race_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))

        oTable.Columns("race_id").DefaultValue = ""
        oTable.Columns("race_name").DefaultValue = ""
        oTable.Columns("race_description").DefaultValue = ""
        ' The two flags default to False, and company_id defaults to an empty string, as in the
        ' area table.
        oTable.Columns("race_isdisabled").DefaultValue = 0
        oTable.Columns("race_isgroup").DefaultValue = 0
        oTable.Columns("race_createby").DefaultValue = ""
        oTable.Columns("race_createdate").DefaultValue = Now
        oTable.Columns("race_modifyby").DefaultValue = ""
        oTable.Columns("race_modifydate").DefaultValue = Now
        oTable.Columns("company_id").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Race detail template, again in the six-column layout: race_id, a Long line, name, value,
    ''' descr and rowid.
    ''' </summary>
    Public Shared Function CreateTblMstRacedetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("race_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("racedetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("racedetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("racedetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("racedetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("race_id").DefaultValue = ""
        oTable.Columns("racedetail_line").DefaultValue = 0
        oTable.Columns("racedetail_name").DefaultValue = ""
        oTable.Columns("racedetail_value").DefaultValue = ""
        oTable.Columns("racedetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Template returned by CreateTblMstUmr, with eleven columns. umr_year is a String, umr_amount
    ''' is a Decimal, and the flag and audit columns carry no umr_ prefix: isdisabled, isgroup,
    ''' createby, createdate, modifyby, modifydate.
    ''' </summary>
    Public Shared Function CreateTblMstUmr() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("umr_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("umr_city", GetType(String)))
        ' umr_year holds the year as text. It defaults to an empty string, not to 0 or the current
        ' year, and any numeric comparison of years needs parsing first.
        oTable.Columns.Add(New DataColumn("umr_year", GetType(String)))
        oTable.Columns.Add(New DataColumn("umr_amount", GetType(Decimal)))
        ' Because these columns have no prefix, code that reads createby or isdisabled from this
        ' table cannot use the prefixed names of other templates, such as area_createby.
        oTable.Columns.Add(New DataColumn("isdisabled", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("isgroup", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))

        oTable.Columns("umr_id").DefaultValue = ""
        oTable.Columns("umr_city").DefaultValue = ""
        oTable.Columns("umr_year").DefaultValue = ""
        ' umr_amount starts at Decimal zero, and both unprefixed flags start at False.
        oTable.Columns("umr_amount").DefaultValue = 0
        oTable.Columns("isdisabled").DefaultValue = 0
        oTable.Columns("isgroup").DefaultValue = 0
        oTable.Columns("createby").DefaultValue = ""
        oTable.Columns("createdate").DefaultValue = Now
        oTable.Columns("modifyby").DefaultValue = ""
        oTable.Columns("modifydate").DefaultValue = Now
        oTable.Columns("company_id").DefaultValue = ""


        Return oTable
    End Function
    ''' <summary>
    ''' Detail template for the umr master in the six-column layout, linked by umr_id.
    ''' </summary>
    Public Shared Function CreateTblMstUmrdetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("umr_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("umrdetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("umrdetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("umrdetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("umrdetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("umr_id").DefaultValue = ""
        ' The line defaults to 0 and the text columns to empty strings, matching the other detail
        ' tables of this layout.
        oTable.Columns("umrdetail_line").DefaultValue = 0
        oTable.Columns("umrdetail_name").DefaultValue = ""
        oTable.Columns("umrdetail_value").DefaultValue = ""
        oTable.Columns("umrdetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""


        Return oTable
    End Function

    ''' <summary>
    ''' Template for a month record. workschemamonth_month and workschemamonth_year are Long
    ''' numbers, not a DateTime, so a month is stored as a month number and a separate year number.
    ''' </summary>
    Public Shared Function CreateTblMstWorkschemamonth() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("workschemamonth_id", GetType(String)))
        ' Month is at ordinal 1 and year at ordinal 2, directly after the id. The audit columns
        ' follow in the order createdate, createby, modifydate, modifyby.
        oTable.Columns.Add(New DataColumn("workschemamonth_month", GetType(Long)))
        oTable.Columns.Add(New DataColumn("workschemamonth_year", GetType(Long)))
        oTable.Columns.Add(New DataColumn("workschemamonth_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("workschemamonth_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("workschemamonth_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("workschemamonth_modifyby", GetType(String)))

        oTable.Columns("workschemamonth_id").DefaultValue = ""
        ' Month and year both default to 0. A fresh row therefore holds month 0, which no calendar
        ' month uses, until the caller sets it.
        oTable.Columns("workschemamonth_month").DefaultValue = 0
        oTable.Columns("workschemamonth_year").DefaultValue = 0
        oTable.Columns("workschemamonth_createdate").DefaultValue = Now
        oTable.Columns("workschemamonth_createby").DefaultValue = ""
        oTable.Columns("workschemamonth_modifydate").DefaultValue = Now
        oTable.Columns("workschemamonth_modifyby").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Detail template for one dated entry within a month record, with ten columns.
    ''' workschemamonth_id links to the parent, workschemamonthdetail_date is a DateTime, code and
    ''' description are strings, and company_id is the last column.
    ''' </summary>
    Public Shared Function CreateTblMstWorkschemamonthdetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("workschemamonthdetail_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("workschemamonth_id", GetType(String)))
        ' This entry date is a full DateTime, unlike the parent's month and year numbers. Matching
        ' an entry to its month takes the month and year parts of this value.
        oTable.Columns.Add(New DataColumn("workschemamonthdetail_date", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("workschemamonthdetail_code", GetType(String)))
        oTable.Columns.Add(New DataColumn("workschemamonthdetail_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("workschemamonthdetail_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("workschemamonthdetail_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("workschemamonthdetail_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("workschemamonthdetail_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))

        oTable.Columns("workschemamonthdetail_id").DefaultValue = ""
        oTable.Columns("workschemamonth_id").DefaultValue = ""
        ' The entry date defaults to the instant this function ran, including its time of day. A
        ' row whose date is left unset gets that moment rather than midnight.
        oTable.Columns("workschemamonthdetail_date").DefaultValue = Now
        oTable.Columns("workschemamonthdetail_code").DefaultValue = ""
        oTable.Columns("workschemamonthdetail_description").DefaultValue = ""
        oTable.Columns("workschemamonthdetail_createdate").DefaultValue = Now
        oTable.Columns("workschemamonthdetail_modifyby").DefaultValue = ""
        oTable.Columns("workschemamonthdetail_modifydate").DefaultValue = Now
        oTable.Columns("workschemamonthdetail_createby").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""


        Return oTable
    End Function
    ''' <summary>
    ''' Template with eight columns: company_id, a thr_religion string, a thr_date DateTime and four
    ''' audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstThr() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("thr_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("thr_religion", GetType(String)))
        ' thr_date is a DateTime at ordinal 3, placed before the audit dates.
        oTable.Columns.Add(New DataColumn("thr_date", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("thr_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("thr_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("thr_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("thr_createby", GetType(String)))

        oTable.Columns("thr_id").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""
        oTable.Columns("thr_religion").DefaultValue = ""
        ' thr_date defaults to the build instant, so a fresh row already carries a date and cannot
        ' be told apart from one where that date was chosen on purpose.
        oTable.Columns("thr_date").DefaultValue = Now
        oTable.Columns("thr_createdate").DefaultValue = Now
        oTable.Columns("thr_modifyby").DefaultValue = ""
        oTable.Columns("thr_modifydate").DefaultValue = Now
        oTable.Columns("thr_createby").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Shift template. Start and end times are strings rather than DateTime values, and the audit
    ''' column names begin with a capital S.
    ''' </summary>
    Public Shared Function CreateTblMstShift() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("shift_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("shift_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("shift_description", GetType(String)))
        ' Because the times are text, any ordering of them follows the string form. With the
        ' zero-padded hh:mm:ss layout of the default, 08:00:00 sorts before 17:30:00, but 8:00:00
        ' would sort after it.
        oTable.Columns.Add(New DataColumn("shift_starttime", GetType(String)))
        oTable.Columns.Add(New DataColumn("shift_endtime", GetType(String)))
        oTable.Columns.Add(New DataColumn("shift_isdisabled", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("shift_isgroup", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("Shift_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("Shift_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("Shift_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("Shift_createby", GetType(String)))
        ' The column was added as shift_id, and this lookup by Shift_id still finds it because
        ' name lookups ignore case when no exact match exists.
        oTable.Columns("Shift_id").DefaultValue = ""
        oTable.Columns("shift_name").DefaultValue = ""
        oTable.Columns("shift_description").DefaultValue = ""
        ' Start and end default to 00:00:00 here, whereas the shift detail table defaults the same
        ' columns to an empty string.
        oTable.Columns("shift_starttime").DefaultValue = "00:00:00"
        oTable.Columns("shift_endtime").DefaultValue = "00:00:00"
        ' Both flags become False through the Boolean conversion of 0.
        oTable.Columns("shift_isdisabled").DefaultValue = 0
        oTable.Columns("shift_isgroup").DefaultValue = 0
        oTable.Columns("Shift_createdate").DefaultValue = Now
        oTable.Columns("Shift_modifyby").DefaultValue = ""
        oTable.Columns("Shift_modifydate").DefaultValue = Now
        oTable.Columns("Shift_createby").DefaultValue = ""
        ' company_id is added after all defaults are set and receives none, so a fresh row carries
        ' DBNull there. It becomes the last column, at ordinal 11.
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))

        ' The returned table has eleven columns with defaults and one column, company_id, without
        ' a default.
        Return oTable
    End Function

    ''' <summary>
    ''' Detail template that repeats the shift columns one for one but has no company_id, and whose
    ''' time columns default to empty strings.
    ''' </summary>
    Public Shared Function CreateTblMstShiftdetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        ' Here the id column is created as Shift_id with a capital S, the reverse of the shift
        ' table. Case-insensitive lookups still let the same name reach both.
        oTable.Columns.Add(New DataColumn("Shift_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("shift_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("shift_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("shift_starttime", GetType(String)))
        oTable.Columns.Add(New DataColumn("shift_endtime", GetType(String)))
        oTable.Columns.Add(New DataColumn("shift_isdisabled", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("shift_isgroup", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("Shift_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("Shift_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("Shift_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("Shift_createby", GetType(String)))
        oTable.Columns("Shift_id").DefaultValue = ""
        oTable.Columns("shift_name").DefaultValue = ""
        oTable.Columns("shift_description").DefaultValue = ""
        ' An empty string does not parse as a time, so code that converts shift_starttime or
        ' shift_endtime from a fresh detail row has to check for a blank value first.
        oTable.Columns("shift_starttime").DefaultValue = ""
        oTable.Columns("shift_starttime").DefaultValue = ""
        oTable.Columns("shift_endtime").DefaultValue = ""
        ' As in the shift table, both flags start False.
        oTable.Columns("shift_isdisabled").DefaultValue = 0
        oTable.Columns("shift_isgroup").DefaultValue = 0
        oTable.Columns("Shift_createdate").DefaultValue = Now
        oTable.Columns("Shift_modifyby").DefaultValue = ""
        oTable.Columns("Shift_modifydate").DefaultValue = Now
        oTable.Columns("Shift_createby").DefaultValue = ""

        Return oTable
    End Function


    ''' <summary>
    ''' Detail template for the thr master in the six-column layout, linked by thr_id.
    ''' </summary>
    Public Shared Function CreateTblMstThrdetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("thr_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("thrdetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("thrdetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("thrdetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("thrdetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("thr_id").DefaultValue = ""
        oTable.Columns("thrdetail_line").DefaultValue = 0
        oTable.Columns("thrdetail_name").DefaultValue = ""
        oTable.Columns("thrdetail_value").DefaultValue = ""
        oTable.Columns("thrdetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Salary period template with nine columns. salaryperiod_tahun, salaryperiod_startdate and
    ''' salaryperiod_enddate are all Long, so the start and end are whole numbers rather than
    ''' DateTime values.
    ''' </summary>
    Public Shared Function CreateTblMstSalaryperiod() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("salaryperiod_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("salaryperiod_tahun", GetType(Long)))
        ' Both bounds are Long. Comparing them is a plain numeric comparison, so a start of 26 is
        ' greater than an end of 25.
        oTable.Columns.Add(New DataColumn("salaryperiod_startdate", GetType(Long)))
        oTable.Columns.Add(New DataColumn("salaryperiod_enddate", GetType(Long)))
        oTable.Columns.Add(New DataColumn("salaryperiod_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("salaryperiod_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("salaryperiod_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("salaryperiod_createby", GetType(String)))
        oTable.Columns("salaryperiod_id").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""
        oTable.Columns("salaryperiod_tahun").DefaultValue = 0
        ' Start and end both default to 0. A fresh row holds the period 0 to 0 until the caller
        ' fills in real bounds.
        oTable.Columns("salaryperiod_startdate").DefaultValue = 0
        oTable.Columns("salaryperiod_enddate").DefaultValue = 0
        oTable.Columns("salaryperiod_createdate").DefaultValue = Now
        oTable.Columns("salaryperiod_modifyby").DefaultValue = ""
        oTable.Columns("salaryperiod_modifydate").DefaultValue = Now
        oTable.Columns("salaryperiod_createby").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Absence period template. Its start, end and year columns are typed String, and company_id is
    ''' added last without a default.
    ''' </summary>
    Public Shared Function CreateTblMstAbsenceperiod() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("absenceperiod_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("absenceperiod_start", GetType(String)))
        oTable.Columns.Add(New DataColumn("absenceperiod_end", GetType(String)))
        oTable.Columns.Add(New DataColumn("absenceperiod_year", GetType(String)))
        oTable.Columns.Add(New DataColumn("absenceperiod_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("absenceperiod_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("absenceperiod_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("absenceperiod_createby", GetType(String)))
        oTable.Columns("absenceperiod_id").DefaultValue = ""
        ' The integer default 0 is converted to the String column type, so a fresh row reads the
        ' text "0" in start, end and year, not an empty string.
        oTable.Columns("absenceperiod_start").DefaultValue = 0
        oTable.Columns("absenceperiod_end").DefaultValue = 0
        oTable.Columns("absenceperiod_year").DefaultValue = 0
        oTable.Columns("absenceperiod_createdate").DefaultValue = Now
        oTable.Columns("absenceperiod_modifyby").DefaultValue = ""
        oTable.Columns("absenceperiod_modifydate").DefaultValue = Now
        oTable.Columns("absenceperiod_createby").DefaultValue = ""
        ' company_id lands at ordinal 8, after the audit columns. Since it is added after the
        ' defaults, a fresh row holds DBNull there.
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))

        Return oTable
    End Function
    ''' <summary>
    ''' Salary period detail template in the six-column layout, linked by salaryperiod_id.
    ''' </summary>
    Public Shared Function CreateTblMstSalaryperioddetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("salaryperiod_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("salaryperioddetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("salaryperioddetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("salaryperioddetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("salaryperioddetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("salaryperiod_id").DefaultValue = ""
        ' The detail line is a Long starting at 0, while the master's start and end are also Long.
        ' Neither is a date type.
        oTable.Columns("salaryperioddetail_line").DefaultValue = 0
        oTable.Columns("salaryperioddetail_name").DefaultValue = ""
        oTable.Columns("salaryperioddetail_value").DefaultValue = ""
        oTable.Columns("salaryperioddetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Place of birth template with eight columns. company_id sits second, right after the id,
    ''' unlike the templates that append it last.
    ''' </summary>
    Public Shared Function CreateTblMstPlaceofbirth() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("placeofbirth_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("placeofbirth_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("placeofbirth_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("placeofbirth_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("placeofbirth_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("placeofbirth_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("placeofbirth_modifydate", GetType(DateTime)))
        oTable.Columns("placeofbirth_id").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""
        oTable.Columns("placeofbirth_name").DefaultValue = ""
        oTable.Columns("placeofbirth_description").DefaultValue = ""
        oTable.Columns("placeofbirth_createby").DefaultValue = ""
        ' Both audit dates default to the build instant, as in every other template with audit
        ' columns.
        oTable.Columns("placeofbirth_createdate").DefaultValue = Now
        oTable.Columns("placeofbirth_modifyby").DefaultValue = ""
        oTable.Columns("placeofbirth_modifydate").DefaultValue = Now

        Return oTable
    End Function
    ''' <summary>
    ''' Place of birth detail template in the six-column layout, linked by placeofbirth_id.
    ''' </summary>
    Public Shared Function CreateTblMstPlaceofbirthdetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("placeofbirth_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("placeofbirthdetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("placeofbirthdetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("placeofbirthdetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("placeofbirthdetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("placeofbirth_id").DefaultValue = ""
        oTable.Columns("placeofbirthdetail_line").DefaultValue = 0
        oTable.Columns("placeofbirthdetail_name").DefaultValue = ""
        oTable.Columns("placeofbirthdetail_value").DefaultValue = ""
        oTable.Columns("placeofbirthdetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""


        Return oTable
    End Function
    ''' <summary>
    ''' Template with nine columns. ptkp_amount is a Long, so it holds whole numbers only.
    ''' </summary>
    Public Shared Function CreateTblMstPtkp() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("ptkp_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("ptkp_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("ptkp_description", GetType(String)))
        ' ptkp_amount is at ordinal 4, between description and the audit block.
        oTable.Columns.Add(New DataColumn("ptkp_amount", GetType(Long)))
        oTable.Columns.Add(New DataColumn("ptkp_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("ptkp_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("ptkp_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("ptkp_modifydate", GetType(DateTime)))
        oTable.Columns("ptkp_id").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""
        oTable.Columns("ptkp_name").DefaultValue = ""
        oTable.Columns("ptkp_description").DefaultValue = ""
        ' The amount starts at Long zero, so a fresh row contributes 0 to any total of amounts.
        oTable.Columns("ptkp_amount").DefaultValue = 0
        oTable.Columns("ptkp_createby").DefaultValue = ""
        oTable.Columns("ptkp_createdate").DefaultValue = Now
        oTable.Columns("ptkp_modifyby").DefaultValue = ""
        oTable.Columns("ptkp_modifydate").DefaultValue = Now

        Return oTable
    End Function
    ''' <summary>
    ''' Detail template for the ptkp master in the six-column layout, linked by ptkp_id.
    ''' </summary>
    Public Shared Function CreateTblMstPtkpdetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("ptkp_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("ptkpdetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("ptkpdetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("ptkpdetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("ptkpdetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("ptkp_id").DefaultValue = ""
        oTable.Columns("ptkpdetail_line").DefaultValue = 0
        oTable.Columns("ptkpdetail_name").DefaultValue = ""
        oTable.Columns("ptkpdetail_value").DefaultValue = ""
        oTable.Columns("ptkpdetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Template with twelve columns. pkp_min, pkp_max, pkp_percentage and pkp_amount are all Long,
    ''' so a percentage of 12.5 cannot be held exactly in pkp_percentage.
    ''' </summary>
    Public Shared Function CreateTblMstPkp() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("pkp_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("pkp_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("pkp_description", GetType(String)))
        ' The four Long columns sit together at ordinals 4 to 7: min 4, max 5, percentage 6,
        ' amount 7.
        oTable.Columns.Add(New DataColumn("pkp_min", GetType(Long)))
        oTable.Columns.Add(New DataColumn("pkp_max", GetType(Long)))
        oTable.Columns.Add(New DataColumn("pkp_percentage", GetType(Long)))
        oTable.Columns.Add(New DataColumn("pkp_amount", GetType(Long)))
        oTable.Columns.Add(New DataColumn("pkp_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("pkp_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("pkp_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("pkp_modifydate", GetType(DateTime)))
        oTable.Columns("pkp_id").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""
        oTable.Columns("pkp_name").DefaultValue = ""
        oTable.Columns("pkp_description").DefaultValue = ""
        ' min and max both default to 0, so a fresh row describes the range 0 to 0 until the
        ' caller sets it.
        oTable.Columns("pkp_min").DefaultValue = 0
        oTable.Columns("pkp_max").DefaultValue = 0
        oTable.Columns("pkp_percentage").DefaultValue = 0
        oTable.Columns("pkp_amount").DefaultValue = 0
        oTable.Columns("pkp_createby").DefaultValue = ""
        oTable.Columns("pkp_createdate").DefaultValue = Now
        oTable.Columns("pkp_modifyby").DefaultValue = ""
        oTable.Columns("pkp_modifydate").DefaultValue = Now

        Return oTable
    End Function
    ''' <summary>
    ''' Detail template for the pkp master in the six-column layout, linked by pkp_id.
    ''' </summary>
    Public Shared Function CreateTblMstPkpdetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("pkp_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("pkpdetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("pkpdetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("pkpdetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("pkpdetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("pkp_id").DefaultValue = ""
        ' As in the other detail tables, the line starts at 0 and every string starts empty.
        oTable.Columns("pkpdetail_line").DefaultValue = 0
        oTable.Columns("pkpdetail_name").DefaultValue = ""
        oTable.Columns("pkpdetail_value").DefaultValue = ""
        oTable.Columns("pkpdetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""
        Return oTable
    End Function
    ''' <summary>
    ''' Location template with ten columns. location_code and location_kpp are plain strings placed
    ''' next to the usual name and description.
    ''' </summary>
    Public Shared Function CreateTblMstLocation() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("location_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("location_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("location_description", GetType(String)))
        ' code and kpp sit at ordinals 4 and 5, and the four audit columns follow at 6 to 9.
        oTable.Columns.Add(New DataColumn("location_code", GetType(String)))
        oTable.Columns.Add(New DataColumn("location_kpp", GetType(String)))
        oTable.Columns.Add(New DataColumn("location_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("location_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("location_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("location_modifydate", GetType(DateTime)))
        oTable.Columns("location_id").DefaultValue = ""
        oTable.Columns("company_id").DefaultValue = ""
        oTable.Columns("location_name").DefaultValue = ""
        oTable.Columns("location_description").DefaultValue = ""
        ' Both location_code and location_kpp start empty, so a fresh location carries no code
        ' until one is assigned.
        oTable.Columns("location_code").DefaultValue = ""
        oTable.Columns("location_kpp").DefaultValue = ""
        oTable.Columns("location_createby").DefaultValue = ""
        oTable.Columns("location_createdate").DefaultValue = Now
        oTable.Columns("location_modifyby").DefaultValue = ""
        oTable.Columns("location_modifydate").DefaultValue = Now

        Return oTable
    End Function
    ''' <summary>
    ''' Location detail template. It follows the six-column detail layout but names its description
    ''' column locationdetail_decr and its row id locationdetail_rowid, so code written for rowid or
    ''' a _descr suffix will not find them here.
    ''' </summary>
    Public Shared Function CreateTblMstLocationdetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("location_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("locationdetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("locationdetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("locationdetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("locationdetail_decr", GetType(String)))
        oTable.Columns.Add(New DataColumn("locationdetail_rowid", GetType(String)))
        oTable.Columns("location_id").DefaultValue = ""
        ' The line defaults to 0 and the other text columns to empty strings, as in the other
        ' detail tables.
        oTable.Columns("locationdetail_line").DefaultValue = 0
        oTable.Columns("locationdetail_name").DefaultValue = ""
        oTable.Columns("locationdetail_value").DefaultValue = ""
        oTable.Columns("locationdetail_decr").DefaultValue = ""
        oTable.Columns("locationdetail_rowid").DefaultValue = ""
        Return oTable
    End Function
    ''' <summary>
    ''' Employee template, the widest here at 32 columns. It holds personal data, String id columns
    ''' for place of birth, division, department, unit, grade, race, position, status, ptkp and
    ''' office, a deletion flag, a Long flag and audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstEmployee() As DataTable
        Dim oTable As New DataTable
        'cls OK
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("employee_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        ' employee_entrydate, employee_outdate and employee_dateofbirth are DateTime columns. The
        ' gender, religion, marital status, blood type and citizenship fields that follow are free
        ' strings.
        oTable.Columns.Add(New DataColumn("employee_entrydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("employee_outdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("employee_placeofbirthid", GetType(String)))
        oTable.Columns.Add(New DataColumn("employee_dateofbirth", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("employee_gender", GetType(String)))
        oTable.Columns.Add(New DataColumn("employee_religion", GetType(String)))
        oTable.Columns.Add(New DataColumn("employee_maritalstatus", GetType(String)))
        oTable.Columns.Add(New DataColumn("employee_bloodtype", GetType(String)))
        oTable.Columns.Add(New DataColumn("employee_citizenship", GetType(String)))
        ' Height and weight are Decimal, so they keep fractional values such as 172.5 exactly.
        oTable.Columns.Add(New DataColumn("employee_height", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("employee_weight", GetType(Decimal)))
        oTable.Columns.Add(New DataColumn("employee_jamsostek", GetType(String)))
        oTable.Columns.Add(New DataColumn("employee_npwp", GetType(String)))
        oTable.Columns.Add(New DataColumn("division_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("unit_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("grade_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("race_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("employee_photo", GetType(String)))
        oTable.Columns.Add(New DataColumn("position_id", GetType(String)))
        ' employee_deleted is the only column in this table that gets no default below, so a fresh
        ' row holds DBNull there, not False. A conversion such as CBool on that field fails until
        ' the flag is set.
        oTable.Columns.Add(New DataColumn("employee_deleted", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("status_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("ptkp_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("office_id", GetType(String)))
        ' employee_jamsostekflag is a Long, not a Boolean, so it can hold values other than 0 and
        ' 1.
        oTable.Columns.Add(New DataColumn("employee_jamsostekflag", GetType(Long)))
        ' The audit columns of this table carry the department_ prefix, so code that stamps an
        ' employee row must write department_createdate, department_createby and so on.
        oTable.Columns.Add(New DataColumn("department_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("department_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("department_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("department_createby", GetType(String)))

        oTable.Columns("employee_id").DefaultValue = ""
        oTable.Columns("employee_name").DefaultValue = ""
        oTable.Columns("employee_personalid").DefaultValue = ""
        ' Entry date, out date and date of birth all default to the instant this function ran.
        ' Until real values are written, a fresh row shows an out date equal to its entry date and
        ' a birth date of today.
        oTable.Columns("employee_entrydate").DefaultValue = Now
        oTable.Columns("employee_outdate").DefaultValue = Now
        oTable.Columns("employee_placeofbirthid").DefaultValue = ""
        oTable.Columns("employee_dateofbirth").DefaultValue = Now
        oTable.Columns("employee_gender").DefaultValue = ""
        oTable.Columns("employee_religion").DefaultValue = ""
        oTable.Columns("employee_maritalstatus").DefaultValue = ""
        oTable.Columns("employee_bloodtype").DefaultValue = ""
        oTable.Columns("employee_citizenship").DefaultValue = ""
        ' Height and weight start at Decimal zero, and employee_jamsostekflag, set further down,
        ' starts at Long zero.
        oTable.Columns("employee_height").DefaultValue = 0
        oTable.Columns("employee_weight").DefaultValue = 0
        oTable.Columns("employee_jamsostek").DefaultValue = ""
        oTable.Columns("employee_npwp").DefaultValue = ""
        oTable.Columns("division_id").DefaultValue = ""
        oTable.Columns("department_id").DefaultValue = ""
        oTable.Columns("unit_id").DefaultValue = ""
        oTable.Columns("grade_id").DefaultValue = ""
        oTable.Columns("race_id").DefaultValue = ""
        oTable.Columns("employee_photo").DefaultValue = ""
        oTable.Columns("position_id").DefaultValue = ""
        oTable.Columns("status_id").DefaultValue = ""
        oTable.Columns("ptkp_id").DefaultValue = ""
        oTable.Columns("office_id").DefaultValue = ""
        oTable.Columns("employee_jamsostekflag").DefaultValue = 0
        oTable.Columns("department_createdate").DefaultValue = Now
        oTable.Columns("department_modifyby").DefaultValue = ""
        oTable.Columns("department_modifydate").DefaultValue = Now
        oTable.Columns("department_createby").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Employee detail template in the six-column layout, linked by employee_id, which is a String
    ''' as in the employee template.
    ''' </summary>
    Public Shared Function CreateTblMstEmployeedetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeedetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("employeedetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeedetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("employeedetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("employee_id").DefaultValue = ""
        oTable.Columns("employeedetail_line").DefaultValue = 0
        oTable.Columns("employeedetail_name").DefaultValue = ""
        oTable.Columns("employeedetail_value").DefaultValue = ""
        oTable.Columns("employeedetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Training template with fifteen columns. training_hour is a Long, training_date a DateTime,
    ''' and vendor, trainer, materi, location, point and result are strings. company_id is the last
    ''' column, at ordinal 14.
    ''' </summary>
    Public Shared Function CreateTblMstTraining() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("training_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("training_name", GetType(String)))
        ' training_hour is a whole-number Long, so a session of 1.5 hours cannot be recorded
        ' exactly here.
        oTable.Columns.Add(New DataColumn("training_hour", GetType(Long)))
        oTable.Columns.Add(New DataColumn("training_vendor", GetType(String)))
        oTable.Columns.Add(New DataColumn("training_trainer", GetType(String)))
        oTable.Columns.Add(New DataColumn("training_materi", GetType(String)))
        oTable.Columns.Add(New DataColumn("training_location", GetType(String)))
        oTable.Columns.Add(New DataColumn("training_date", GetType(DateTime)))
        ' training_point and training_result are stored as text, so totals or averages across rows
        ' need parsing first.
        oTable.Columns.Add(New DataColumn("training_point", GetType(String)))
        oTable.Columns.Add(New DataColumn("training_result", GetType(String)))
        oTable.Columns.Add(New DataColumn("training_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("training_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("training_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("training_modifydate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        oTable.Columns("training_id").DefaultValue = ""
        oTable.Columns("training_name").DefaultValue = ""
        ' training_hour starts at 0.
        oTable.Columns("training_hour").DefaultValue = 0
        oTable.Columns("training_vendor").DefaultValue = ""
        oTable.Columns("training_trainer").DefaultValue = ""
        oTable.Columns("training_materi").DefaultValue = ""
        oTable.Columns("training_location").DefaultValue = ""
        ' training_date defaults to the build instant, including the time of day, in the same way
        ' as the audit dates below.
        oTable.Columns("training_date").DefaultValue = Now
        oTable.Columns("training_point").DefaultValue = ""
        oTable.Columns("training_result").DefaultValue = ""
        oTable.Columns("training_createby").DefaultValue = ""
        oTable.Columns("training_createdate").DefaultValue = Now
        oTable.Columns("training_modifyby").DefaultValue = ""
        oTable.Columns("training_modifydate").DefaultValue = Now
        oTable.Columns("company_id").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Training detail template in the six-column layout, linked by training_id.
    ''' </summary>
    Public Shared Function CreateTblMstTrainingdetail() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("training_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("trainingdetail_line", GetType(Long)))
        oTable.Columns.Add(New DataColumn("trainingdetail_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("trainingdetail_value", GetType(String)))
        oTable.Columns.Add(New DataColumn("trainingdetail_descr", GetType(String)))
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        oTable.Columns("training_id").DefaultValue = ""
        ' The line starts at 0, and the training_id link starts blank.
        oTable.Columns("trainingdetail_line").DefaultValue = 0
        oTable.Columns("trainingdetail_name").DefaultValue = ""
        oTable.Columns("trainingdetail_value").DefaultValue = ""
        oTable.Columns("trainingdetail_descr").DefaultValue = ""
        oTable.Columns("rowid").DefaultValue = ""

        Return oTable
    End Function
    ''' <summary>
    ''' Training type template with eight columns. trainingtype_category is a free string, and this
    ''' table holds no list of allowed values for it.
    ''' </summary>
    Public Shared Function CreateTblMstTrainingtype() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("trainingtype_id", GetType(String)))
        oTable.Columns.Add(New DataColumn("trainingtype_name", GetType(String)))
        oTable.Columns.Add(New DataColumn("trainingtype_description", GetType(String)))
        oTable.Columns.Add(New DataColumn("trainingtype_category", GetType(String)))
        oTable.Columns.Add(New DataColumn("trainingtype_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("trainingtype_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("trainingtype_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("trainingtype_modifydate", GetType(DateTime)))
        oTable.Columns("trainingtype_id").DefaultValue = ""
        oTable.Columns("trainingtype_name").DefaultValue = ""
        oTable.Columns("trainingtype_description").DefaultValue = ""
        ' A fresh type row has an empty category, which is an ordinary string value rather than
        ' DBNull.
        oTable.Columns("trainingtype_category").DefaultValue = ""
        oTable.Columns("trainingtype_createby").DefaultValue = ""
        oTable.Columns("trainingtype_createdate").DefaultValue = Now
        oTable.Columns("trainingtype_modifyby").DefaultValue = ""
        oTable.Columns("trainingtype_modifydate").DefaultValue = Now

        Return oTable
    End Function
    ''' <summary>
    ''' Component template. component_id is a Long, while every other id column in these templates
    ''' is a String. The id is followed by a name, eight Boolean flags, four audit columns and a
    ''' rowid string at the end.
    ''' </summary>
    Public Shared Function CreateTblMstComponent() As DataTable
        'cls OK
        Dim oTable As New DataTable
        oTable.Columns.Clear()
        oTable.Columns.Add(New DataColumn("component_id", GetType(Long)))
        oTable.Columns.Add(New DataColumn("component_name", GetType(String)))
        ' The eight flags run from component_istax at ordinal 2 to component_isprint at ordinal 9.
        ' Positional code must keep that sequence.
        oTable.Columns.Add(New DataColumn("component_istax", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("component_isplus", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("component_istemp", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("component_isfix", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("component_isjamsostek", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("component_isovertime", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("component_isdaily", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("component_isprint", GetType(Boolean)))
        oTable.Columns.Add(New DataColumn("component_createby", GetType(String)))
        oTable.Columns.Add(New DataColumn("component_createdate", GetType(DateTime)))
        oTable.Columns.Add(New DataColumn("component_modifyby", GetType(String)))
        oTable.Columns.Add(New DataColumn("component_modifydate", GetType(DateTime)))
        ' rowid gets no default below, so a fresh component row holds DBNull there while every
        ' other column has a value.
        oTable.Columns.Add(New DataColumn("rowid", GetType(String)))
        ' component_id defaults to 0, so several fresh rows share id 0 until each is given its own
        ' number. The table does not reject the duplicates.
        oTable.Columns("component_id").DefaultValue = 0
        oTable.Columns("component_name").DefaultValue = ""
        ' All eight flags start False after 0 is converted to Boolean.
        oTable.Columns("component_istax").DefaultValue = 0
        oTable.Columns("component_isplus").DefaultValue = 0
        oTable.Columns("component_istemp").DefaultValue = 0
        oTable.Columns("component_isfix").DefaultValue = 0
        oTable.Columns("component_isjamsostek").DefaultValue = 0
        oTable.Columns("component_isovertime").DefaultValue = 0
        oTable.Columns("component_isdaily").DefaultValue = 0
        oTable.Columns("component_isprint").DefaultValue = 0
        oTable.Columns("component_createby").DefaultValue = ""
        oTable.Columns("component_createdate").DefaultValue = Now
        oTable.Columns("component_modifyby").DefaultValue = ""
        oTable.Columns("component_modifydate").DefaultValue = Now


        Return oTable
    End Function


    ''' <summary>
    ''' PKWT (fixed-term contract) period of an employee: the employee, the contract start and end,
    ''' the names of the employee's organisation units, and audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstPkwt() As DataTable
        ' Built with two loops over arrays of names instead of one Add line per column. The first
        ' loop creates the eleven String columns and the second the four DateTime columns, so
        ' adding a column means adding its name to the array of the right type.
        Dim oTable As New DataTable
        ' Each pass adds a column and sets its default in the same step, so no column in this
        ' table is left without a default. The array order sets the ordinals: employee_id is 0 and
        ' employee_modifyby is 10.
        For Each name As String In New String() {"employee_id", "employee_name", "employee_personalid", "division_name", "department_name", "unit_name", "office_name", "company_name", "tipe_mail", "employee_createby", "employee_modifyby"}
            oTable.Columns.Add(New DataColumn(name, GetType(String)))
            oTable.Columns(name).DefaultValue = ""
        Next
        ' The DateTime columns follow all the String columns, from employee_periode1 at ordinal 11
        ' to employee_modifydate at ordinal 14.
        For Each name As String In New String() {"employee_periode1", "employee_periode2", "employee_createdate", "employee_modifydate"}
            oTable.Columns.Add(New DataColumn(name, GetType(DateTime)))
            ' Now.Date is the current day at midnight, so these defaults carry no time of day,
            ' unlike the Now defaults in the other templates. It is read again on each pass, so a
            ' run that crosses midnight gives the later columns the next day.
            oTable.Columns(name).DefaultValue = Now.Date
        Next
        ' The caller receives a fifteen-column table with no rows and a default on every column.
        Return oTable
    End Function
End Class
