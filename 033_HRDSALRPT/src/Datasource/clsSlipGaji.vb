Namespace Datasource
''' <summary>
''' Plain holder for one payroll row in the salary summary. It computes nothing. Every amount is
''' stored exactly as the caller sets it, including take_home_pay, salary_netto, salary_bruto and
''' pkp. Changing one component never updates a total, and nothing checks that the figures agree
''' with each other.
''' </summary>
Public Class clsSalsummary
    ''' <summary>
    ''' Row number for display. It is 0 until the caller assigns it, and nothing here keeps numbers
    ''' unique or consecutive.
    ''' </summary>
    Private m_no As Int32
    ''' <summary>
    ''' Text key for the payroll run this row belongs to. clsSlipGaji has no matching field, so a
    ''' row copied into a slip object loses this key unless the caller carries it separately.
    ''' </summary>
    Private m_payroll_id As String
    ''' <summary>
    ''' employee_id, employee_name and employee_personalid are set independently and nothing ties
    ''' them together, so one row can end up with the id of one employee and the name of another if
    ''' the caller fills them from different sources.
    ''' </summary>
    Private m_employee_id As String
    Private m_employee_name As String
    ''' <summary>
    ''' As a String the value keeps leading zeros and separators exactly, and equality is by
    ''' characters, so "0123" and "123" count as different ids.
    ''' </summary>
    Private m_employee_personalid As String
    Private m_division_name As String

    ''' <summary>
    ''' These hold display text only. Unlike clsSlipGaji, this class has no separate code field for
    ''' position, unit or department, so any grouping or sorting has to use the names themselves.
    ''' </summary>
    Private m_position_name As String
    Private m_unit_name As String
    Private m_department_name As String
    ''' <summary>
    ''' Both classes declare the account number and bank name as String, so copying them between a
    ''' summary row and a slip row needs no conversion.
    ''' </summary>
    Private m_rekening_no As String
    Private m_bank_name As String
    ''' <summary>
    ''' Dates are kept as text in whatever format the caller supplies. They are not parsed or
    ''' checked, and an unset date reads as Nothing. Sorting on these fields compares characters,
    ''' not dates.
    ''' </summary>
    Private m_employee_entrydate As String
    ''' <summary>
    ''' An unset out date reads as Nothing, but a caller may also assign empty text, so code that
    ''' reads this field should test for both before treating the employee as having an out date.
    ''' </summary>
    Private m_employee_outdate As String


    ''' <summary>
    ''' Decimal keeps exact base-10 amounts, so adding 0.1 and 0.2 gives exactly 0.3 with no binary
    ''' drift. No rounding is applied here, so any rounding to whole currency units has to happen
    ''' before a value is set. An amount that is never set reads as 0, the same as a real zero, and
    ''' no setter rejects negative values.
    ''' </summary>
    Private m_Gaji_Pokok As Decimal
    ''' <summary>
    ''' Decimal is a value type, so the row keeps its own copy and later changes to the caller's
    ''' variable do not reach it. Decimal also keeps the scale it was given, so 1500000.00 and
    ''' 1500000 compare equal but print as "1500000.00" and "1500000".
    ''' </summary>
    Private m_Uang_Lembur As Decimal
    Private m_Uang_makan As Decimal
    Private m_Uang_Transport As Decimal
    Private m_UML As Decimal
    Private m_Tunj_Jabatan As Decimal
    Private m_Tunjangan_Kemahalan As Decimal
    ''' <summary>
    ''' Fixed_Over_Time, lain_lain_penambah, insentif, kerajinan, iuran_koperasi, koperasi_wajib,
    ''' pinjaman and potongan_lain have no counterpart in clsSlipGaji, so they are lost when a
    ''' summary row is copied field by field into a slip row.
    ''' </summary>
    Private m_Fixed_Over_Time As Decimal
    Private m_lain_lain_penambah As Decimal
    Private m_insentif As Decimal
    Private m_kerajinan As Decimal
    ''' <summary>
    ''' Deductions are stored the same way as earnings. The class neither flips their sign nor
    ''' subtracts them from anything, so the caller has to decide whether a deduction is held as a
    ''' positive or a negative number.
    ''' </summary>
    Private m_iuran_koperasi As Decimal
    Private m_koperasi_wajib As Decimal
    Private m_pinjaman As Decimal
    Private m_potongan_lain As Decimal
    Private m_jamsostek As Decimal
    ''' <summary>
    ''' Stored, not derived: setting the components above leaves this at whatever was last assigned,
    ''' 0 by default.
    ''' </summary>
    Private m_Take_Home_Pay As Decimal
    ''' <summary>
    ''' pkp, salary_bruto, pajak_tahunan, salary_netto and pajak are independent fields. For
    ''' example, setting salary_bruto to 6,000,000 and pajak to 150,000 leaves salary_netto at 0,
    ''' not 5,850,000, until the caller assigns it.
    ''' </summary>
    Private m_pkp As Decimal
    Private m_salary_bruto As Decimal
    ''' <summary>
    ''' pajak_tahunan has no counterpart in clsSlipGaji, and neither do jkk, premi_rapel,
    ''' biaya_jabatan, jkm and BPJS below.
    ''' </summary>
    Private m_pajak_tahunan As Decimal
    Private m_salary_netto As Decimal
    Private m_pajak As Decimal
    Private m_tunjangan_pajak As Decimal
    ''' <summary>
    ''' jkk, jkm, BPJS and the jht field declared further down are four separate amounts. No
    ''' combined total is kept, so any report that needs their sum has to add them itself.
    ''' </summary>
    Private m_jkk As Decimal
    Private m_premi_rapel As Decimal
    Private m_biaya_jabatan As Decimal
    Private m_jkm As Decimal
    Private m_BPJS As Decimal
    Private m_component_name As String
    Private m_component_amount As Decimal
    ''' <summary>
    ''' Month and year are text, so "1" and "01" are different values, and no range is enforced.
    ''' </summary>
    Private m_bulan As String
    Private m_tahun As String
    'field field tambahan untuk slip gajih dan jurnal
    Private m_jht As Decimal
    ''' <summary>
    ''' Declared as Decimal like the money amounts, so a fractional value such as 7.5 is stored
    ''' exactly rather than rounded to a whole number.
    ''' </summary>
    Private m_hdr As Decimal
    Private m_jmljamlembur As Decimal
    Private m_pot_kehadiran As Decimal
    Private m_rapel_upah As Decimal
    ''' <summary>
    ''' The two pension fields are kept apart and neither is added into bpjs. Setting both to
    ''' 100,000 leaves bpjs reading 0 unless it is set as well.
    ''' </summary>
    Private m_BPJS_Pensiun_Prsh As Decimal
    Private m_BPJS_Pensiun_Kryw As Decimal

    ''' <summary>
    ''' Setters store the value as given with no validation. A null string stays Nothing rather than
    ''' becoming empty text.
    ''' </summary>
    Public Property no() As Int32
        Get
            ' Getters return the stored field directly, with no formatting or conversion, so every
            ' caller reads exactly the value last assigned.
            Return m_no
        End Get
        Set(ByVal value As Int32)
            ' no is Int32, so it holds values up to 2,147,483,647. A wider value converted on
            ' assignment raises an OverflowException rather than wrapping around.
            m_no = value
        End Set
    End Property
    Public Property payroll_id() As String
        Get
            Return m_payroll_id
        End Get
        Set(ByVal value As String)
            ' .NET strings are immutable, so keeping the reference means that later edits to the
            ' caller's text, which always produce new strings, never change the stored id.
            m_payroll_id = value
        End Set
    End Property
    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property
    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property
    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal value As String)
            m_employee_personalid = value
        End Set
    End Property
    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal value As String)
            m_division_name = value
        End Set
    End Property
    Public Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal value As String)
            m_position_name = value
        End Set
    End Property
    Public Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal value As String)
            m_unit_name = value
        End Set
    End Property
    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal value As String)
            m_department_name = value
        End Set
    End Property
    Public Property rekening_no() As String
        Get
            Return m_rekening_no
        End Get
        Set(ByVal value As String)
            m_rekening_no = value
        End Set
    End Property
    Public Property bank_name() As String
        Get
            Return m_bank_name
        End Get
        Set(ByVal value As String)
            m_bank_name = value
        End Set
    End Property
    Public Property employee_entrydate() As String
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal value As String)
            m_employee_entrydate = value
        End Set
    End Property
    Public Property employee_outdate() As String
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal value As String)
            m_employee_outdate = value
        End Set
    End Property
    ''' <summary>
    ''' Spelled Gaji_pokok here but Gaji_Pokok in clsSlipGaji. VB treats both as the same name, but
    ''' a case-sensitive lookup by property name will see them as different.
    ''' </summary>
    Public Property Gaji_pokok() As Decimal
        Get
            Return m_Gaji_Pokok
        End Get
        Set(ByVal value As Decimal)
            m_Gaji_Pokok = value
        End Set
    End Property
    ''' <summary>
    ''' Uang_Lembur is not linked to jmljamlembur. Changing the hour count leaves this amount as it
    ''' was, and changing this amount leaves the count as it was.
    ''' </summary>
    Public Property Uang_Lembur() As Decimal
        Get
            Return m_Uang_Lembur
        End Get
        Set(ByVal value As Decimal)
            m_Uang_Lembur = value
        End Set
    End Property
    Public Property Uang_makan() As Decimal
        Get
            Return m_Uang_makan
        End Get
        Set(ByVal value As Decimal)
            m_Uang_makan = value
        End Set
    End Property
    Public Property Uang_Transport() As Decimal
        Get
            Return m_Uang_Transport
        End Get
        Set(ByVal value As Decimal)
            m_Uang_Transport = value
        End Set
    End Property
    Public Property UML() As Decimal
        Get
            Return m_UML
        End Get
        Set(ByVal value As Decimal)
            m_UML = value
        End Set
    End Property
    Public Property Tunj_Jabatan() As Decimal
        Get
            Return m_Tunj_Jabatan
        End Get
        Set(ByVal value As Decimal)
            m_Tunj_Jabatan = value
        End Set
    End Property
    Public Property Tunjangan_Kemahalan() As Decimal
        Get
            Return m_Tunjangan_Kemahalan
        End Get
        Set(ByVal value As Decimal)
            m_Tunjangan_Kemahalan = value
        End Set
    End Property
    Public Property Fixed_Over_Time() As Decimal
        Get
            Return m_Fixed_Over_Time
        End Get
        Set(ByVal value As Decimal)
            m_Fixed_Over_Time = value
        End Set
    End Property

    ''' <summary>
    ''' The property is spelled Lain_lain_penambah while its field is m_lain_lain_penambah. VB code
    ''' resolves either case, but any case-sensitive binding by property name must use this exact
    ''' spelling.
    ''' </summary>
    Public Property Lain_lain_penambah() As Decimal
        Get
            Return m_lain_lain_penambah
        End Get
        Set(ByVal value As Decimal)
            m_lain_lain_penambah = value
        End Set
    End Property
    Public Property insentif() As Decimal
        Get
            Return m_insentif
        End Get
        Set(ByVal value As Decimal)
            m_insentif = value
        End Set
    End Property
    Public Property kerajinan() As Decimal
        Get
            Return m_kerajinan
        End Get
        Set(ByVal value As Decimal)
            m_kerajinan = value
        End Set
    End Property
    Public Property iuran_koperasi() As Decimal
        Get
            Return m_iuran_koperasi
        End Get
        Set(ByVal value As Decimal)
            m_iuran_koperasi = value
        End Set
    End Property
    Public Property koperasi_wajib() As Decimal
        Get
            Return m_koperasi_wajib
        End Get
        Set(ByVal value As Decimal)
            m_koperasi_wajib = value
        End Set
    End Property
    Public Property pinjaman() As Decimal
        Get
            Return m_pinjaman
        End Get
        Set(ByVal value As Decimal)
            m_pinjaman = value
        End Set
    End Property
    Public Property potongan_lain() As Decimal
        Get
            Return m_potongan_lain
        End Get
        Set(ByVal value As Decimal)
            m_potongan_lain = value
        End Set
    End Property
    Public Property jamsostek() As Decimal
        Get
            Return m_jamsostek
        End Get
        Set(ByVal value As Decimal)
            m_jamsostek = value
        End Set
    End Property
    ''' <summary>
    ''' Because the getter only returns the stored field, a caller that edits Gaji_pokok or any
    ''' deduction must also reassign take_home_pay for the row to stay consistent.
    ''' </summary>
    Public Property take_home_pay() As Decimal
        Get
            Return m_Take_Home_Pay
        End Get
        Set(ByVal value As Decimal)
            m_Take_Home_Pay = value
        End Set
    End Property
    Public Property pkp() As Decimal
        Get
            Return m_pkp
        End Get
        Set(ByVal value As Decimal)
            m_pkp = value
        End Set
    End Property
    Public Property salary_bruto() As Decimal
        Get
            Return m_salary_bruto
        End Get
        Set(ByVal value As Decimal)
            m_salary_bruto = value
        End Set
    End Property
    Public Property pajak_tahunan() As Decimal
        Get
            Return m_pajak_tahunan
        End Get
        Set(ByVal value As Decimal)
            m_pajak_tahunan = value
        End Set
    End Property
    Public Property salary_netto() As Decimal
        Get
            Return m_salary_netto
        End Get
        Set(ByVal value As Decimal)
            m_salary_netto = value
        End Set
    End Property
    Public Property pajak() As Decimal
        Get
            Return m_pajak
        End Get
        Set(ByVal value As Decimal)
            m_pajak = value
        End Set
    End Property
    Public Property tunjangan_pajak() As Decimal
        Get
            Return m_tunjangan_pajak
        End Get
        Set(ByVal value As Decimal)
            m_tunjangan_pajak = value
        End Set
    End Property
    Public Property jkk() As Decimal
        Get
            Return m_jkk
        End Get
        Set(ByVal value As Decimal)
            m_jkk = value
        End Set
    End Property
    ''' <summary>
    ''' jht is declared here among the insurance and tax properties, while its field sits in the
    ''' later block after tahun. Where a member is placed in the file has no effect on how it
    ''' behaves.
    ''' </summary>
    Public Property jht() As Decimal
        Get
            Return m_jht
        End Get
        Set(ByVal value As Decimal)
            m_jht = value
        End Set
    End Property
    Public Property premi_rapel() As Decimal
        Get
            Return m_premi_rapel
        End Get
        Set(ByVal value As Decimal)
            m_premi_rapel = value
        End Set
    End Property
    Public Property biaya_jabatan() As Decimal
        Get
            Return m_biaya_jabatan
        End Get
        Set(ByVal value As Decimal)
            m_biaya_jabatan = value
        End Set
    End Property
    Public Property jkm() As Decimal
        Get
            Return m_jkm
        End Get
        Set(ByVal value As Decimal)
            m_jkm = value
        End Set
    End Property
    ''' <summary>
    ''' The property is named bpjs in lowercase while its field is m_BPJS, so a case-sensitive
    ''' lookup for "BPJS" by name will not find this property.
    ''' </summary>
    Public Property bpjs() As Decimal
        Get
            Return m_BPJS
        End Get
        Set(ByVal value As Decimal)
            m_BPJS = value
        End Set
    End Property
    ''' <summary>
    ''' bulan and tahun are the only period fields in this class. It has no start_period, end_period
    ''' or start_bulan, unlike clsSlipGaji.
    ''' </summary>
    Public Property bulan() As String
        Get
            Return m_bulan
        End Get
        Set(ByVal value As String)
            m_bulan = value
        End Set
    End Property
    Public Property tahun() As String
        Get
            Return m_tahun
        End Get
        Set(ByVal value As String)
            m_tahun = value
        End Set
    End Property
    Public Property hdr() As Decimal
        Get
            Return m_hdr
        End Get
        Set(ByVal value As Decimal)
            m_hdr = value
        End Set
    End Property
    Public Property jmljamlembur() As Decimal
        Get
            Return m_jmljamlembur
        End Get
        Set(ByVal value As Decimal)
            m_jmljamlembur = value
        End Set
    End Property
    Public Property pot_kehadiran() As Decimal
        Get
            Return m_pot_kehadiran
        End Get
        Set(ByVal value As Decimal)
            m_pot_kehadiran = value
        End Set
    End Property
    Public Property rapel_upah() As Decimal
        Get
            Return m_rapel_upah
        End Get
        Set(ByVal value As Decimal)
            m_rapel_upah = value
        End Set
    End Property
    Public Property BPJS_Pensiun_Prsh() As Decimal
        Get
            Return m_BPJS_Pensiun_Prsh
        End Get
        Set(ByVal value As Decimal)
            m_BPJS_Pensiun_Prsh = value
        End Set
    End Property
    Public Property BPJS_Pensiun_Kryw() As Decimal
        Get
            Return m_BPJS_Pensiun_Kryw
        End Get
        Set(ByVal value As Decimal)
            m_BPJS_Pensiun_Kryw = value
        End Set
    End Property
End Class
''' <summary>
''' Holder for one pay-slip row: employee identity and contact details, organisation codes with
''' their display names, period, bank details and amounts. It shares no base class with
''' clsSalsummary, so a field added to one is not present in the other. Like clsSalsummary it
''' computes nothing, and unset amounts read as 0 while unset text reads as Nothing.
''' </summary>
Public Class clsSlipGaji
    ''' <summary>
    ''' Same default of 0 as clsSalsummary.no, and nothing in this class numbers rows either.
    ''' </summary>
    Private m_no As Int32
    Private m_employee_id As String
    ''' <summary>
    ''' employee_idno is a third identifier alongside employee_id and employee_personalid. None of
    ''' them is derived from, or checked against, the others.
    ''' </summary>
    Private m_employee_idno As String
    Private m_employee_personalid As String
    Private m_employee_name As String
    ''' <summary>
    ''' Free text with no fixed set of values, so any code that branches on gender must agree with
    ''' the caller on spelling and case, because "M" and "m" are different values.
    ''' </summary>
    Private m_employee_gender As String
    ''' <summary>
    ''' The two address lines and the two phone numbers are separate slots. The second of each may
    ''' stay Nothing, and nothing joins a pair into one value.
    ''' </summary>
    Private m_employee_address1 As String
    Private m_employee_address2 As String
    ''' <summary>
    ''' Stored as text, so phone numbers keep a leading 0 or a leading + sign, which a numeric type
    ''' would drop or reject.
    ''' </summary>
    Private m_employee_notelp1 As String
    Private m_employee_notelp2 As String
    Private m_employee_entrydate As String
    Private m_employee_outdate As String
    ''' <summary>
    ''' Each organisational level is kept twice, once as position, division, department or unit and
    ''' once as the matching _name field. The two are set independently, and nothing keeps them
    ''' consistent.
    ''' </summary>
    Private m_position As String
    Private m_position_name As String
    ''' <summary>
    ''' office pairs with office_name, declared further down, in the same code-and-name pattern as
    ''' the fields above, and the two are just as unchecked against each other.
    ''' </summary>
    Private m_office As String
    Private m_division As String
    Private m_division_name As String
    Private m_department As String
    Private m_department_name As String
    Private m_unit As String
    Private m_unit_name As String
    ''' <summary>
    ''' status, area and keterangan are free text with no fixed set of values, so comparisons on
    ''' them depend on exact spelling and case.
    ''' </summary>
    Private m_status As String
    Private m_area As String
    Private m_keterangan As String

    ''' <summary>
    ''' An instance holds only one name and amount pair, so a slip listing several components needs
    ''' one object per component.
    ''' </summary>
    Private m_component_name As String
    ''' <summary>
    ''' The amount is Decimal and stored exactly. Since there is one pair per object, a slip that
    ''' shows basic pay plus three allowances needs four objects.
    ''' </summary>
    Private m_component_amount As Decimal

    ''' <summary>
    ''' bulan and tahun are separate from start_period, end_period and start_bulan, and nothing
    ''' keeps bulan equal to start_bulan.
    ''' </summary>
    Private m_bulan As String
    Private m_tahun As String
    ''' <summary>
    ''' Like take_home_pay and salary_bruto below, this is stored as given and is not worked out
    ''' from the other amounts.
    ''' </summary>
    Private m_salary_netto As Decimal

    ''' <summary>
    ''' The fixed amount fields from Gaji_Pokok to Uang_Lembur overlap with component_name and
    ''' component_amount. The same amount can be held both ways in one object, and the class neither
    ''' fills one from the other nor reconciles them.
    ''' </summary>
    Private m_Gaji_Pokok As Decimal
    Private m_Uang_Transport As Decimal
    Private m_Uang_makan As Decimal
    Private m_UML As Decimal
    Private m_Tunj_Jabatan As Decimal
    ''' <summary>
    ''' jamsostek is the only insurance amount this class holds. It has no jkk, jht, jkm or bpjs
    ''' fields, so the breakdown kept in clsSalsummary cannot be carried over field by field.
    ''' </summary>
    Private m_jamsostek As Decimal
    Private m_Take_Home_Pay As Decimal
    Private m_Tunjangan_Kemahalan As Decimal
    Private m_pajak As Decimal
    Private m_tunjangan_pajak As Decimal
    Private m_salary_bruto As Decimal
    Private m_pkp As Decimal
    Private m_Uang_Lembur As Decimal
    ''' <summary>
    ''' Held as text, so any leading zeros in the account number are kept.
    ''' </summary>
    Private m_rekening_no As String
    Private m_bank_name As String
    ''' <summary>
    ''' Period bounds are free text. Nothing checks that start_period comes before end_period or
    ''' that start_bulan falls between them.
    ''' </summary>
    Private m_start_period As String
    Private m_end_period As String
    Private m_start_bulan As String
    Private m_office_name As String
    ''' <summary>
    ''' A stored figure, not a sum of the amounts held here, so it stays 0 until set.
    ''' </summary>
    Private m_total_benefit As Decimal
    ''' <summary>
    ''' A count held as Decimal. It accepts fractional values and defaults to 0.
    ''' </summary>
    Private m_jumlah_karyawan As Decimal
    Public Property no() As Int32
        Get
            Return m_no
        End Get
        Set(ByVal value As Int32)
            m_no = value
        End Set
    End Property
    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property
    Public Property employee_idno() As String
        Get
            Return m_employee_idno
        End Get
        Set(ByVal value As String)
            m_employee_idno = value
        End Set
    End Property

    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal value As String)
            m_employee_personalid = value
        End Set
    End Property
    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property
    Public Property employee_gender() As String
        Get
            Return m_employee_gender
        End Get
        Set(ByVal value As String)
            m_employee_gender = value
        End Set
    End Property
    Public Property employee_address1() As String
        Get
            Return m_employee_address1
        End Get
        Set(ByVal value As String)
            m_employee_address1 = value
        End Set
    End Property
    Public Property employee_address2() As String
        Get
            Return m_employee_address2
        End Get
        Set(ByVal value As String)
            m_employee_address2 = value
        End Set
    End Property
    Public Property employee_notelp1() As String
        Get
            Return m_employee_notelp1
        End Get
        Set(ByVal value As String)
            m_employee_notelp1 = value
        End Set
    End Property
    Public Property employee_notelp2() As String
        Get
            Return m_employee_notelp2
        End Get
        Set(ByVal value As String)
            m_employee_notelp2 = value
        End Set
    End Property
    Public Property employee_entrydate() As String
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal value As String)
            m_employee_entrydate = value
        End Set
    End Property
    Public Property employee_outdate() As String
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal value As String)
            m_employee_outdate = value
        End Set
    End Property
    Public Property position() As String
        Get
            Return m_position
        End Get
        Set(ByVal value As String)
            m_position = value
        End Set
    End Property
    Public Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal value As String)
            m_position_name = value
        End Set
    End Property
    Public Property office() As String
        Get
            Return m_office
        End Get
        Set(ByVal value As String)
            m_office = value
        End Set
    End Property
    Public Property division() As String
        Get
            Return m_division
        End Get
        Set(ByVal value As String)
            m_division = value
        End Set
    End Property
    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal value As String)
            m_division_name = value
        End Set
    End Property
    Public Property department() As String
        Get
            Return m_department
        End Get
        Set(ByVal value As String)
            m_department = value
        End Set
    End Property
    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal value As String)
            m_department_name = value
        End Set
    End Property
    Public Property unit() As String
        Get
            Return m_unit
        End Get
        Set(ByVal value As String)
            m_unit = value
        End Set
    End Property
    Public Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal value As String)
            m_unit_name = value
        End Set
    End Property
    Public Property status() As String
        Get
            Return m_status
        End Get
        Set(ByVal value As String)
            m_status = value
        End Set
    End Property
    Public Property area() As String
        Get
            Return m_area
        End Get
        Set(ByVal value As String)
            m_area = value
        End Set
    End Property
    Public Property keterangan() As String
        Get
            Return m_keterangan
        End Get
        Set(ByVal value As String)
            m_keterangan = value
        End Set
    End Property
    Public Property component_name() As String
        Get
            Return m_component_name
        End Get
        Set(ByVal value As String)
            m_component_name = value
        End Set
    End Property
    ''' <summary>
    ''' The setter replaces the value and never adds to it. Assigning 250,000 and then 300,000
    ''' leaves 300,000, not 550,000.
    ''' </summary>
    Public Property component_amount() As Decimal
        Get
            Return m_component_amount
        End Get
        Set(ByVal value As Decimal)
            m_component_amount = value
        End Set
    End Property
    Public Property bulan() As String
        Get
            Return m_bulan
        End Get
        Set(ByVal value As String)
            m_bulan = value
        End Set
    End Property
    Public Property tahun() As String
        Get
            Return m_tahun
        End Get
        Set(ByVal value As String)
            m_tahun = value
        End Set
    End Property
    Public Property salary_netto() As Decimal
        Get
            Return m_salary_netto
        End Get
        Set(ByVal value As Decimal)
            m_salary_netto = value
        End Set
    End Property
    Public Property salary_bruto() As Decimal
        Get
            Return m_salary_bruto
        End Get
        Set(ByVal value As Decimal)
            m_salary_bruto = value
        End Set
    End Property
    Public Property jamsostek() As Decimal
        Get
            Return m_jamsostek
        End Get
        Set(ByVal value As Decimal)
            m_jamsostek = value
        End Set
    End Property
    Public Property pkp() As Decimal
        Get
            Return m_pkp
        End Get
        Set(ByVal value As Decimal)
            m_pkp = value
        End Set
    End Property
    Public Property Gaji_Pokok() As Decimal
        Get
            Return m_Gaji_Pokok
        End Get
        Set(ByVal value As Decimal)
            m_Gaji_Pokok = value
        End Set
    End Property
    Public Property Uang_makan() As Decimal
        Get
            Return m_Uang_makan
        End Get
        Set(ByVal value As Decimal)
            m_Uang_makan = value
        End Set
    End Property
    Public Property UML() As Decimal
        Get
            Return m_UML
        End Get
        Set(ByVal value As Decimal)
            m_UML = value
        End Set
    End Property
    Public Property Uang_Transport() As Decimal
        Get
            Return m_Uang_Transport
        End Get
        Set(ByVal value As Decimal)
            m_Uang_Transport = value
        End Set
    End Property
    Public Property Tunj_Jabatan() As Decimal
        Get
            Return m_Tunj_Jabatan
        End Get
        Set(ByVal value As Decimal)
            m_Tunj_Jabatan = value
        End Set
    End Property
    Public Property Tunjangan_Kemahalan() As Decimal
        Get
            Return m_Tunjangan_Kemahalan
        End Get
        Set(ByVal value As Decimal)
            m_Tunjangan_Kemahalan = value
        End Set
    End Property
    Public Property pajak() As Decimal
        Get
            Return m_pajak
        End Get
        Set(ByVal value As Decimal)
            m_pajak = value
        End Set
    End Property
    Public Property tunjangan_pajak() As Decimal
        Get
            Return m_tunjangan_pajak
        End Get
        Set(ByVal value As Decimal)
            m_tunjangan_pajak = value
        End Set
    End Property
    Public Property Uang_Lembur() As Decimal
        Get
            Return m_Uang_Lembur
        End Get
        Set(ByVal value As Decimal)
            m_Uang_Lembur = value
        End Set
    End Property
    Public Property take_home_pay() As Decimal
        Get
            Return m_Take_Home_Pay
        End Get
        Set(ByVal value As Decimal)
            m_Take_Home_Pay = value
        End Set
    End Property
    Public Property rekening_no() As String
        Get
            Return m_rekening_no
        End Get
        Set(ByVal value As String)
            m_rekening_no = value
        End Set
    End Property
    Public Property bank_name() As String
        Get
            Return m_bank_name
        End Get
        Set(ByVal value As String)
            m_bank_name = value
        End Set
    End Property
    ''' <summary>
    ''' start_period and end_period compare as text, character by character, so "10" sorts before
    ''' "9". Any ordering of periods has to parse them first.
    ''' </summary>
    Public Property start_period() As String
        Get
            Return m_start_period
        End Get
        Set(ByVal value As String)
            m_start_period = value
        End Set
    End Property
    Public Property end_period() As String
        Get
            Return m_end_period
        End Get
        Set(ByVal value As String)
            m_end_period = value
        End Set
    End Property
    Public Property start_bulan() As String
        Get
            Return m_start_bulan
        End Get
        Set(ByVal value As String)
            m_start_bulan = value
        End Set
    End Property
    Public Property office_name() As String
        Get
            Return m_office_name
        End Get
        Set(ByVal value As String)
            m_office_name = value
        End Set
    End Property
    ''' <summary>
    ''' For example, with Gaji_Pokok set to 4,000,000 and Tunj_Jabatan set to 1,000,000,
    ''' total_benefit still reads 0 until it is assigned.
    ''' </summary>
    Public Property total_benefit() As Decimal
        Get
            Return m_total_benefit
        End Get
        Set(ByVal value As Decimal)
            m_total_benefit = value
        End Set
    End Property
    ''' <summary>
    ''' Decimal keeps scale here too. Assigning 12 prints as "12" while assigning 12.0 prints as
    ''' "12.0", although the two compare equal.
    ''' </summary>
    Public Property jumlah_karyawan() As Decimal
        Get
            Return m_jumlah_karyawan
        End Get
        Set(ByVal value As Decimal)
            m_jumlah_karyawan = value
        End Set
    End Property
End Class
End Namespace
