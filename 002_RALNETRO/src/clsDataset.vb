' Builds empty, typed DataTable schemas for employee master data, absen figures, pay components,
' incentives and tax-item lines. Each Shared function creates a fresh table, adds its columns with
' .NET types, and then gives nearly every column a default, so rows made with NewRow start filled
' rather than DBNull. No function adds rows, a table name, a key or constraints. The functions
' share no state, so callers can call them in any order and get an independent table each time.
' Date and time defaults are captured when the function runs, not when a row is added.
Option Strict Off
Option Explicit On 

Imports System.Data
''' <summary>
''' Holds only Shared factory functions and keeps no fields, so it never needs an instance.
''' </summary>
Public Class clsDataset

    ''' <summary>
    ''' Returns a 45-column employee master table. Assigning to the function name inside the With
    ''' block sets the return value, so the table is built in place and returned when the function
    ''' ends. Ids, names, contact and organisation fields are strings; height, weight and gaji_pokok
    ''' are Decimal; employee_jamsostekflag is Int64; employee_deleted is Boolean.
    ''' </summary>
    Public Shared Function CreateTblMstEmployee() As DataTable
        CreateTblMstEmployee = New DataTable
        With CreateTblMstEmployee
            ' Clearing the columns of a table that was just created changes nothing, because the
            ' table starts with none.
            .Columns.Clear()
            .Columns.Add(New DataColumn("employee_id", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_name", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_entrydate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("employee_outdate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("employee_placeofbirthid", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_dateofbirth", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("employee_gender", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_religion", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_maritalstatus", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_bloodtype", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_citizenship", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_height", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("employee_weight", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("employee_jamsostek", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_fingerid", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_idno", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_address1", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_address2", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_notelp1", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_notelp2", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_npwp", GetType(System.String)))
            .Columns.Add(New DataColumn("division_id", GetType(System.String)))
            .Columns.Add(New DataColumn("department_id", GetType(System.String)))
            .Columns.Add(New DataColumn("unit_id", GetType(System.String)))
            .Columns.Add(New DataColumn("grade_id", GetType(System.String)))
            .Columns.Add(New DataColumn("race_id", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_photo", GetType(System.String)))
            .Columns.Add(New DataColumn("position_id", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_deleted", GetType(System.Boolean)))
            .Columns.Add(New DataColumn("employeetype_id", GetType(System.String)))
            .Columns.Add(New DataColumn("employeetypedetail_id", GetType(System.String)))
            .Columns.Add(New DataColumn("ptkp_id", GetType(System.String)))
            .Columns.Add(New DataColumn("office_id", GetType(System.String)))
            .Columns.Add(New DataColumn("company_id", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_jamsostekflag", GetType(System.Int64)))
            ' employee_costcenter is the one column here that gets no default below, so a new row
            ' holds DBNull there until it is set.
            .Columns.Add(New DataColumn("employee_costcenter", GetType(System.String)))
            .Columns.Add(New DataColumn("gaji_pokok", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("employeemutation_effectivedate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("employeemutation_enddate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("employeemutation_description", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_createdate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("employee_modifyby", GetType(System.String)))
            .Columns.Add(New DataColumn("employee_modifydate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("employee_createby", GetType(System.String)))

            ' DataTable.NewRow applies these defaults, so string fields of a new row start as
            ' empty text rather than DBNull.
            .Columns("employee_id").DefaultValue = ""
            .Columns("employee_name").DefaultValue = ""
            .Columns("employee_personalid").DefaultValue = ""
            ' Date.Today is read once, here. Every row made from this table gets the day the table
            ' was built, so a table built before midnight and used after it still stamps the
            ' earlier day.
            .Columns("employee_entrydate").DefaultValue = Date.Today
            ' The out date starts null, unlike the entry date, so a new row has no leaving date
            ' until one is set.
            .Columns("employee_outdate").DefaultValue = DBNull.Value
            .Columns("employee_placeofbirthid").DefaultValue = ""
            .Columns("employee_dateofbirth").DefaultValue = Date.Today
            .Columns("employee_gender").DefaultValue = ""
            .Columns("employee_religion").DefaultValue = ""
            .Columns("employee_maritalstatus").DefaultValue = ""
            .Columns("employee_bloodtype").DefaultValue = ""
            .Columns("employee_citizenship").DefaultValue = ""
            ' The column converts the Integer 0 to its own type, so the stored default is a
            ' Decimal zero.
            .Columns("employee_height").DefaultValue = 0
            .Columns("employee_weight").DefaultValue = 0
            .Columns("employee_jamsostek").DefaultValue = ""
            .Columns("employee_fingerid").DefaultValue = ""
            .Columns("employee_idno").DefaultValue = ""
            .Columns("employee_address1").DefaultValue = ""
            .Columns("employee_address2").DefaultValue = ""
            .Columns("employee_notelp1").DefaultValue = ""
            .Columns("employee_notelp2").DefaultValue = ""
            .Columns("employee_npwp").DefaultValue = ""
            .Columns("division_id").DefaultValue = ""
            .Columns("department_id").DefaultValue = ""
            .Columns("unit_id").DefaultValue = ""
            .Columns("grade_id").DefaultValue = ""
            .Columns("race_id").DefaultValue = ""
            .Columns("employee_photo").DefaultValue = ""
            .Columns("position_id").DefaultValue = ""
            ' The Boolean column converts 0 to False, so new rows start with employee_deleted =
            ' False.
            .Columns("employee_deleted").DefaultValue = 0
            .Columns("employeetype_id").DefaultValue = ""
            .Columns("employeetypedetail_id").DefaultValue = ""
            .Columns("ptkp_id").DefaultValue = ""
            .Columns("office_id").DefaultValue = ""
            .Columns("company_id").DefaultValue = ""

            .Columns("employee_jamsostekflag").DefaultValue = 0
            .Columns("gaji_pokok").DefaultValue = 0
            .Columns("employeemutation_effectivedate").DefaultValue = Date.Today
            ' The mutation end date defaults to today, the same as the effective date, so unless
            ' both are set a new row starts and ends its mutation on the day the table was built.
            .Columns("employeemutation_enddate").DefaultValue = Date.Today
            .Columns("employeemutation_description").DefaultValue = ""
            ' Now includes the time of day and is captured once. Create and modify stamps on every
            ' new row equal the moment this function ran, so a row added an hour later still
            ' carries the earlier time.
            .Columns("employee_createdate").DefaultValue = Now
            .Columns("employee_modifyby").DefaultValue = ""
            .Columns("employee_modifydate").DefaultValue = Now
            .Columns("employee_createby").DefaultValue = ""
        End With
    End Function

    ''' <summary>
    ''' Returns a 28-column table holding employee_personalid, tahun and bulan as text, followed by
    ''' 20 Decimal measures and the salary_id and audit fields. Every measure defaults to 0, so a
    ''' new row can be added into totals without a DBNull check.
    ''' </summary>
    Public Shared Function CreateTblMstAbsen() As DataTable
        CreateTblMstAbsen = New DataTable
        With CreateTblMstAbsen
            .Columns.Clear()
            .Columns.Add(New DataColumn("employee_personalid", GetType(System.String)))
            ' tahun and bulan are strings, so sorts and filters on them compare text: "10" sorts
            ' before "9" unless values are zero-padded. Here tahun comes before bulan; the
            ' incentive table uses the reverse order.
            .Columns.Add(New DataColumn("tahun", GetType(System.String)))
            .Columns.Add(New DataColumn("bulan", GetType(System.String)))
            .Columns.Add(New DataColumn("dinas", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("q", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("menit", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("sakit", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("izin", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("tk", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("hdr", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("hakcuti", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("dipakai", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("sisacuti", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("cuti_bersama", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("cuti_extra", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("shift", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("uangshift", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("hkx1", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("hkx2", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("hlx2", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("hlx3", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("hlx4", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("jamuml", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("salary_id", GetType(System.String)))
            .Columns.Add(New DataColumn("absen_createby", GetType(System.String)))
            .Columns.Add(New DataColumn("absen_createdate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("absen_modifyby", GetType(System.String)))
            .Columns.Add(New DataColumn("absen_modifydate", GetType(System.DateTime)))

            .Columns("employee_personalid").DefaultValue = ""
            .Columns("tahun").DefaultValue = ""
            .Columns("bulan").DefaultValue = ""
            .Columns("dinas").DefaultValue = 0
            .Columns("q").DefaultValue = 0
            .Columns("menit").DefaultValue = 0
            .Columns("sakit").DefaultValue = 0
            .Columns("izin").DefaultValue = 0
            .Columns("tk").DefaultValue = 0
            .Columns("hdr").DefaultValue = 0
            .Columns("hakcuti").DefaultValue = 0
            .Columns("dipakai").DefaultValue = 0
            .Columns("sisacuti").DefaultValue = 0
            .Columns("cuti_bersama").DefaultValue = 0
            .Columns("cuti_extra").DefaultValue = 0
            .Columns("shift").DefaultValue = 0
            .Columns("uangshift").DefaultValue = 0
            .Columns("hkx1").DefaultValue = 0
            .Columns("hkx2").DefaultValue = 0
            .Columns("hlx2").DefaultValue = 0
            .Columns("hlx3").DefaultValue = 0
            .Columns("hlx4").DefaultValue = 0
            .Columns("jamuml").DefaultValue = 0
            .Columns("salary_id").DefaultValue = ""

            .Columns("absen_createby").DefaultValue = ""
            ' Now.Date is midnight of the current day, so absen stamps carry no time of day,
            ' unlike the Now stamps of the employee and incentive tables.
            .Columns("absen_createdate").DefaultValue = Now.Date
            .Columns("absen_modifyby").DefaultValue = ""
            .Columns("absen_modifydate").DefaultValue = Now.Date
        End With
    End Function

    ''' <summary>
    ''' Returns a four-column pay component table. component_id is Int64 and defaults to 0, and
    ''' there is no unique constraint, so several new rows can share id 0 until real ids are
    ''' assigned.
    ''' </summary>
    Public Shared Function CreateTblMstComponent() As DataTable
        CreateTblMstComponent = New DataTable
        With CreateTblMstComponent
            .Columns.Clear()
            .Columns.Add(New DataColumn("component_id", GetType(System.Int64)))
            .Columns.Add(New DataColumn("component_name", GetType(System.String)))
            .Columns.Add(New DataColumn("component_istax", GetType(System.Boolean)))
            .Columns.Add(New DataColumn("component_isplus", GetType(System.Boolean)))

            .Columns("component_id").DefaultValue = 0
            .Columns("component_name").DefaultValue = ""
            ' Each Boolean column converts 0 to False, so a new row starts with component_istax
            ' and component_isplus both False.
            .Columns("component_istax").DefaultValue = 0
            .Columns("component_isplus").DefaultValue = 0
        End With
    End Function

    ''' <summary>
    ''' Returns a 13-column incentive table for each employee and month. Its columns run
    ''' employee_id, bulan, tahun, which differs from the tahun, bulan order of the absen and
    ''' tax-item tables, so code that reads by column index rather than by name must allow for it.
    ''' </summary>
    Public Shared Function CreateTblInsentif() As DataTable
        CreateTblInsentif = New DataTable
        With CreateTblInsentif
            .Columns.Clear()
            .Columns.Add(New DataColumn("employee_id", GetType(System.String)))
            .Columns.Add(New DataColumn("bulan", GetType(System.String)))
            .Columns.Add(New DataColumn("tahun", GetType(System.String)))
            ' jml_tugas and insentif are Decimal and default to 0 below, so amounts keep exact
            ' decimal digits and new rows sum without null checks.
            .Columns.Add(New DataColumn("jml_tugas", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("insentif", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("keterangan", GetType(System.String)))
            .Columns.Add(New DataColumn("division_id", GetType(System.String)))
            .Columns.Add(New DataColumn("unit_id", GetType(System.String)))
            .Columns.Add(New DataColumn("position_id", GetType(System.String)))
            .Columns.Add(New DataColumn("insentif_createby", GetType(System.String)))
            .Columns.Add(New DataColumn("insentif_createdate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("insentif_modifyby", GetType(System.String)))
            .Columns.Add(New DataColumn("insentif_modifydate", GetType(System.DateTime)))

            .Columns("employee_id").DefaultValue = ""
            .Columns("bulan").DefaultValue = ""
            .Columns("tahun").DefaultValue = ""
            .Columns("jml_tugas").DefaultValue = 0
            .Columns("insentif").DefaultValue = 0
            .Columns("keterangan").DefaultValue = ""
            .Columns("division_id").DefaultValue = ""
            .Columns("unit_id").DefaultValue = ""
            .Columns("position_id").DefaultValue = ""
            .Columns("insentif_createby").DefaultValue = ""
            ' As in the employee table, both stamps hold the date and time at which this function
            ' ran, shared by every row added later.
            .Columns("insentif_createdate").DefaultValue = Now
            .Columns("insentif_modifyby").DefaultValue = ""
            .Columns("insentif_modifydate").DefaultValue = Now
        End With
    End Function

    ''' <summary>
    ''' Premium (tax item) lines of an employee per month, for the premi screen (038).
    ''' </summary>
    Public Shared Function CreateTblMstItempajak() As DataTable
        ' This function skips Columns.Clear, which gives the same result because a new table has
        ' no columns. Each row holds one item text and a Decimal amount for an employee, tahun and
        ' bulan; item takes any text, since no length or value check is set.
        CreateTblMstItempajak = New DataTable
        With CreateTblMstItempajak
            .Columns.Add(New DataColumn("employee_id", GetType(System.String)))
            .Columns.Add(New DataColumn("tahun", GetType(System.String)))
            .Columns.Add(New DataColumn("bulan", GetType(System.String)))
            .Columns.Add(New DataColumn("item", GetType(System.String)))
            .Columns.Add(New DataColumn("amount", GetType(System.Decimal)))
            .Columns.Add(New DataColumn("itempajak_createby", GetType(System.String)))
            .Columns.Add(New DataColumn("itempajak_createdate", GetType(System.DateTime)))
            .Columns.Add(New DataColumn("itempajak_modifyby", GetType(System.String)))
            .Columns.Add(New DataColumn("itempajak_modifydate", GetType(System.DateTime)))

            .Columns("employee_id").DefaultValue = ""
            .Columns("tahun").DefaultValue = ""
            .Columns("bulan").DefaultValue = ""
            .Columns("item").DefaultValue = ""
            ' amount starts at 0 as a Decimal, so lines can be summed exactly without handling
            ' DBNull.
            .Columns("amount").DefaultValue = 0
            .Columns("itempajak_createby").DefaultValue = ""
            .Columns("itempajak_createdate").DefaultValue = Now
            .Columns("itempajak_modifyby").DefaultValue = ""
            .Columns("itempajak_modifydate").DefaultValue = Now
        End With
    End Function

End Class
