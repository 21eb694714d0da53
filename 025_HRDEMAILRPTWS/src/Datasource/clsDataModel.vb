' Holds report data in two mutable property-bag classes in the Datasource namespace. One carries
' employee master fields plus payroll-component and count fields; the other carries payslip
' fields. Neither class computes anything: each public property reads or writes exactly one
' private backing field, so a caller fills an instance field by field and later reads the same
' values back. There is no constructor, validation or shared state, so unset fields keep their
' type defaults: Nothing for strings and nullable dates, zero for numbers, False for flags and
' DateTime.MinValue for entrydate. The one conversion is payroll_type, which is stored as text but
' exposed as an Integer.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient

Namespace Datasource

#Region "beginOf Class: clsRekapHOComplete"
''' <summary>
''' Flat record that puts organisational placement, classification ids with their display names,
''' personal and contact details, and payroll columns (component, amount, row id, numbering,
''' employee count) in one object. Every id field has a matching name field that is set on its own.
''' Nothing keeps each pair consistent, so a caller that changes an id must also set its name.
''' </summary>
Public Class clsRekapHOComplete
    ''' <summary>
    ''' Each organisational or lookup entity is kept as an id/name pair of separate strings, and
    ''' neither half is derived from the other here.
    ''' </summary>
    Private m_office_name As String
    Private m_office_id As String
    Private m_company_id As String
    Private m_company_name As String
    Private m_division_id As String
    Private m_division_name As String
    Private m_department_id As String
    Private m_department_name As String
    Private m_unit_id As String
    Private m_unit_name As String
    Private m_employeetype_id As String
    Private m_employeetype_name As String
    Private m_employeetypedetail_id As String
    Private m_employeetypedetail_name As String
    Private m_grade_id As String
    Private m_grade_name As String
    Private m_position_id As String
    Private m_position_name As String
    Private m_ptkp_id As String
    Private m_ptkp_name As String
    Private m_race_id As String
    Private m_race_name As String
    Private m_employee_id As String
    Private m_employee_name As String
    Private m_nik As String
    ''' <summary>
    ''' entrydate is a plain DateTime, so an unset instance reports DateTime.MinValue rather than an
    ''' absent value. Compare against that if a missing entry date must be detected.
    ''' </summary>
    Private m_entrydate As DateTime
    ''' <summary>
    ''' outdate and dateofbirth are Nullable(Of Date), so Nothing is a valid state meaning no date.
    ''' Callers must check HasValue before reading Value, or the read throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_outdate As Nullable(Of Date)
    Private m_placeofbirth_id As String
    Private m_placeofbirth_name As String
    Private m_dateofbirth As Nullable(Of Date)
    Private m_gender As String
    Private m_religion As String
    Private m_maritalstatus As String
    Private m_bloodtype As String
    Private m_citizenship As String
    ''' <summary>
    ''' height and weight are Decimal and default to 0, so a zero cannot be told apart from a value
    ''' that was never set.
    ''' </summary>
    Private m_height As Decimal
    Private m_weight As Decimal
    Private m_jamsostek_no As String
    Private m_fingerid As String
    Private m_ktp As String
    Private m_address1 As String
    Private m_address2 As String
    Private m_telp1 As String
    Private m_telp2 As String
    Private m_npwp As String
    ''' <summary>
    ''' Both flags default to False when never assigned, so an unset flag reads the same as an
    ''' explicit False.
    ''' </summary>
    Private m_deleted As Boolean
    Private m_jamsostekflag As Boolean
    Private m_costcenter As String
    ''' <summary>
    ''' m_no and m_rowid are independent integers. Nothing here assigns or increments them, so any
    ''' numbering or row identity comes entirely from whoever fills the object.
    ''' </summary>
    Private m_no As Integer
    Private m_component_name As String
    Private m_payroll_id As String
    ''' <summary>
    ''' Decimal keeps exact base-10 amounts, avoiding the rounding drift a Double would add when
    ''' many component rows are summed.
    ''' </summary>
    Private m_payroll_amount As Decimal
    Private m_component_id As String
    Private m_rowid As Integer
    ''' <summary>
    ''' Kept as a String even though the payroll_type property exposes an Integer; the conversion
    ''' runs on every get and set.
    ''' </summary>
    Private m_payroll_type As String
    ''' <summary>
    ''' Employee count as Integer, while clsSlipGaji keeps its count as Decimal. Copying between the
    ''' two needs an explicit conversion when Option Strict is on.
    ''' </summary>
    Private m_jumlah_employee As Integer

    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal Value As String)
            m_employee_id = Value
        End Set
    End Property

    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal Value As String)
            m_employee_name = Value
        End Set
    End Property
    Public Property nik() As String
        Get
            Return m_nik
        End Get
        Set(ByVal Value As String)
            m_nik = Value
        End Set
    End Property

    Public Property entrydate() As DateTime
        Get
            Return m_entrydate
        End Get
        Set(ByVal Value As DateTime)
            m_entrydate = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning Nothing clears the date; assigning a Date widens it implicitly to Nullable(Of
    ''' Date).
    ''' </summary>
    Public Property outdate() As Nullable(Of Date)
        Get
            Return m_outdate
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_outdate = Value
        End Set
    End Property

    Public Property placeofbirth_id() As String
        Get
            Return m_placeofbirth_id
        End Get
        Set(ByVal Value As String)
            m_placeofbirth_id = Value
        End Set
    End Property

    Public Property dateofbirth() As Nullable(Of Date)
        Get
            Return m_dateofbirth
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_dateofbirth = Value
        End Set
    End Property
    Public Property gender() As String
        Get
            Return m_gender
        End Get
        Set(ByVal Value As String)
            m_gender = Value
        End Set
    End Property
    Public Property religion() As String
        Get
            Return m_religion
        End Get
        Set(ByVal Value As String)
            m_religion = Value
        End Set
    End Property
    Public Property maritalstatus() As String
        Get
            Return m_maritalstatus
        End Get
        Set(ByVal Value As String)
            m_maritalstatus = Value
        End Set
    End Property

    Public Property bloodtype() As String
        Get
            Return m_bloodtype
        End Get
        Set(ByVal Value As String)
            m_bloodtype = Value
        End Set
    End Property
    Public Property citizenship() As String
        Get
            Return m_citizenship
        End Get
        Set(ByVal Value As String)
            m_citizenship = Value
        End Set
    End Property
    Public Property height() As Decimal
        Get
            Return m_height
        End Get
        Set(ByVal Value As Decimal)
            m_height = Value
        End Set
    End Property
    Public Property weight() As Decimal
        Get
            Return m_weight
        End Get
        Set(ByVal Value As Decimal)
            m_weight = Value
        End Set
    End Property
    Public Property jamsostek_no() As String
        Get
            Return m_jamsostek_no
        End Get
        Set(ByVal Value As String)
            m_jamsostek_no = Value
        End Set
    End Property

    Public Property fingerid() As String
        Get
            Return m_fingerid
        End Get
        Set(ByVal Value As String)
            m_fingerid = Value
        End Set
    End Property

    ''' <summary>
    ''' Identity and tax numbers are Strings, so leading zeros and separators survive, which a
    ''' numeric type would drop.
    ''' </summary>
    Public Property ktp() As String
        Get
            Return m_ktp
        End Get
        Set(ByVal Value As String)
            m_ktp = Value
        End Set
    End Property
    Public Property address1() As String
        Get
            Return m_address1
        End Get
        Set(ByVal Value As String)
            m_address1 = Value
        End Set
    End Property
    Public Property address2() As String
        Get
            Return m_address2
        End Get
        Set(ByVal Value As String)
            m_address2 = Value
        End Set
    End Property
    Public Property telp1() As String
        Get
            Return m_telp1
        End Get
        Set(ByVal Value As String)
            m_telp1 = Value
        End Set
    End Property
    Public Property telp2() As String
        Get
            Return m_telp2
        End Get
        Set(ByVal Value As String)
            m_telp2 = Value
        End Set
    End Property
    Public Property npwp() As String
        Get
            Return m_npwp
        End Get
        Set(ByVal Value As String)
            m_npwp = Value
        End Set
    End Property
    Public Property company_id() As String
        Get
            Return m_company_id
        End Get
        Set(ByVal Value As String)
            m_company_id = Value
        End Set
    End Property

    Public Property office_id() As String
        Get
            Return m_office_id
        End Get
        Set(ByVal Value As String)
            m_office_id = Value
        End Set
    End Property
    Public Property division_id() As String
        Get
            Return m_division_id
        End Get
        Set(ByVal Value As String)
            m_division_id = Value
        End Set
    End Property
    Public Property department_id() As String
        Get
            Return m_department_id
        End Get
        Set(ByVal Value As String)
            m_department_id = Value
        End Set
    End Property
    Public Property unit_id() As String
        Get
            Return m_unit_id
        End Get
        Set(ByVal Value As String)
            m_unit_id = Value
        End Set
    End Property
    Public Property employeetype_id() As String
        Get
            Return m_employeetype_id
        End Get
        Set(ByVal Value As String)
            m_employeetype_id = Value
        End Set
    End Property
    Public Property employeetypedetail_id() As String
        Get
            Return m_employeetypedetail_id
        End Get
        Set(ByVal Value As String)
            m_employeetypedetail_id = Value
        End Set
    End Property
    Public Property ptkp_id() As String
        Get
            Return m_ptkp_id
        End Get
        Set(ByVal Value As String)
            m_ptkp_id = Value
        End Set
    End Property
    Public Property grade_id() As String
        Get
            Return m_grade_id
        End Get
        Set(ByVal Value As String)
            m_grade_id = Value
        End Set
    End Property
    Public Property position_id() As String
        Get
            Return m_position_id
        End Get
        Set(ByVal Value As String)
            m_position_id = Value
        End Set
    End Property
    Public Property race_id() As String
        Get
            Return m_race_id
        End Get
        Set(ByVal Value As String)
            m_race_id = Value
        End Set
    End Property

    ''' <summary>
    ''' Only a stored flag: this class does not filter or hide anything when it is True.
    ''' </summary>
    Public Property deleted() As Boolean
        Get
            Return m_deleted
        End Get
        Set(ByVal Value As Boolean)
            m_deleted = Value
        End Set
    End Property

    Public Property jamsostekflag() As Boolean
        Get
            Return m_jamsostekflag
        End Get
        Set(ByVal Value As Boolean)
            m_jamsostekflag = Value
        End Set
    End Property
    Public Property costcenter() As String
        Get
            Return m_costcenter
        End Get
        Set(ByVal Value As String)
            m_costcenter = Value
        End Set
    End Property
    Public Property company_name() As String
        Get
            Return m_company_name
        End Get
        Set(ByVal Value As String)
            m_company_name = Value
        End Set
    End Property

    Public Property office_name() As String
        Get
            Return m_office_name
        End Get
        Set(ByVal Value As String)
            m_office_name = Value
        End Set
    End Property
    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal Value As String)
            m_division_name = Value
        End Set
    End Property
    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal Value As String)
            m_department_name = Value
        End Set
    End Property
    Public Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal Value As String)
            m_unit_name = Value
        End Set
    End Property
    Public Property grade_name() As String
        Get
            Return m_grade_name
        End Get
        Set(ByVal Value As String)
            m_grade_name = Value
        End Set
    End Property
    Public Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal Value As String)
            m_position_name = Value
        End Set
    End Property
    Public Property employeetype_name() As String
        Get
            Return m_employeetype_name
        End Get
        Set(ByVal Value As String)
            m_employeetype_name = Value
        End Set
    End Property
    Public Property employeetypedetail_name() As String
        Get
            Return m_employeetypedetail_name
        End Get
        Set(ByVal Value As String)
            m_employeetypedetail_name = Value
        End Set
    End Property
    Public Property ptkp_name() As String
        Get
            Return m_ptkp_name
        End Get
        Set(ByVal Value As String)
            m_ptkp_name = Value
        End Set
    End Property
    Public Property placeofbirth_name() As String
        Get
            Return m_placeofbirth_name
        End Get
        Set(ByVal Value As String)
            m_placeofbirth_name = Value
        End Set
    End Property
    Public Property race_name() As String
        Get
            Return m_race_name
        End Get
        Set(ByVal Value As String)
            m_race_name = Value
        End Set
    End Property

    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            m_no = Value
        End Set
    End Property
    ''' <summary>
    ''' component_name, payroll_id, payroll_amount and component_id let one instance carry a single
    ''' payroll component line next to the employee fields. A list holding several components for
    ''' one employee therefore repeats the employee fields in each instance.
    ''' </summary>
    Public Property component_name() As String
        Get
            Return m_component_name
        End Get
        Set(ByVal Value As String)
            m_component_name = Value
        End Set
    End Property
    Public Property payroll_id() As String
        Get
            Return m_payroll_id
        End Get
        Set(ByVal value As String)
            m_payroll_id = value
        End Set
    End Property
    Public Property payroll_amount() As Decimal
        Get
            Return m_payroll_amount
        End Get
        Set(ByVal value As Decimal)
            m_payroll_amount = value
        End Set
    End Property
    Public Property component_id() As String
        Get
            Return m_component_id
        End Get
        Set(ByVal value As String)
            m_component_id = value
        End Set
    End Property
    Public Property rowid() As Integer
        Get
            Return m_rowid
        End Get
        Set(ByVal value As Integer)
            m_rowid = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes the text field as an Integer. The setter writes CStr(value), so 3 becomes "3", and
    ''' the getter parses it back with CInt, so the round trip returns 3; -5 likewise returns -5.
    ''' Before any set the field is Nothing, which CInt turns into 0. Because only this setter
    ''' writes the field, it always holds the text of an Integer once assigned.
    ''' </summary>
    Public Property payroll_type() As Integer
        Get
            Return CInt(m_payroll_type)
        End Get
        Set(ByVal value As Integer)
            m_payroll_type = CStr(value)
        End Set
    End Property
    Public Property jumlah_employee() As Integer
        Get
            Return m_jumlah_employee
        End Get
        Set(ByVal value As Integer)
            m_jumlah_employee = value
        End Set
    End Property
End Class
#End Region

#Region "beginOf Class: clsSlipgaji"
''' <summary>
''' Payslip record holding identity and contact text, organisational placement as separate code and
''' name strings, and a single component line (id, name, amount). It also holds period text and
''' salary totals as Decimal. Dates and periods are Strings, so no parsing, formatting or range
''' check happens here, and the text is kept exactly as assigned.
''' </summary>
Public Class clsSlipGaji
    Private m_no As Integer
    Private m_employee_id As String
    Private m_employee_idno As String
    Private m_employee_personalid As String
    Private m_employee_name As String
    Private m_employee_gender As String
    Private m_employee_address1 As String
    Private m_employee_address2 As String
    Private m_employee_notelp1 As String
    Private m_employee_notelp2 As String
    ''' <summary>
    ''' Entry and out dates are text, unlike the DateTime and Nullable(Of Date) fields of
    ''' clsRekapHOComplete. Moving a value between the two classes needs an explicit format or parse
    ''' step, and an absent out date is Nothing or whatever text the caller chose.
    ''' </summary>
    Private m_employee_entrydate As String
    Private m_employee_outdate As String
    Private m_position As String
    Private m_position_name As String
    Private m_office As String
    Private m_division As String
    Private m_division_name As String
    Private m_department As String
    Private m_department_name As String
    Private m_unit As String
    Private m_unit_name As String
    Private m_status As String
    Private m_area As String
    Private m_bpjs_kesehatan_no As String
    Private m_employee_jamsostek As String
    Private m_keterangan As String
    ''' <summary>
    ''' One component per instance: a slip with several components needs one object per component
    ''' row, each repeating the employee fields.
    ''' </summary>
    Private m_component_id As String
    Private m_component_name As String
    Private m_component_amount As Decimal
    ''' <summary>
    ''' bulan and tahun are strings, so leading zeros survive unchanged. Sorting them compares
    ''' characters, not numbers, so "10" sorts before "9".
    ''' </summary>
    Private m_bulan As String
    Private m_tahun As String
    ''' <summary>
    ''' Each total is stored on its own. The class does not compute netto, bruto or take-home pay
    ''' from the component amounts, so keeping them consistent is the caller's job.
    ''' </summary>
    Private m_salary_netto As Decimal
    Private m_basic As Decimal
    Private m_transport As Decimal
    Private m_meal As Decimal
    Private m_allowance As Decimal
    Private m_jamsostek As Decimal
    ''' <summary>
    ''' The field's casing differs from its property take_home_pay; VB identifiers are
    ''' case-insensitive, so this has no effect on lookup.
    ''' </summary>
    Private m_Take_Home_Pay As Decimal
    ''' <summary>
    ''' adjusment_min is a separate Decimal, not a negative adjusment_plus. Whether it holds a
    ''' positive amount to subtract or a signed value is decided by the caller and not enforced
    ''' here.
    ''' </summary>
    Private m_adjusment_plus As Decimal
    Private m_adjusment_min As Decimal
    Private m_pajak As Decimal
    Private m_tunjangan_pajak As Decimal
    Private m_salary_bruto As Decimal
    Private m_pkp As Decimal
    Private m_overtime As Decimal
    Private m_rekening_no As String
    Private m_bank_name As String
    Private m_start_period As String
    Private m_end_period As String
    Private m_start_bulan As String
    Private m_office_name As String
    Private m_total_benefit As Decimal
    ''' <summary>
    ''' Count held as Decimal, so it can hold fractions and nothing here rounds it.
    ''' </summary>
    Private m_jumlah_karyawan As Decimal
    ''' <summary>
    ''' Defaults to 0 like the other Decimal totals, so a zero balance and an unset one look the
    ''' same.
    ''' </summary>
    Private m_sisa_medical As Decimal
    ''' <summary>
    ''' Stored as given; no address format check is made.
    ''' </summary>
    Private m_employee_mail As String


    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            m_no = Value
        End Set
    End Property

    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal Value As String)
            m_employee_id = Value
        End Set
    End Property

    Public Property employee_idno() As String
        Get
            Return m_employee_idno
        End Get
        Set(ByVal Value As String)
            m_employee_idno = Value
        End Set
    End Property
    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal Value As String)
            m_employee_personalid = Value
        End Set
    End Property

    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal Value As String)
            m_employee_name = Value
        End Set
    End Property
    Public Property employee_gender() As String
        Get
            Return m_employee_gender
        End Get
        Set(ByVal Value As String)
            m_employee_gender = Value
        End Set
    End Property
    Public Property employee_address1() As String
        Get
            Return m_employee_address1
        End Get
        Set(ByVal Value As String)
            m_employee_address1 = Value
        End Set
    End Property
    Public Property employee_address2() As String
        Get
            Return m_employee_address2
        End Get
        Set(ByVal Value As String)
            m_employee_address2 = Value
        End Set
    End Property
    Public Property employee_notelp1() As String
        Get
            Return m_employee_notelp1
        End Get
        Set(ByVal Value As String)
            m_employee_notelp1 = Value
        End Set
    End Property
    Public Property employee_notelp2() As String
        Get
            Return m_employee_notelp2
        End Get
        Set(ByVal Value As String)
            m_employee_notelp2 = Value
        End Set
    End Property
    Public Property employee_entrydate() As String
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal Value As String)
            m_employee_entrydate = Value
        End Set
    End Property
    Public Property employee_outdate() As String
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal Value As String)
            m_employee_outdate = Value
        End Set
    End Property
    Public Property position() As String
        Get
            Return m_position
        End Get
        Set(ByVal Value As String)
            m_position = Value
        End Set
    End Property
    Public Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal Value As String)
            m_position_name = Value
        End Set
    End Property
    Public Property office() As String
        Get
            Return m_office
        End Get
        Set(ByVal Value As String)
            m_office = Value
        End Set
    End Property
    Public Property division() As String
        Get
            Return m_division
        End Get
        Set(ByVal Value As String)
            m_division = Value
        End Set
    End Property
    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal Value As String)
            m_division_name = Value
        End Set
    End Property
    Public Property department() As String
        Get
            Return m_department
        End Get
        Set(ByVal Value As String)
            m_department = Value
        End Set
    End Property
    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal Value As String)
            m_department_name = Value
        End Set
    End Property
    Public Property unit() As String
        Get
            Return m_unit
        End Get
        Set(ByVal Value As String)
            m_unit = Value
        End Set
    End Property
    Public Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal Value As String)
            m_unit_name = Value
        End Set
    End Property
    Public Property status() As String
        Get
            Return m_status
        End Get
        Set(ByVal Value As String)
            m_status = Value
        End Set
    End Property
    Public Property area() As String
        Get
            Return m_area
        End Get
        Set(ByVal Value As String)
            m_area = Value
        End Set
    End Property
    ''' <summary>
    ''' Text number, separate from the Decimal jamsostek amount further down. The two share a stem
    ''' but hold different kinds of data.
    ''' </summary>
    Public Property employee_jamsostek() As String
        Get
            Return m_employee_jamsostek
        End Get
        Set(ByVal Value As String)
            m_employee_jamsostek = Value
        End Set
    End Property
    Public Property bpjs_kesehatan_no() As String
        Get
            Return m_bpjs_kesehatan_no
        End Get
        Set(ByVal Value As String)
            m_bpjs_kesehatan_no = Value
        End Set
    End Property
    Public Property keterangan() As String
        Get
            Return m_keterangan
        End Get
        Set(ByVal Value As String)
            m_keterangan = Value
        End Set
    End Property
    Public Property component_name() As String
        Get
            Return m_component_name
        End Get
        Set(ByVal Value As String)
            m_component_name = Value
        End Set
    End Property
    Public Property component_id() As String
        Get
            Return m_component_id
        End Get
        Set(ByVal Value As String)
            m_component_id = Value
        End Set
    End Property
    Public Property component_amount() As Decimal
        Get
            Return m_component_amount
        End Get
        Set(ByVal Value As Decimal)
            m_component_amount = Value
        End Set
    End Property
    Public Property bulan() As String
        Get
            Return m_bulan
        End Get
        Set(ByVal Value As String)
            m_bulan = Value
        End Set
    End Property
    Public Property tahun() As String
        Get
            Return m_tahun
        End Get
        Set(ByVal Value As String)
            m_tahun = Value
        End Set
    End Property
    Public Property salary_netto() As Decimal
        Get
            Return m_salary_netto
        End Get
        Set(ByVal Value As Decimal)
            m_salary_netto = Value
        End Set
    End Property
    Public Property salary_bruto() As Decimal
        Get
            Return m_salary_bruto
        End Get
        Set(ByVal Value As Decimal)
            m_salary_bruto = Value
        End Set
    End Property
    Public Property jamsostek() As Decimal
        Get
            Return m_jamsostek
        End Get
        Set(ByVal Value As Decimal)
            m_jamsostek = Value
        End Set
    End Property
    Public Property pkp() As Decimal
        Get
            Return m_pkp
        End Get
        Set(ByVal Value As Decimal)
            m_pkp = Value
        End Set
    End Property
    Public Property basic() As Decimal
        Get
            Return m_basic
        End Get
        Set(ByVal Value As Decimal)
            m_basic = Value
        End Set
    End Property
    Public Property meal() As Decimal
        Get
            Return m_meal
        End Get
        Set(ByVal Value As Decimal)
            m_meal = Value
        End Set
    End Property
    Public Property transport() As Decimal
        Get
            Return m_transport
        End Get
        Set(ByVal Value As Decimal)
            m_transport = Value
        End Set
    End Property
    Public Property allowance() As Decimal
        Get
            Return m_allowance
        End Get
        Set(ByVal Value As Decimal)
            m_allowance = Value
        End Set
    End Property
    Public Property adjusment_plus() As Decimal
        Get
            Return m_adjusment_plus
        End Get
        Set(ByVal Value As Decimal)
            m_adjusment_plus = Value
        End Set
    End Property
    Public Property adjusment_min() As Decimal
        Get
            Return m_adjusment_min
        End Get
        Set(ByVal Value As Decimal)
            m_adjusment_min = Value
        End Set
    End Property
    Public Property pajak() As Decimal
        Get
            Return m_pajak
        End Get
        Set(ByVal Value As Decimal)
            m_pajak = Value
        End Set
    End Property
    Public Property tunjangan_pajak() As Decimal
        Get
            Return m_tunjangan_pajak
        End Get
        Set(ByVal Value As Decimal)
            m_tunjangan_pajak = Value
        End Set
    End Property

    Public Property overtime() As Decimal
        Get
            Return m_overtime
        End Get
        Set(ByVal Value As Decimal)
            m_overtime = Value
        End Set
    End Property

    Public Property take_home_pay() As Decimal
        Get
            Return m_Take_Home_Pay
        End Get
        Set(ByVal Value As Decimal)
            m_Take_Home_Pay = Value
        End Set
    End Property
    Public Property rekening_no() As String
        Get
            Return m_rekening_no
        End Get
        Set(ByVal Value As String)
            m_rekening_no = Value
        End Set
    End Property
    Public Property bank_name() As String
        Get
            Return m_bank_name
        End Get
        Set(ByVal Value As String)
            m_bank_name = Value
        End Set
    End Property
    ''' <summary>
    ''' start_period and end_period are free text, and nothing checks that the start comes before
    ''' the end.
    ''' </summary>
    Public Property start_period() As String
        Get
            Return m_start_period
        End Get
        Set(ByVal Value As String)
            m_start_period = Value
        End Set
    End Property
    Public Property end_period() As String
        Get
            Return m_end_period
        End Get
        Set(ByVal Value As String)
            m_end_period = Value
        End Set
    End Property
    Public Property start_bulan() As String
        Get
            Return m_start_bulan
        End Get
        Set(ByVal Value As String)
            m_start_bulan = Value
        End Set
    End Property
    Public Property office_name() As String
        Get
            Return m_office_name
        End Get
        Set(ByVal Value As String)
            m_office_name = Value
        End Set
    End Property
    Public Property total_benefit() As Decimal
        Get
            Return m_total_benefit
        End Get
        Set(ByVal Value As Decimal)
            m_total_benefit = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the Decimal count unchanged. Converting it with CInt to an Integer such as
    ''' jumlah_employee uses banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public Property jumlah_karyawan() As Decimal
        Get
            Return m_jumlah_karyawan
        End Get
        Set(ByVal Value As Decimal)
            m_jumlah_karyawan = Value
        End Set
    End Property
    Public Property sisa_medical() As Decimal
        Get
            Return m_sisa_medical
        End Get
        Set(ByVal Value As Decimal)
            m_sisa_medical = Value
        End Set
    End Property
    Public Property employee_mail() As String
        Get
            Return m_employee_mail
        End Get
        Set(ByVal Value As String)
            m_employee_mail = Value
        End Set
    End Property
End Class
#End Region


End Namespace
