Imports System

Namespace Datasource
''' <summary>
''' One printed row for a removed employee. It carries every field of clsEmployeeComplete plus
''' deleted_by. Report Viewer binds by property name, so keeping the names identical lets the same
''' field expressions work on both classes.
''' </summary>
Public Class clsEmployeeDeleted

 
    ''' <summary>
    ''' Text, so leading zeros are preserved and matching is by string.
    ''' </summary>
    Private m_employee_id As String
    ''' <summary>
    ''' The getter returns the stored text exactly as set, and the setter accepts any value, Nothing
    ''' included. Nothing here trims the text or checks it for uniqueness, so two rows can carry the
    ''' same employee_id.
    ''' </summary>
    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property
    Private m_employee_name As String
    ''' <summary>
    ''' Like every String field in this class, this starts as Nothing. A row the filler never names
    ''' therefore yields Nothing rather than text.
    ''' </summary>
    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property
    ''' <summary>
    ''' Held as text, so leading zeros are kept.
    ''' </summary>
    Private m_nik As String
    ''' <summary>
    ''' The setter checks neither length nor digits, so any text, Nothing included, is stored
    ''' unchanged.
    ''' </summary>
    Public Property nik() As String
        Get
            Return m_nik
        End Get
        Set(ByVal value As String)
            m_nik = value
        End Set
    End Property
    ''' <summary>
    ''' Non-nullable. If never assigned, the row shows Date.MinValue rather than a blank.
    ''' </summary>
    Private m_entrydate As Date
    ''' <summary>
    ''' A row whose filler skips this setter returns Date.MinValue, which is 1 January 0001 at
    ''' 00:00:00. A date format in the layout will print that date literally.
    ''' </summary>
    Public Property entrydate() As Date
        Get
            Return m_entrydate
        End Get
        Set(ByVal value As Date)
            m_entrydate = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable. Nothing means no out date was given, so check HasValue before using .Value or it
    ''' throws.
    ''' </summary>
    Private m_outdate As Nullable(Of Date)
    ''' <summary>
    ''' Example: a new row has outdate.HasValue = False, and outdate.GetValueOrDefault() gives
    ''' Date.MinValue. After the filler assigns a date, HasValue becomes True and .Value returns
    ''' that date.
    ''' </summary>
    Public Property outdate() As Nullable(Of Date)
        Get
            Return m_outdate
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_outdate = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable, with the same HasValue rule as outdate.
    ''' </summary>
    Private m_endcontract As Nullable(Of Date)
    ''' <summary>
    ''' This is stored independently of outdate and entrydate. Any mix of Nothing and set values is
    ''' accepted, and nothing checks that endcontract falls after entrydate.
    ''' </summary>
    Public Property endcontract() As Nullable(Of Date)
        Get
            Return m_endcontract
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_endcontract = value
        End Set
    End Property
    ''' <summary>
    ''' Filled independently of placeofbirth_name, so the two can disagree.
    ''' </summary>
    Private m_placeofbirth_id As String
    ''' <summary>
    ''' The setter stores the id as given. Setting it leaves placeofbirth_name untouched.
    ''' </summary>
    Public Property placeofbirth_id() As String
        Get
            Return m_placeofbirth_id
        End Get
        Set(ByVal value As String)
            m_placeofbirth_id = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable, unlike entrydate, so formatting code must allow Nothing.
    ''' </summary>
    Private m_dateofbirth As Nullable(Of Date)
    ''' <summary>
    ''' A missing birth date stays Nothing here, while a missing entrydate still reads
    ''' Date.MinValue. Nothing checks that dateofbirth falls before entrydate.
    ''' </summary>
    Public Property dateofbirth() As Nullable(Of Date)
        Get
            Return m_dateofbirth
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_dateofbirth = value
        End Set
    End Property
    ''' <summary>
    ''' gender, religion, maritalstatus, bloodtype and citizenship are free text. Their setters
    ''' accept any string, so no fixed code list is enforced in this class.
    ''' </summary>
    Private m_gender As String
    Public Property gender() As String
        Get
            Return m_gender
        End Get
        Set(ByVal value As String)
            m_gender = value
        End Set
    End Property
    Private m_religion As String
    Public Property religion() As String
        Get
            Return m_religion
        End Get
        Set(ByVal value As String)
            m_religion = value
        End Set
    End Property
    Private m_maritalstatus As String
    Public Property maritalstatus() As String
        Get
            Return m_maritalstatus
        End Get
        Set(ByVal value As String)
            m_maritalstatus = value
        End Set
    End Property
    Private m_bloodtype As String
    Public Property bloodtype() As String
        Get
            Return m_bloodtype
        End Get
        Set(ByVal value As String)
            m_bloodtype = value
        End Set
    End Property
    Private m_citizenship As String
    Public Property citizenship() As String
        Get
            Return m_citizenship
        End Get
        Set(ByVal value As String)
            m_citizenship = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 0, which also stands for unset. The unit is not fixed here.
    ''' </summary>
    Private m_height As Decimal
    ''' <summary>
    ''' Decimal stores base-10 values exactly, so 170.5 stays 170.5 with no binary rounding. The
    ''' setter accepts negative numbers too.
    ''' </summary>
    Public Property height() As Decimal
        Get
            Return m_height
        End Get
        Set(ByVal value As Decimal)
            m_height = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 0, the same as height.
    ''' </summary>
    Private m_weight As Decimal
    ''' <summary>
    ''' There is no range check, so 0, negative and very large values are all stored as given.
    ''' </summary>
    Public Property weight() As Decimal
        Get
            Return m_weight
        End Get
        Set(ByVal value As Decimal)
            m_weight = value
        End Set
    End Property
    ''' <summary>
    ''' Not linked to jamsostekflag. Both must be filled to stay consistent.
    ''' </summary>
    Private m_jamsostek_no As String
    ''' <summary>
    ''' The setter only stores the number. Assigning it leaves jamsostekflag at whatever value it
    ''' already had.
    ''' </summary>
    Public Property jamsostek_no() As String
        Get
            Return m_jamsostek_no
        End Get
        Set(ByVal value As String)
            m_jamsostek_no = value
        End Set
    End Property
    ''' <summary>
    ''' This is plain text with no tie to jamsostek_no or jamsostekflag. Any of them can be set
    ''' while the others stay unset.
    ''' </summary>
    Private m_bpjs_kesehatan As String
    Public Property bpjs_kesehatan() As String
        Get
            Return m_bpjs_kesehatan
        End Get
        Set(ByVal value As String)
            m_bpjs_kesehatan = value
        End Set
    End Property
    ''' <summary>
    ''' The value is kept as text, so the stored string is returned unchanged, including any leading
    ''' zeros.
    ''' </summary>
    Private m_fingerid As String
    Public Property fingerid() As String
        Get
            Return m_fingerid
        End Get
        Set(ByVal value As String)
            m_fingerid = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as a string so the digits print exactly as entered.
    ''' </summary>
    Private m_ktp As String
    Public Property ktp() As String
        Get
            Return m_ktp
        End Get
        Set(ByVal value As String)
            m_ktp = value
        End Set
    End Property
    ''' <summary>
    ''' address1 and address2 are two separate text lines. Neither is required, so a one-line
    ''' address leaves address2 as Nothing.
    ''' </summary>
    Private m_address1 As String
    Public Property address1() As String
        Get
            Return m_address1
        End Get
        Set(ByVal value As String)
            m_address1 = value
        End Set
    End Property
    Private m_address2 As String
    Public Property address2() As String
        Get
            Return m_address2
        End Get
        Set(ByVal value As String)
            m_address2 = value
        End Set
    End Property
    ''' <summary>
    ''' telp1 and telp2 are independent text values. Neither setter checks the format or whether the
    ''' numbers are duplicated.
    ''' </summary>
    Private m_telp1 As String
    Public Property telp1() As String
        Get
            Return m_telp1
        End Get
        Set(ByVal value As String)
            m_telp1 = value
        End Set
    End Property
    Private m_telp2 As String
    Public Property telp2() As String
        Get
            Return m_telp2
        End Get
        Set(ByVal value As String)
            m_telp2 = value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores any text, and the number's format is not checked.
    ''' </summary>
    Private m_npwp As String
    Public Property npwp() As String
        Get
            Return m_npwp
        End Get
        Set(ByVal value As String)
            m_npwp = value
        End Set
    End Property
    ''' <summary>
    ''' Each *_id has a separate *_name field below, and neither is derived from the other.
    ''' </summary>
    Private m_company_id As String
    Public Property company_id() As String
        Get
            Return m_company_id
        End Get
        Set(ByVal value As String)
            m_company_id = value
        End Set
    End Property
    ''' <summary>
    ''' office_id, division_id and department_id are stored on their own. Nothing checks that a
    ''' department lies within the division or the office within the company.
    ''' </summary>
    Private m_office_id As String
    Public Property office_id() As String
        Get
            Return m_office_id
        End Get
        Set(ByVal value As String)
            m_office_id = value
        End Set
    End Property
    Private m_division_id As String
    Public Property division_id() As String
        Get
            Return m_division_id
        End Get
        Set(ByVal value As String)
            m_division_id = value
        End Set
    End Property
    Private m_department_id As String
    Public Property department_id() As String
        Get
            Return m_department_id
        End Get
        Set(ByVal value As String)
            m_department_id = value
        End Set
    End Property
    ''' <summary>
    ''' This field pairs with unit_name below even though it has no _id suffix. It is set
    ''' separately, so the two can differ.
    ''' </summary>
    Private m_unit As String
    Public Property unit() As String
        Get
            Return m_unit
        End Get
        Set(ByVal value As String)
            m_unit = value
        End Set
    End Property
    ''' <summary>
    ''' employeetype_id and employeetypedetail_id are not cross-checked. A detail id from another
    ''' type is accepted.
    ''' </summary>
    Private m_employeetype_id As String
    Public Property employeetype_id() As String
        Get
            Return m_employeetype_id
        End Get
        Set(ByVal value As String)
            m_employeetype_id = value
        End Set
    End Property
    Private m_employeetypedetail_id As String
    Public Property employeetypedetail_id() As String
        Get
            Return m_employeetypedetail_id
        End Get
        Set(ByVal value As String)
            m_employeetypedetail_id = value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores ptkp_id without checking it against ptkp_name.
    ''' </summary>
    Private m_ptkp_id As String
    Public Property ptkp_id() As String
        Get
            Return m_ptkp_id
        End Get
        Set(ByVal value As String)
            m_ptkp_id = value
        End Set
    End Property
    Private m_grade_id As String
    Public Property grade_id() As String
        Get
            Return m_grade_id
        End Get
        Set(ByVal value As String)
            m_grade_id = value
        End Set
    End Property
    ''' <summary>
    ''' Setting position_id leaves position_name unchanged, and the reverse is also true.
    ''' </summary>
    Private m_position_id As String
    Public Property position_id() As String
        Get
            Return m_position_id
        End Get
        Set(ByVal value As String)
            m_position_id = value
        End Set
    End Property
    ''' <summary>
    ''' race_id is stored independently of race_name, with no lookup in between.
    ''' </summary>
    Private m_race_id As String
    Public Property race_id() As String
        Get
            Return m_race_id
        End Get
        Set(ByVal value As String)
            m_race_id = value
        End Set
    End Property
    ''' <summary>
    ''' Boolean defaulting to False. Nothing in this class sets it to True, so the filler must set
    ''' it for removed rows.
    ''' </summary>
    Private m_deleted As Boolean
    ''' <summary>
    ''' The setter accepts False as well, so a row of this class can carry deleted = False unless
    ''' the filler sets it.
    ''' </summary>
    Public Property deleted() As Boolean
        Get
            Return m_deleted
        End Get
        Set(ByVal value As Boolean)
            m_deleted = value
        End Set
    End Property
    Private m_jamsostekflag As Boolean
    ''' <summary>
    ''' This defaults to False. A row where the filler sets only jamsostek_no therefore shows a
    ''' number alongside a False flag.
    ''' </summary>
    Public Property jamsostekflag() As Boolean
        Get
            Return m_jamsostekflag
        End Get
        Set(ByVal value As Boolean)
            m_jamsostekflag = value
        End Set
    End Property
    ''' <summary>
    ''' costcenter is a single text field, and this class has no matching name field for it.
    ''' </summary>
    Private m_costcenter As String
    Public Property costcenter() As String
        Get
            Return m_costcenter
        End Get
        Set(ByVal value As String)
            m_costcenter = value
        End Set
    End Property
    ''' <summary>
    ''' Each *_name field holds display text assigned by the filler. If only company_id is set,
    ''' company_name stays Nothing and prints blank.
    ''' </summary>
    Private m_company_name As String
    Public Property company_name() As String
        Get
            Return m_company_name
        End Get
        Set(ByVal value As String)
            m_company_name = value
        End Set
    End Property
    Private m_office_name As String
    Public Property office_name() As String
        Get
            Return m_office_name
        End Get
        Set(ByVal value As String)
            m_office_name = value
        End Set
    End Property
    Private m_division_name As String
    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal value As String)
            m_division_name = value
        End Set
    End Property
    Private m_department_name As String
    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal value As String)
            m_department_name = value
        End Set
    End Property
    Private m_unit_name As String
    Public Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal value As String)
            m_unit_name = value
        End Set
    End Property
    Private m_grade_name As String
    Public Property grade_name() As String
        Get
            Return m_grade_name
        End Get
        Set(ByVal value As String)
            m_grade_name = value
        End Set
    End Property
    Private m_position_name As String
    Public Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal value As String)
            m_position_name = value
        End Set
    End Property
    Private m_employeetype_name As String
    Public Property employeetype_name() As String
        Get
            Return m_employeetype_name
        End Get
        Set(ByVal value As String)
            m_employeetype_name = value
        End Set
    End Property
    Private m_employeetypedetail_name As String
    Public Property employeetypedetail_name() As String
        Get
            Return m_employeetypedetail_name
        End Get
        Set(ByVal value As String)
            m_employeetypedetail_name = value
        End Set
    End Property
    Private m_ptkp_name As String
    Public Property ptkp_name() As String
        Get
            Return m_ptkp_name
        End Get
        Set(ByVal value As String)
            m_ptkp_name = value
        End Set
    End Property
    Private m_placeofbirth_name As String
    Public Property placeofbirth_name() As String
        Get
            Return m_placeofbirth_name
        End Get
        Set(ByVal value As String)
            m_placeofbirth_name = value
        End Set
    End Property
    Private m_race_name As String
    Public Property race_name() As String
        Get
            Return m_race_name
        End Get
        Set(ByVal value As String)
            m_race_name = value
        End Set
    End Property
    ''' <summary>
    ''' The account number is stored as text exactly as given, with no format check.
    ''' </summary>
    Private m_employeerekening_no As String
    Public Property employeerekening_no() As String
        Get
            Return m_employeerekening_no
        End Get
        Set(ByVal value As String)
            m_employeerekening_no = value
        End Set
    End Property
    ''' <summary>
    ''' The address text is not validated, so any string or Nothing is stored.
    ''' </summary>
    Private m_employee_mail As String
    Public Property employee_mail() As String
        Get
            Return m_employee_mail
        End Get
        Set(ByVal value As String)
            m_employee_mail = value
        End Set
    End Property

    ''' <summary>
    ''' Same field as on clsEmployeeComplete, kept so shared layouts bind.
    ''' </summary>
    Private m_employee_kkno As String
    Public Property employee_kkno() As String
        Get
            Return m_employee_kkno
        End Get
        Set(ByVal value As String)
            m_employee_kkno = value
        End Set
    End Property

    ''deleted
    Private m_deleted_by As String
    ''' <summary>
    ''' Nothing unless the filler sets it. It is separate from the deleted flag above, and no rule
    ''' here requires one when the other is set.
    ''' </summary>
    Public Property deleted_by() As String
        Get
            Return m_deleted_by
        End Get
        Set(ByVal value As String)
            m_deleted_by = value
        End Set
    End Property
    ''deleted--

    Private m_no As Integer
    ''' <summary>
    ''' Integer that defaults to 0 when not assigned.
    ''' </summary>
    Public Property no() As Integer
        Get
            ' Nothing in this class assigns the row number, so numbering is left to the filler.
            ' Duplicates and negative numbers are accepted.
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
        End Set
    End Property
End Class
End Namespace
