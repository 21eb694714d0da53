Namespace Datasource
''' <summary>
''' Full employee record for reports. Raw ids sit beside their display names, such as company_id
''' with company_name and grade_id with grade_name. Nothing here looks one up from the other, so
''' whoever fills the object must set both.
''' </summary>
Public Class clsEmployeeComplete
    ''' <summary>
    ''' Every String field starts as Nothing rather than an empty string, so an id, name or code
    ''' that was never set reads back as Nothing, and code that formats, trims or compares it must
    ''' allow for that.
    ''' </summary>
    Private m_employee_id As String
    Private m_employee_name As String
    ''' <summary>
    ''' Held apart from employee_id, and no code here copies or checks one against the other, so the
    ''' two can disagree and each must be set on its own.
    ''' </summary>
    Private m_nik As String
    ''' <summary>
    ''' This is a Date?, like the entrydate property. An unset entry date reads back as Nothing.
    ''' outdate, dateofbirth and employee_date are true nullables.
    ''' </summary>
    Private m_entrydate As Date?
    ''' <summary>
    ''' No code here compares outdate with entrydate, so an out date that falls before the entry
    ''' date is stored exactly as given.
    ''' </summary>
    Private m_outdate As Date?
    ''' <summary>
    ''' Pairs with placeofbirth_name. As with every id and name pair in this class, changing one
    ''' leaves the other as it was.
    ''' </summary>
    Private m_placeofbirth_id As String
    ''' <summary>
    ''' No range check is made, so a birth date after entrydate, or in the future, is kept as set.
    ''' </summary>
    Private m_dateofbirth As Date?
    Private m_employee_date As Date?
    ''' <summary>
    ''' gender, religion, maritalstatus, bloodtype and citizenship are free text. No list of allowed
    ''' values is enforced here, so spelling and case are whatever the filler supplied, and
    ''' comparisons on them are only as reliable as that input.
    ''' </summary>
    Private m_gender As String
    Private m_religion As String
    Private m_maritalstatus As String
    Private m_bloodtype As String
    Private m_citizenship As String
    ''' <summary>
    ''' Decimals default to 0, so an unset height or weight cannot be told apart from a recorded
    ''' zero.
    ''' </summary>
    Private m_height As Decimal
    Private m_weight As Decimal
    ''' <summary>
    ''' jamsostek_no, fingerid, ktp, the phone numbers and npwp are Strings. Leading zeros and
    ''' separators in them pass through unchanged, and a numeric type would drop them.
    ''' </summary>
    Private m_jamsostek_no As String
    Private m_fingerid As String
    Private m_ktp As String
    Private m_address1 As String
    Private m_address2 As String
    Private m_telp1 As String
    Private m_telp2 As String
    Private m_npwp As String
    ''' <summary>
    ''' The keys from company_id through race_id each pair with a _name field further down. Setting
    ''' a key does not clear or refresh its name, so if company_id is reassigned, company_name keeps
    ''' showing the old company until it is set too.
    ''' </summary>
    Private m_company_id As String
    Private m_office_id As String
    Private m_division_id As String
    Private m_department_id As String
    ''' <summary>
    ''' Pairs with unit_name. Unlike the other keys, it has no _id suffix.
    ''' </summary>
    Private m_unit As String
    Private m_employeetype_id As String
    Private m_employeetypedetail_id As String
    Private m_ptkp_id As String
    Private m_grade_id As String
    Private m_position_id As String
    Private m_race_id As String
    ''' <summary>
    ''' Booleans default to False, so an object that was never filled reports not deleted and
    ''' jamsostekflag off. clsPegawai keeps the deleted flag as a String, and its jamsostek flag as
    ''' an Integer behind a String property. Values copied between the two classes need converting.
    ''' </summary>
    Private m_deleted As Boolean
    Private m_jamsostekflag As Boolean
    ''' <summary>
    ''' Stands alone, with no _id or _name partner.
    ''' </summary>
    Private m_costcenter As String
    Private m_company_name As String
    Private m_office_name As String
    Private m_division_name As String
    Private m_department_name As String
    Private m_unit_name As String
    Private m_grade_name As String
    ''' <summary>
    ''' Has no matching section id field, unlike most of the other _name fields.
    ''' </summary>
    Private m_section_name As String
    Private m_position_name As String
    Private m_employeetype_name As String
    Private m_employeetypedetail_name As String
    Private m_ptkp_name As String
    Private m_placeofbirth_name As String
    Private m_race_name As String
    ''' <summary>
    ''' directorat_id and location_id pair with directorat_name and location_name in the same way as
    ''' the keys above, and are just as independent of them.
    ''' </summary>
    Private m_directorat_id As String
    Private m_directorat_name As String
    Private m_location_id As String
    Private m_location_name As String
    ''' <summary>
    ''' Stored apart from location_name and unit_name, and not built from either.
    ''' </summary>
    Private m_unit_location_name As String
    ''' <summary>
    ''' Kept as given, with no format check.
    ''' </summary>
    Private m_employee_email As String
    ''' <summary>
    ''' The leave figures are stored as given. sisa_cuti is not derived from total_leave and
    ''' cuti_pakai here.
    ''' </summary>
    Private m_total_leave As Integer
    ''' <summary>
    ''' The three leave fields are Integers, so they hold whole numbers only, and negative values
    ''' are accepted without complaint.
    ''' </summary>
    Private m_cuti_pakai As Integer
    ''' <summary>
    ''' For example, with total_leave 12 and cuti_pakai 5, sisa_cuti stays at its last stored value,
    ''' or 0 if never set, until the filler stores 7 itself.
    ''' </summary>
    Private m_sisa_cuti As Integer
    ''' <summary>
    ''' Defaults to 0. Nothing in this class sets it.
    ''' </summary>
    Private m_no As Integer


    ''' <summary>
    ''' Properties declared with no access modifier are Public. Each property in this class is a
    ''' plain pass-through: the setter stores the value as passed, with no trimming, validation or
    ''' change notification, and the getter returns it unchanged.
    ''' </summary>
    Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property
    Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property
    Property nik() As String
        Get
            Return m_nik
        End Get
        Set(ByVal value As String)
            m_nik = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing means no entry date was set.
    ''' </summary>
    Property entrydate() As Date?
        Get
            Return m_entrydate
        End Get
        Set(ByVal value As Date?)
            ' A plain Date assigned here widens to Date? automatically. Readers should test
            ' HasValue before Value, since Value on Nothing throws InvalidOperationException.
            m_entrydate = value
        End Set
    End Property
    ''' <summary>
    ''' Stored separately from entrydate. Nothing compares or derives one from the other.
    ''' </summary>
    Property employee_date() As Date?
        Get
            Return m_employee_date
        End Get
        Set(ByVal value As Date?)
            m_employee_date = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing means no out date was set.
    ''' </summary>
    Property outdate() As Date?
        Get
            Return m_outdate
        End Get
        Set(ByVal value As Date?)
            m_outdate = value
        End Set
    End Property
    Property placeofbirth_id() As String
        Get
            Return m_placeofbirth_id
        End Get
        Set(ByVal value As String)
            m_placeofbirth_id = value
        End Set
    End Property
    ''' <summary>
    ''' Same nullable rule as entrydate: check HasValue before reading Value.
    ''' </summary>
    Property dateofbirth() As Date?
        Get
            Return m_dateofbirth
        End Get
        Set(ByVal value As Date?)
            m_dateofbirth = value
        End Set
    End Property
    Property gender() As String
        Get
            Return m_gender
        End Get
        Set(ByVal value As String)
            m_gender = value
        End Set
    End Property
    Property religion() As String
        Get
            Return m_religion
        End Get
        Set(ByVal value As String)
            m_religion = value
        End Set
    End Property
    Property maritalstatus() As String
        Get
            Return m_maritalstatus
        End Get
        Set(ByVal value As String)
            m_maritalstatus = value
        End Set
    End Property
    Property bloodtype() As String
        Get
            Return m_bloodtype
        End Get
        Set(ByVal value As String)
            m_bloodtype = value
        End Set
    End Property
    Property citizenship() As String
        Get
            Return m_citizenship
        End Get
        Set(ByVal value As String)
            m_citizenship = value
        End Set
    End Property
    ''' <summary>
    ''' Accepts any Decimal, including negatives. No unit is applied or converted here, so the
    ''' figure means whatever the filler put in.
    ''' </summary>
    Property height() As Decimal
        Get
            Return m_height
        End Get
        Set(ByVal value As Decimal)
            m_height = value
        End Set
    End Property
    Property weight() As Decimal
        Get
            Return m_weight
        End Get
        Set(ByVal value As Decimal)
            m_weight = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text, so the value passes through exactly as set. It is separate from the
    ''' jamsostekflag Boolean, and setting one does not change the other.
    ''' </summary>
    Property jamsostek_no() As String
        Get
            Return m_jamsostek_no
        End Get
        Set(ByVal value As String)
            m_jamsostek_no = value
        End Set
    End Property
    Property fingerid() As String
        Get
            Return m_fingerid
        End Get
        Set(ByVal value As String)
            m_fingerid = value
        End Set
    End Property
    Property ktp() As String
        Get
            Return m_ktp
        End Get
        Set(ByVal value As String)
            m_ktp = value
        End Set
    End Property
    ''' <summary>
    ''' address1 and address2 are independent fields. Nothing joins them into one line, so a report
    ''' showing a full address has to combine them itself.
    ''' </summary>
    Property address1() As String
        Get
            Return m_address1
        End Get
        Set(ByVal value As String)
            m_address1 = value
        End Set
    End Property
    Property address2() As String
        Get
            Return m_address2
        End Get
        Set(ByVal value As String)
            m_address2 = value
        End Set
    End Property
    Property telp1() As String
        Get
            Return m_telp1
        End Get
        Set(ByVal value As String)
            m_telp1 = value
        End Set
    End Property
    Property telp2() As String
        Get
            Return m_telp2
        End Get
        Set(ByVal value As String)
            m_telp2 = value
        End Set
    End Property
    Property npwp() As String
        Get
            Return m_npwp
        End Get
        Set(ByVal value As String)
            m_npwp = value
        End Set
    End Property
    Property company_id() As String
        Get
            Return m_company_id
        End Get
        Set(ByVal value As String)
            m_company_id = value
        End Set
    End Property
    Property office_id() As String
        Get
            Return m_office_id
        End Get
        Set(ByVal value As String)
            m_office_id = value
        End Set
    End Property
    Property division_id() As String
        Get
            Return m_division_id
        End Get
        Set(ByVal value As String)
            m_division_id = value
        End Set
    End Property
    Property department_id() As String
        Get
            Return m_department_id
        End Get
        Set(ByVal value As String)
            m_department_id = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the unit key. The readable label lives in unit_name, which must be set separately.
    ''' </summary>
    Property unit() As String
        Get
            Return m_unit
        End Get
        Set(ByVal value As String)
            m_unit = value
        End Set
    End Property
    Property employeetype_id() As String
        Get
            Return m_employeetype_id
        End Get
        Set(ByVal value As String)
            m_employeetype_id = value
        End Set
    End Property
    Property employeetypedetail_id() As String
        Get
            Return m_employeetypedetail_id
        End Get
        Set(ByVal value As String)
            m_employeetypedetail_id = value
        End Set
    End Property
    Property ptkp_id() As String
        Get
            Return m_ptkp_id
        End Get
        Set(ByVal value As String)
            m_ptkp_id = value
        End Set
    End Property
    Property grade_id() As String
        Get
            Return m_grade_id
        End Get
        Set(ByVal value As String)
            m_grade_id = value
        End Set
    End Property
    Property position_id() As String
        Get
            Return m_position_id
        End Get
        Set(ByVal value As String)
            m_position_id = value
        End Set
    End Property
    Property race_id() As String
        Get
            Return m_race_id
        End Get
        Set(ByVal value As String)
            m_race_id = value
        End Set
    End Property
    ''' <summary>
    ''' Setting deleted only changes this flag. Nothing in this class filters out or hides a deleted
    ''' record, so any such filtering is left to the code that uses the object.
    ''' </summary>
    Property deleted() As Boolean
        Get
            Return m_deleted
        End Get
        Set(ByVal value As Boolean)
            m_deleted = value
        End Set
    End Property
    Property jamsostekflag() As Boolean
        Get
            Return m_jamsostekflag
        End Get
        Set(ByVal value As Boolean)
            m_jamsostekflag = value
        End Set
    End Property
    Property costcenter() As String
        Get
            Return m_costcenter
        End Get
        Set(ByVal value As String)
            m_costcenter = value
        End Set
    End Property
    Property company_name() As String
        Get
            Return m_company_name
        End Get
        Set(ByVal value As String)
            m_company_name = value
        End Set
    End Property
    Property office_name() As String
        Get
            Return m_office_name
        End Get
        Set(ByVal value As String)
            m_office_name = value
        End Set
    End Property
    Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal value As String)
            m_division_name = value
        End Set
    End Property
    Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal value As String)
            m_department_name = value
        End Set
    End Property
    Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal value As String)
            m_unit_name = value
        End Set
    End Property
    Property grade_name() As String
        Get
            Return m_grade_name
        End Get
        Set(ByVal value As String)
            m_grade_name = value
        End Set
    End Property
    Property section_name() As String
        Get
            Return m_section_name
        End Get
        Set(ByVal value As String)
            m_section_name = value
        End Set
    End Property
    Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal value As String)
            m_position_name = value
        End Set
    End Property
    Property employeetype_name() As String
        Get
            Return m_employeetype_name
        End Get
        Set(ByVal value As String)
            m_employeetype_name = value
        End Set
    End Property
    Property employeetypedetail_name() As String
        Get
            Return m_employeetypedetail_name
        End Get
        Set(ByVal value As String)
            m_employeetypedetail_name = value
        End Set
    End Property
    Property ptkp_name() As String
        Get
            Return m_ptkp_name
        End Get
        Set(ByVal value As String)
            m_ptkp_name = value
        End Set
    End Property
    Property placeofbirth_name() As String
        Get
            Return m_placeofbirth_name
        End Get
        Set(ByVal value As String)
            m_placeofbirth_name = value
        End Set
    End Property
    Property race_name() As String
        Get
            Return m_race_name
        End Get
        Set(ByVal value As String)
            m_race_name = value
        End Set
    End Property
    Property directorat_id() As String
        Get
            Return m_directorat_id
        End Get
        Set(ByVal value As String)
            m_directorat_id = value
        End Set
    End Property
    Property directorat_name() As String
        Get
            Return m_directorat_name
        End Get
        Set(ByVal value As String)
            m_directorat_name = value
        End Set
    End Property
    Property location_id() As String
        Get
            Return m_location_id
        End Get
        Set(ByVal value As String)
            m_location_id = value
        End Set
    End Property
    Property location_name() As String
        Get
            Return m_location_name
        End Get
        Set(ByVal value As String)
            m_location_name = value
        End Set
    End Property
    Property unit_location_name() As String
        Get
            Return m_unit_location_name
        End Get
        Set(ByVal value As String)
            m_unit_location_name = value
        End Set
    End Property
    Property employee_email() As String
        Get
            Return m_employee_email
        End Get
        Set(ByVal value As String)
            m_employee_email = value
        End Set
    End Property
    ''' <summary>
    ''' No relation to cuti_pakai or sisa_cuti is enforced. Setting it leaves both of them as they
    ''' were.
    ''' </summary>
    Property total_leave() As Integer
        Get
            Return m_total_leave
        End Get
        Set(ByVal value As Integer)
            m_total_leave = value
        End Set
    End Property
    Property cuti_pakai() As Integer
        Get
            Return m_cuti_pakai
        End Get
        Set(ByVal value As Integer)
            m_cuti_pakai = value
        End Set
    End Property
    ''' <summary>
    ''' Returns exactly the last value set. If the three leave figures came from different sources,
    ''' this can disagree with total_leave minus cuti_pakai.
    ''' </summary>
    Property sisa_cuti() As Integer
        Get
            Return m_sisa_cuti
        End Get
        Set(ByVal value As Integer)
            m_sisa_cuti = value
        End Set
    End Property
    ''' <summary>
    ''' Starts at 0 on each new object. Any numbering, such as a row position in a report, has to be
    ''' assigned by the caller through this setter.
    ''' </summary>
    Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
        End Set
    End Property
End Class
End Namespace
