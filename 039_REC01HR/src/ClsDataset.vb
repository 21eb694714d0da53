' Builds empty, typed DataTable schemas for recruitment records and for their related detail and
' lookup lists. Each Shared factory returns a new table on every call. Every factory takes the
' same two steps: it adds the columns with their .NET types, then assigns each column a
' DefaultValue looked up by the name just added, so the second step depends on the first. Most of
' the detail schemas carry a Recruitment_id string column that callers can match against the
' master schema, but no DataRelation, key or constraint is declared anywhere. No state is kept
' between calls, so tables returned by different calls never affect one another.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
''' <summary>
''' Holds only Shared factory functions and no fields, so it never needs an instance. Each function
''' hands back a brand-new DataTable that the caller owns and can fill, bind or discard freely.
''' </summary>
Public Class clsDataset
    ''' <summary>
    ''' Creates the schema for the recruitment master record: personal data, organisational ids,
    ''' audit columns and a run of stage status/date pairs. Rows created with NewRow on the returned
    ''' table start with the defaults assigned below. A caller can therefore fill only the fields a
    ''' form collects, and every untouched string column still reads as an empty string rather than
    ''' DBNull.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitment() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        ' Column order here sets each column's ordinal, which matters to callers that read values
        ' by index or bind the table to a grid without explicit mappings. Adding a name that
        ' already exists in the collection throws DuplicateNameException.
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_personalid", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_entrydate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_outdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_placeofbirthid", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_dateofbirth", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_gender", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_religion", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_maritalstatus", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_bloodtype", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_citizenship", GetType(System.String)))
        ' Height and weight are Decimal. The Integer 0 assigned as their default below is
        ' converted to a Decimal zero by DataColumn at the moment DefaultValue is set.
        DtTemp.Columns.Add(New DataColumn("Recruitment_height", GetType(System.Decimal)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_weight", GetType(System.Decimal)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_jamsostek", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_fingerid", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_idno", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_address1", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_address2", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_notelp1", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_notelp2", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_npwp", GetType(System.String)))
        ' The organisational ids from here on are plain String columns defaulting to an empty
        ' string. No relation to any lookup table is declared, so the table accepts ids that match
        ' nothing.
        DtTemp.Columns.Add(New DataColumn("division_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("department_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("unit_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("grade_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("race_id", GetType(System.String)))
        ' The photo is held as a String, not as bytes, and defaults to an empty string.
        DtTemp.Columns.Add(New DataColumn("Recruitment_photo", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("position_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("position_id2", GetType(System.String)))
        ' Boolean column whose default is written below as the Integer 0. DataColumn converts that
        ' value to False when the default is assigned.
        DtTemp.Columns.Add(New DataColumn("Recruitment_deleted", GetType(System.Boolean)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttype_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttypedetail_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("ptkp_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("office_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("company_id", GetType(System.String)))
        ' This flag is an Int64, not a Boolean, so callers compare it with numbers. It defaults to
        ' 0.
        DtTemp.Columns.Add(New DataColumn("Recruitment_jamsostekflag", GetType(System.Int64)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_createdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_modifyby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_modifydate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_createby", GetType(System.String)))
        ' From here to the end the columns come in pairs: a status string and a DateTime for each
        ' stage name. Each status starts as an empty string and each date as DBNull, so a stage
        ' that has no date yet reads back as DBNull rather than as some date.
        DtTemp.Columns.Add(New DataColumn("administration_status", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("administration_date", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("psikotes_status", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("psikotes_date", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("itvhr_status", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("itvhr_date", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("itvuser_status", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("itvuser_date", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("itvgm_status", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("itvgm_date", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("itvdir_status", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("itvdir_date", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("offering_status", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("offering_date", GetType(System.DateTime)))


        ' Defaults are looked up by column name. The indexer returns Nothing for a name that was
        ' never added above, so a misspelt name here fails with a NullReferenceException when the
        ' function runs. Renaming a column therefore means changing both its Add line and its
        ' default line.
        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitment_name").DefaultValue = ""
        DtTemp.Columns("Recruitment_personalid").DefaultValue = ""
        ' Date.Today is evaluated once, when this function runs, and stored as a fixed value with
        ' a midnight time part. Every row created later from this table gets that same date. For
        ' example, a table built on one day and kept open past midnight still stamps the previous
        ' day.
        DtTemp.Columns("Recruitment_entrydate").DefaultValue = Date.Today
        ' DBNull.Value as the default leaves the out date empty for new rows. Reading it with
        ' CDate or DirectCast without first checking IsDBNull throws an exception.
        DtTemp.Columns("Recruitment_outdate").DefaultValue = DBNull.Value
        DtTemp.Columns("Recruitment_placeofbirthid").DefaultValue = ""
        DtTemp.Columns("Recruitment_dateofbirth").DefaultValue = Date.Today
        DtTemp.Columns("Recruitment_gender").DefaultValue = ""
        DtTemp.Columns("Recruitment_religion").DefaultValue = ""
        DtTemp.Columns("Recruitment_maritalstatus").DefaultValue = ""
        DtTemp.Columns("Recruitment_bloodtype").DefaultValue = ""
        DtTemp.Columns("Recruitment_citizenship").DefaultValue = ""
        ' The Integer literal is converted to the column's Decimal type at this assignment. A
        ' default that cannot be converted to the column type raises its exception here, not later
        ' when a row is created.
        DtTemp.Columns("Recruitment_height").DefaultValue = 0
        DtTemp.Columns("Recruitment_weight").DefaultValue = 0
        DtTemp.Columns("Recruitment_jamsostek").DefaultValue = ""
        DtTemp.Columns("Recruitment_fingerid").DefaultValue = ""
        DtTemp.Columns("Recruitment_idno").DefaultValue = ""
        DtTemp.Columns("Recruitment_address1").DefaultValue = ""
        DtTemp.Columns("Recruitment_address2").DefaultValue = ""
        DtTemp.Columns("Recruitment_notelp1").DefaultValue = ""
        DtTemp.Columns("Recruitment_notelp2").DefaultValue = ""
        DtTemp.Columns("Recruitment_npwp").DefaultValue = ""
        DtTemp.Columns("division_id").DefaultValue = ""
        DtTemp.Columns("department_id").DefaultValue = ""
        DtTemp.Columns("unit_id").DefaultValue = ""
        DtTemp.Columns("grade_id").DefaultValue = ""
        DtTemp.Columns("race_id").DefaultValue = ""
        DtTemp.Columns("Recruitment_photo").DefaultValue = ""
        DtTemp.Columns("position_id").DefaultValue = ""
        DtTemp.Columns("position_id2").DefaultValue = ""
        DtTemp.Columns("Recruitment_deleted").DefaultValue = 0
        DtTemp.Columns("Recruitmenttype_id").DefaultValue = ""
        DtTemp.Columns("Recruitmenttypedetail_id").DefaultValue = ""
        DtTemp.Columns("ptkp_id").DefaultValue = ""
        DtTemp.Columns("office_id").DefaultValue = ""
        DtTemp.Columns("company_id").DefaultValue = ""
        DtTemp.Columns("Recruitment_jamsostekflag").DefaultValue = 0
        ' Now is captured once, so create date and modify date both hold the moment the table was
        ' built, not the moment a row is added. For example, a table built at 09:00 whose row is
        ' added at 15:00 still defaults both columns to 09:00. Callers that need the real time
        ' must set these columns themselves.
        DtTemp.Columns("Recruitment_createdate").DefaultValue = Now
        DtTemp.Columns("Recruitment_modifyby").DefaultValue = ""
        DtTemp.Columns("Recruitment_modifydate").DefaultValue = Now
        DtTemp.Columns("Recruitment_createby").DefaultValue = ""
        DtTemp.Columns("administration_status").DefaultValue = ""
        ' Every stage date from here down defaults to DBNull.Value, matching the empty status
        ' string assigned beside it.
        DtTemp.Columns("administration_date").DefaultValue = DBNull.Value
        DtTemp.Columns("psikotes_status").DefaultValue = ""
        DtTemp.Columns("psikotes_date").DefaultValue = DBNull.Value
        DtTemp.Columns("itvhr_status").DefaultValue = ""
        DtTemp.Columns("itvhr_date").DefaultValue = DBNull.Value
        DtTemp.Columns("itvuser_status").DefaultValue = ""
        DtTemp.Columns("itvuser_date").DefaultValue = DBNull.Value
        DtTemp.Columns("itvgm_status").DefaultValue = ""
        DtTemp.Columns("itvgm_date").DefaultValue = DBNull.Value
        DtTemp.Columns("itvdir_status").DefaultValue = ""
        DtTemp.Columns("itvdir_date").DefaultValue = DBNull.Value
        DtTemp.Columns("offering_status").DefaultValue = ""
        DtTemp.Columns("offering_date").DefaultValue = DBNull.Value

        ' The returned table has columns and defaults but no rows, no primary key and no
        ' constraints. Duplicate Recruitment_id values are therefore not rejected by the table
        ' itself.
        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for education history rows: the owner's Recruitment_id, a row id string, level, name,
    ''' city and a start/end year pair. Neither id column is unique-constrained here.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmenteducation() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenteducation_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenteducation_level", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenteducation_name", GetType(System.String)))
        ' Start and end years are whole Int32 numbers, not dates, and default to 0. A row whose
        ' years were never filled reads 0 rather than DBNull, so callers cannot tell an unfilled
        ' year from an explicit 0.
        DtTemp.Columns.Add(New DataColumn("Recruitmenteducation_startyear", GetType(System.Int32)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenteducation_endyear", GetType(System.Int32)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenteducation_city", GetType(System.String)))


        ' Text columns default to empty strings and the year columns to 0, so a row added with
        ' NewRow and saved unchanged carries no DBNull values.
        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmenteducation_id").DefaultValue = ""
        DtTemp.Columns("Recruitmenteducation_level").DefaultValue = ""
        DtTemp.Columns("Recruitmenteducation_name").DefaultValue = ""
        DtTemp.Columns("Recruitmenteducation_startyear").DefaultValue = 0
        DtTemp.Columns("Recruitmenteducation_endyear").DefaultValue = 0
        DtTemp.Columns("Recruitmenteducation_city").DefaultValue = ""

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for training experience rows. Unlike the later training schema, it stores only a
    ''' DateTime period, vendor and place, and has no audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmenttrainingexp() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()

        ' Recruitment_id comes first here, as in most of the detail schemas, so callers reading by
        ' index find it at ordinal 0.
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttrainingexp_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttrainingexp_name", GetType(System.String)))
        ' Both ends of the period are DateTime and default to today's date captured at call time.
        ' A new row therefore starts with a zero-length period on the day the table was built.
        DtTemp.Columns.Add(New DataColumn("Recruitmenttrainingexp_startperiod", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttrainingexp_endperiod", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttrainingexp_vendor", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttrainingexp_place", GetType(System.String)))


        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmenttrainingexp_id").DefaultValue = ""
        DtTemp.Columns("Recruitmenttrainingexp_name").DefaultValue = ""
        DtTemp.Columns("Recruitmenttrainingexp_startperiod").DefaultValue = Date.Today
        DtTemp.Columns("Recruitmenttrainingexp_endperiod").DefaultValue = Date.Today
        DtTemp.Columns("Recruitmenttrainingexp_vendor").DefaultValue = ""
        DtTemp.Columns("Recruitmenttrainingexp_place").DefaultValue = ""

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for family member rows. All six columns are strings defaulting to an empty string, so
    ''' a new row never contains DBNull.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmentfamily() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentfamily_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentfamily_type", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentfamily_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentfamily_gender", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentfamily_job", GetType(System.String)))


        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentfamily_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentfamily_type").DefaultValue = ""
        DtTemp.Columns("Recruitmentfamily_name").DefaultValue = ""
        DtTemp.Columns("Recruitmentfamily_gender").DefaultValue = ""
        DtTemp.Columns("Recruitmentfamily_job").DefaultValue = ""

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for previous employment rows: company, a DateTime period, last position and a Decimal
    ''' last salary.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmentworkexp() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()

        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentworkexp_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentworkexp_company", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentworkexp_startperiod", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentworkexp_endperiod", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentworkexp_lastposition", GetType(System.String)))
        ' Decimal keeps the salary exact in base 10, unlike Double. Its default 0 below is
        ' converted from Integer when it is assigned.
        DtTemp.Columns.Add(New DataColumn("Recruitmentworkexp_lastsalary", GetType(System.Decimal)))


        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentworkexp_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentworkexp_company").DefaultValue = ""
        ' Start and end period both default to today's date captured when the function ran, so a
        ' new row has equal start and end dates.
        DtTemp.Columns("Recruitmentworkexp_startperiod").DefaultValue = Date.Today
        DtTemp.Columns("Recruitmentworkexp_endperiod").DefaultValue = Date.Today
        DtTemp.Columns("Recruitmentworkexp_lastposition").DefaultValue = ""
        DtTemp.Columns("Recruitmentworkexp_lastsalary").DefaultValue = 0

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for contact person rows. All seven columns are strings with empty defaults.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmentrelation() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentrelation_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentrelation_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentrelation_relation", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentrelation_address", GetType(System.String)))
        ' Two phone-related string columns sit side by side. Both default to an empty string, and
        ' nothing here ties one to the other.
        DtTemp.Columns.Add(New DataColumn("Recruitmentrelation_phone", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentrelation_phonenumber", GetType(System.String)))


        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentrelation_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentrelation_name").DefaultValue = ""
        DtTemp.Columns("Recruitmentrelation_relation").DefaultValue = ""
        DtTemp.Columns("Recruitmentrelation_address").DefaultValue = ""
        DtTemp.Columns("Recruitmentrelation_phone").DefaultValue = ""
        DtTemp.Columns("Recruitmentrelation_phonenumber").DefaultValue = ""

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for a place of birth lookup. It carries a company_id and create/modify audit columns
    ''' next to the id, name and description.
    ''' </summary>
    Public Shared Function CreateTblMstPlaceofbirth() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        ' company_id sits next to the id, but no uniqueness is enforced on either column or on the
        ' pair. Two rows may therefore hold the same placeofbirth_id.
        DtTemp.Columns.Add(New DataColumn("placeofbirth_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("company_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("placeofbirth_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("placeofbirth_description", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("placeofbirth_createby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("placeofbirth_createdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("placeofbirth_modifyby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("placeofbirth_modifydate", GetType(System.DateTime)))


        DtTemp.Columns("placeofbirth_id").DefaultValue = ""
        DtTemp.Columns("company_id").DefaultValue = ""
        DtTemp.Columns("placeofbirth_name").DefaultValue = ""
        DtTemp.Columns("placeofbirth_description").DefaultValue = ""
        DtTemp.Columns("placeofbirth_createby").DefaultValue = ""
        ' Audit timestamps default to Now captured at call time. Every row added to one table
        ' instance gets the same create and modify time unless the caller overwrites them.
        DtTemp.Columns("placeofbirth_createdate").DefaultValue = Now
        DtTemp.Columns("placeofbirth_modifyby").DefaultValue = ""
        DtTemp.Columns("placeofbirth_modifydate").DefaultValue = Now

        Return DtTemp

    End Function
    ''' <summary>
    ''' Schema for a race lookup with disabled and group flags and audit columns. company_id is
    ''' added last, so its ordinal is the final one, unlike in the place of birth schema.
    ''' </summary>
    Public Shared Function CreateTblMstRace() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        DtTemp.Columns.Add(New DataColumn("race_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("race_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("race_description", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("race_isdisabled", GetType(System.Boolean)))
        DtTemp.Columns.Add(New DataColumn("race_isgroup", GetType(System.Boolean)))
        DtTemp.Columns.Add(New DataColumn("race_createby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("race_createdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("race_modifyby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("race_modifydate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("company_id", GetType(System.String)))


        DtTemp.Columns("race_id").DefaultValue = ""
        DtTemp.Columns("race_name").DefaultValue = ""
        DtTemp.Columns("race_description").DefaultValue = ""
        ' The flags are Boolean, and these Integer 0 defaults become False when assigned.
        DtTemp.Columns("race_isdisabled").DefaultValue = 0
        DtTemp.Columns("race_isgroup").DefaultValue = 0
        DtTemp.Columns("race_createby").DefaultValue = ""
        DtTemp.Columns("race_createdate").DefaultValue = Now
        DtTemp.Columns("race_modifyby").DefaultValue = ""
        DtTemp.Columns("race_modifydate").DefaultValue = Now
        DtTemp.Columns("company_id").DefaultValue = ""

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for training rows: hour count, vendor, trainer, material, place, location, a DateTime
    ''' start/end pair, point, description and audit columns. Recruitmenttraining_id comes before
    ''' Recruitment_id here, the reverse of most detail schemas, which matters only to callers
    ''' reading by ordinal.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmenttraining() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_name", GetType(System.String)))
        ' Hours are held as Int64 whole numbers, so fractional hours cannot be stored. The default
        ' is 0.
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_hour", GetType(System.Int64)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_vendor", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_trainer", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_materitraining", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_place", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_location", GetType(System.String)))
        ' Start and end dates default to today at midnight, while the audit columns below default
        ' to the full current time. Both are fixed at call time.
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_startdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_enddate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_point", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_description", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_createdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_createby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_modifydate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmenttraining_modifyby", GetType(System.String)))


        DtTemp.Columns("Recruitmenttraining_id").DefaultValue = ""
        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_name").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_hour").DefaultValue = 0
        DtTemp.Columns("Recruitmenttraining_vendor").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_trainer").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_materitraining").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_place").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_location").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_startdate").DefaultValue = Date.Today
        DtTemp.Columns("Recruitmenttraining_enddate").DefaultValue = Date.Today
        DtTemp.Columns("Recruitmenttraining_point").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_description").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_createdate").DefaultValue = Now
        DtTemp.Columns("Recruitmenttraining_createby").DefaultValue = ""
        DtTemp.Columns("Recruitmenttraining_modifydate").DefaultValue = Now
        DtTemp.Columns("Recruitmenttraining_modifyby").DefaultValue = ""

        Return DtTemp
    End Function
    ''' <summary>
    ''' Header schema for a shift schedule. Year and month strings are its only descriptive fields
    ''' besides the audit columns, and it has no id or Recruitment_id column.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmentShift() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        ' Year and month are strings, so comparisons and sorting on them are textual. For example,
        ' "10" sorts before "9" unless the stored months are padded to two digits.
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_year", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_month", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_createdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_createby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_modifydate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_modifyby", GetType(System.String)))

        DtTemp.Columns("Recruitmentshift_year").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_month").DefaultValue = ""
        ' Create and modify timestamps default to Now, fixed when this function runs.
        DtTemp.Columns("Recruitmentshift_createdate").DefaultValue = Now
        DtTemp.Columns("Recruitmentshift_createby").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_modifydate").DefaultValue = Now
        DtTemp.Columns("Recruitmentshift_modifyby").DefaultValue = ""

        Return DtTemp
    End Function

    ''' <summary>
    ''' Schema for the shift definition lookup: name, description, start and end time, two Boolean
    ''' flags and audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstShift() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        DtTemp.Columns.Add(New DataColumn("shift_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("shift_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("shift_description", GetType(System.String)))
        ' Start and end times are plain strings defaulting to empty. The table enforces no time
        ' format, so any time arithmetic on these columns needs parsing by the caller.
        DtTemp.Columns.Add(New DataColumn("shift_starttime", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("shift_endtime", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("shift_isdisabled", GetType(System.Boolean)))
        DtTemp.Columns.Add(New DataColumn("shift_isgroup", GetType(System.Boolean)))
        DtTemp.Columns.Add(New DataColumn("shift_createby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("shift_createdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("shift_modifyby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("shift_modifydate", GetType(System.DateTime)))


        DtTemp.Columns("shift_id").DefaultValue = ""
        DtTemp.Columns("shift_name").DefaultValue = ""
        DtTemp.Columns("shift_description").DefaultValue = ""
        DtTemp.Columns("shift_starttime").DefaultValue = ""
        DtTemp.Columns("shift_endtime").DefaultValue = ""
        ' Boolean flags with Integer 0 defaults, converted to False on assignment.
        DtTemp.Columns("shift_isdisabled").DefaultValue = 0
        DtTemp.Columns("shift_isgroup").DefaultValue = 0
        DtTemp.Columns("shift_createby").DefaultValue = ""
        DtTemp.Columns("shift_createdate").DefaultValue = Now
        DtTemp.Columns("shift_modifyby").DefaultValue = ""
        DtTemp.Columns("shift_modifydate").DefaultValue = Now


        Return DtTemp
    End Function


    ''' <summary>
    ''' Schema for a monthly shift grid. Each row carries a person id and name, a shift id, a year
    ''' and month, and 31 string columns named by day number 1 to 31. Every row has all 31 columns,
    ''' so in a 30-day month or in February the trailing day columns simply keep their empty
    ''' default.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmentShiftDetil() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_id", GetType(System.String)))
        ' Recruitment_name is held as a copy in each row, and nothing here keeps it in step with
        ' the master schema.
        DtTemp.Columns.Add(New DataColumn("Recruitment_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_year", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_month", GetType(System.String)))
        ' Day columns are named Recruitmentshift_ plus the day number, so day d can be addressed
        ' as "Recruitmentshift_" & d. A d outside 1 to 31 matches no column.
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_1", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_2", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_3", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_4", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_5", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_6", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_7", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_8", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_9", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_10", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_11", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_12", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_13", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_14", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_15", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_16", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_17", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_18", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_19", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_20", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_21", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_22", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_23", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_24", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_25", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_26", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_27", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_28", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_29", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_30", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_31", GetType(System.String)))


        ' Every column, including all 31 day columns, defaults to an empty string. An unassigned
        ' day therefore reads as "" rather than DBNull.
        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_id").DefaultValue = ""
        DtTemp.Columns("Recruitment_name").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_year").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_month").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_1").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_2").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_3").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_4").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_5").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_6").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_7").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_8").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_9").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_10").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_11").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_12").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_13").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_14").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_15").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_16").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_17").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_18").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_19").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_20").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_21").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_22").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_23").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_24").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_25").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_26").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_27").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_28").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_29").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_30").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_31").DefaultValue = ""

        Return DtTemp
    End Function

    ''' <summary>
    ''' Builds a table with the same columns, types, order and defaults as the shift detail schema
    ''' above, as a separate instance. Changing one schema without the other makes them differ,
    ''' which affects any caller that copies rows between them by name or ordinal.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmentShiftDetil_Temp() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_year", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_month", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_1", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_2", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_3", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_4", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_5", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_6", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_7", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_8", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_9", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_10", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_11", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_12", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_13", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_14", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_15", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_16", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_17", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_18", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_19", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_20", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_21", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_22", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_23", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_24", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_25", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_26", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_27", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_28", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_29", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_30", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentshift_31", GetType(System.String)))


        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_id").DefaultValue = ""
        DtTemp.Columns("Recruitment_name").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_year").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_month").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_1").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_2").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_3").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_4").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_5").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_6").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_7").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_8").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_9").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_10").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_11").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_12").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_13").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_14").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_15").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_16").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_17").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_18").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_19").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_20").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_21").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_22").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_23").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_24").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_25").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_26").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_27").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_28").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_29").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_30").DefaultValue = ""
        DtTemp.Columns("Recruitmentshift_31").DefaultValue = ""

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for exit rows: status, an Int64 onleaveleft count defaulting to 0, out date,
    ''' description, reason and audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmentexit() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        ' Recruitmentexit_id comes first and Recruitment_id second, with a copy of
        ' Recruitment_name stored beside it.
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_status", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_onleaveleft", GetType(System.Int64)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_outdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_description", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_reason", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_createdate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_modifyby", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_modifydate", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentexit_createby", GetType(System.String)))


        DtTemp.Columns("Recruitmentexit_id").DefaultValue = ""
        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitment_name").DefaultValue = ""
        DtTemp.Columns("Recruitmentexit_status").DefaultValue = ""
        DtTemp.Columns("Recruitmentexit_onleaveleft").DefaultValue = 0
        ' The out date defaults to today rather than DBNull as in the master schema, so a new exit
        ' row always has a date.
        DtTemp.Columns("Recruitmentexit_outdate").DefaultValue = Date.Today
        DtTemp.Columns("Recruitmentexit_description").DefaultValue = ""
        DtTemp.Columns("Recruitmentexit_reason").DefaultValue = ""
        ' Here the create and modify columns default to Date.Today, so their time part is
        ' midnight. In every other schema the audit timestamps default to Now, which includes the
        ' current time.
        DtTemp.Columns("Recruitmentexit_createdate").DefaultValue = Date.Today
        DtTemp.Columns("Recruitmentexit_modifyby").DefaultValue = ""
        DtTemp.Columns("Recruitmentexit_modifydate").DefaultValue = Date.Today
        DtTemp.Columns("Recruitmentexit_createby").DefaultValue = ""


        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema linking a person's Recruitment_id to an asset_id, with an isback Boolean flag, a
    ''' DateTime and a description.
    ''' </summary>
    Public Shared Function CreateTblMstAssetdetail() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        DtTemp.Columns.Add(New DataColumn("assetdetail_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("asset_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("assetdetail_isback", GetType(System.Boolean)))
        DtTemp.Columns.Add(New DataColumn("assetdetail_date", GetType(System.DateTime)))
        DtTemp.Columns.Add(New DataColumn("assetdetail_description", GetType(System.String)))

        DtTemp.Columns("assetdetail_id").DefaultValue = ""
        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("asset_id").DefaultValue = ""
        ' The 0 becomes False on assignment. The date below defaults to the full current time
        ' captured at call time.
        DtTemp.Columns("assetdetail_isback").DefaultValue = 0
        DtTemp.Columns("assetdetail_date").DefaultValue = Now
        DtTemp.Columns("assetdetail_description").DefaultValue = ""

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for salary rows per person: type and component strings and a Decimal amount
    ''' defaulting to zero.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmentsalary() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()

        ' Recruitment_id comes first, then the row's own id, as in most of the per-person detail
        ' schemas.
        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentsalary_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentsalary_type", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentsalary_component", GetType(System.String)))
        ' Decimal keeps amounts exact when many rows are summed. For example, 0.1 added ten times
        ' gives exactly 1.0, while a Double column would drift.
        DtTemp.Columns.Add(New DataColumn("Recruitmentsalary_amount", GetType(System.Decimal)))

        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentsalary_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentsalary_type").DefaultValue = ""
        DtTemp.Columns("Recruitmentsalary_component").DefaultValue = ""
        DtTemp.Columns("Recruitmentsalary_amount").DefaultValue = 0

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for bank account rows per person. It holds both bank_id and bank_name, so the name is
    ''' stored beside the id and the table does not keep it in step with any bank lookup.
    ''' </summary>
    Public Shared Function CreateTblMstRecruitmentrekening() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()

        DtTemp.Columns.Add(New DataColumn("Recruitment_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentrekening_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("bank_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("bank_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentrekening_no", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Recruitmentrekening_cabangbank", GetType(System.String)))

        DtTemp.Columns("Recruitment_id").DefaultValue = ""
        DtTemp.Columns("Recruitmentrekening_id").DefaultValue = ""
        DtTemp.Columns("bank_id").DefaultValue = ""
        DtTemp.Columns("bank_name").DefaultValue = ""
        DtTemp.Columns("Recruitmentrekening_no").DefaultValue = ""
        DtTemp.Columns("Recruitmentrekening_cabangbank").DefaultValue = ""

        Return DtTemp
    End Function
    ''' <summary>
    ''' Schema for the component lookup: an id, a name and two Boolean flags.
    ''' </summary>
    Public Shared Function CreateTblMstComponent() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        ' This is the only id column in these schemas typed Int64 rather than String. Rows created
        ' without an id all share the default 0. Comparing it with the String component column of
        ' the salary schema requires converting one side.
        DtTemp.Columns.Add(New DataColumn("component_id", GetType(System.Int64)))
        DtTemp.Columns.Add(New DataColumn("component_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("component_istax", GetType(System.Boolean)))
        DtTemp.Columns.Add(New DataColumn("component_isplus", GetType(System.Boolean)))


        ' The Integer 0 is widened to Int64 when assigned.
        DtTemp.Columns("component_id").DefaultValue = 0
        DtTemp.Columns("component_name").DefaultValue = ""
        ' Both flags default to False through conversion of the Integer 0.
        DtTemp.Columns("component_istax").DefaultValue = 0
        DtTemp.Columns("component_isplus").DefaultValue = 0

        Return DtTemp
    End Function

    ''' <summary>
    ''' Schema for the bank lookup: id, name, description and a disabled flag.
    ''' </summary>
    Public Shared Function CreateTblMstBank() As DataTable
        Dim DtTemp As New DataTable

        DtTemp.Columns.Clear()
        ' The id and name columns are spelled with a capital B, while bank_descr and
        ' bank_isdisabled are lower case. DataColumnCollection name lookups fall back to
        ' case-insensitive matching, so "bank_id" still finds Bank_id, but code comparing
        ' ColumnName strings directly must use the exact spelling.
        DtTemp.Columns.Add(New DataColumn("Bank_id", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("Bank_name", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("bank_descr", GetType(System.String)))
        DtTemp.Columns.Add(New DataColumn("bank_isdisabled", GetType(System.Boolean)))


        DtTemp.Columns("Bank_id").DefaultValue = ""
        DtTemp.Columns("Bank_name").DefaultValue = ""
        DtTemp.Columns("bank_descr").DefaultValue = ""
        ' The Integer 0 default is converted to False for this Boolean column.
        DtTemp.Columns("bank_isdisabled").DefaultValue = 0

        Return DtTemp
    End Function

End Class
