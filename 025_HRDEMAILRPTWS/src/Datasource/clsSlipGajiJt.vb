Namespace Datasource

#Region "beginOf Class: clsSlipGajiJt"
''' <summary>
''' Same layout as clsSlipGaji, minus component_id, sisa_medical and employee_mail, plus a Decimal
''' rowid. Code that copies between the two classes has to skip or fill those members itself.
''' </summary>
Public Class clsSlipGajiJt
    ''' <summary>
    ''' m_no is the only Integer field; every other numeric field here is Decimal. Copying no into a
    ''' Decimal widens without loss, but putting a Decimal into no is a narrowing conversion:
    ''' CInt(2.5D) rounds to 2 by banker's rounding, and a value past Integer range throws
    ''' OverflowException.
    ''' </summary>
    Private m_no As Integer
    ''' <summary>
    ''' Every String field starts as Nothing and stays so until its setter runs. On an unfilled
    ''' instance, a call such as employee_id.Length throws NullReferenceException, so readers must
    ''' test for Nothing first.
    ''' </summary>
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
    ''' m_employee_entrydate and m_employee_outdate are Strings, so sorting or comparing them is by
    ''' text. Nothing in this class checks their format or that one comes after the other.
    ''' </summary>
    Private m_employee_entrydate As String
    Private m_employee_outdate As String
    Private m_position As String
    Private m_position_name As String
    ''' <summary>
    ''' m_office and m_office_name are separate fields, and setting one never touches the other. The
    ''' position, division, department and unit pairs behave the same way, so code that copies a row
    ''' has to set both members of each pair.
    ''' </summary>
    Private m_office As String
    Private m_division As String
    Private m_division_name As String
    Private m_department As String
    Private m_department_name As String
    Private m_unit As String
    Private m_unit_name As String
    Private m_status As String
    Private m_area As String
    Private m_keterangan As String
    Private m_bpjs_kesehatan_no As String
    ''' <summary>
    ''' m_employee_jamsostek is a String, while m_jamsostek further down is a Decimal. They are
    ''' unrelated members with similar names, so code that maps by name must not swap them.
    ''' </summary>
    Private m_employee_jamsostek As String
    Private m_component_name As String
    ''' <summary>
    ''' One instance holds a single component_name and component_amount pair. Nothing here holds a
    ''' list, so several components mean several instances.
    ''' </summary>
    Private m_component_amount As Decimal
    ''' <summary>
    ''' m_bulan and m_tahun are Strings, so any sort on them compares text. In an ordinal comparison
    ''' "10" sorts before "9", so callers that need numeric order must convert the values first.
    ''' </summary>
    Private m_bulan As String
    Private m_tahun As String
    ''' <summary>
    ''' Each Decimal field starts at 0D. An amount that was never set therefore reads the same as a
    ''' stored zero, and nothing here can tell the two apart.
    ''' </summary>
    Private m_salary_netto As Decimal
    Private m_basic As Decimal
    Private m_transport As Decimal
    Private m_meal As Decimal
    Private m_allowance As Decimal
    Private m_jamsostek As Decimal
    ''' <summary>
    ''' The property over m_Take_Home_Pay is spelled take_home_pay. VB ignores case, so the code
    ''' compiles either way, but a case-sensitive lookup by name, such as reflection without
    ''' IgnoreCase, finds only "take_home_pay".
    ''' </summary>
    Private m_Take_Home_Pay As Decimal
    ''' <summary>
    ''' Decimal accepts negatives, and nothing here fixes the sign of m_adjusment_plus or
    ''' m_adjusment_min. Whether the "min" value is stored as -50 or 50 is left to whoever fills it.
    ''' </summary>
    Private m_adjusment_plus As Decimal
    Private m_adjusment_min As Decimal
    Private m_pajak As Decimal
    Private m_tunjangan_pajak As Decimal
    ''' <summary>
    ''' m_salary_bruto, m_salary_netto, m_pkp and m_Take_Home_Pay are stored, not computed. Setting
    ''' basic to 100 leaves salary_bruto holding whatever it held before, so any totals must be
    ''' worked out and set by the caller.
    ''' </summary>
    Private m_salary_bruto As Decimal
    Private m_pkp As Decimal
    Private m_overtime As Decimal
    ''' <summary>
    ''' m_rekening_no is a String, so leading zeros survive. "0012" reads back as "0012", where a
    ''' numeric type would give 12.
    ''' </summary>
    Private m_rekening_no As String
    ''' <summary>
    ''' m_Gaji_Pokok and the fields after it are independent of m_basic, m_meal, m_transport and
    ''' m_overtime. Nothing keeps any of them equal to another.
    ''' </summary>
    Private m_Gaji_Pokok As Decimal
    Private m_Tunj_Jabatan As Decimal
    Private m_Tunjangan_Kemahalan As Decimal
    Private m_Uang_Lembur As Decimal
    Private m_Uang_makan As Decimal
    Private m_Uang_Transport As Decimal
    Private m_UML As Decimal
    Private m_bank_name As String
    ''' <summary>
    ''' m_start_period and m_end_period are free text with no parsing. Nothing checks that the end
    ''' is not before the start.
    ''' </summary>
    Private m_start_period As String
    Private m_end_period As String
    ''' <summary>
    ''' m_start_bulan is its own field. Setting bulan does not change it, and setting it does not
    ''' change bulan.
    ''' </summary>
    Private m_start_bulan As String
    Private m_office_name As String
    Private m_total_benefit As Decimal
    ''' <summary>
    ''' m_jumlah_karyawan is Decimal, so fractional values such as 2.5 are accepted. Nothing keeps
    ''' it a whole number or non-negative.
    ''' </summary>
    Private m_jumlah_karyawan As Decimal
    ''' <summary>
    ''' rowid is Decimal here but Integer in clsRekapHOComplete.
    ''' </summary>
    Private m_rowid As Decimal

    ''' <summary>
    ''' Plain pass-through to m_no with no validation. Zero and negative numbers are stored as
    ''' given, and nothing assigns or keeps them unique.
    ''' </summary>
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            m_no = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value unchanged, with no trimming or case change. " A1" and "A1" are
    ''' therefore different ids to any caller that compares them.
    ''' </summary>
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

    ''' <summary>
    ''' Nothing and strings of any length are accepted and returned as stored. The same holds for
    ''' each String property in the class.
    ''' </summary>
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
    ''' <summary>
    ''' Free text, as in clsSlipGaji. It is never parsed as a date here.
    ''' </summary>
    Public Property employee_entrydate() As String
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal Value As String)
            m_employee_entrydate = Value
        End Set
    End Property
    ''' <summary>
    ''' Like employee_entrydate, this is text with no date check. An outdate that is Nothing reads
    ''' back as Nothing, not as a default date.
    ''' </summary>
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
    ''' <summary>
    ''' Getting office never falls back to office_name, and the reverse is also true. Each returns
    ''' only its own field.
    ''' </summary>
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
    Public Property keterangan() As String
        Get
            Return m_keterangan
        End Get
        Set(ByVal Value As String)
            m_keterangan = Value
        End Set
    End Property
    ''' <summary>
    ''' A String property. It is distinct from the Decimal jamsostek below, even though the names
    ''' are close.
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
    Public Property component_name() As String
        Get
            Return m_component_name
        End Get
        Set(ByVal Value As String)
            m_component_name = Value
        End Set
    End Property
    ''' <summary>
    ''' Read together with component_name. Setting the amount alone leaves the name as it was, which
    ''' can pair a new amount with an old name.
    ''' </summary>
    Public Property component_amount() As Decimal
        Get
            Return m_component_amount
        End Get
        Set(ByVal Value As Decimal)
            m_component_amount = Value
        End Set
    End Property
    ''' <summary>
    ''' Returned exactly as stored. Zero padding, such as "03" against "3", is kept, and the two do
    ''' not compare equal as strings.
    ''' </summary>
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
    ''' <summary>
    ''' Stored independently of basic, allowance, overtime and the other parts. This getter never
    ''' sums them.
    ''' </summary>
    Public Property salary_bruto() As Decimal
        Get
            Return m_salary_bruto
        End Get
        Set(ByVal Value As Decimal)
            m_salary_bruto = Value
        End Set
    End Property
    ''' <summary>
    ''' A Decimal amount, not the String employee_jamsostek. Putting a text value here needs a
    ''' conversion, which may throw on text that is not a number.
    ''' </summary>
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
    ''' <summary>
    ''' Any Decimal, including negative values, is stored. The meaning of the sign is left to the
    ''' caller.
    ''' </summary>
    Public Property adjusment_plus() As Decimal
        Get
            Return m_adjusment_plus
        End Get
        Set(ByVal Value As Decimal)
            m_adjusment_plus = Value
        End Set
    End Property
    ''' <summary>
    ''' With no sign rule, a caller building a total must know whether this holds -50 or 50 before
    ''' it adds or subtracts.
    ''' </summary>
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

    ''' <summary>
    ''' The field behind this property is m_Take_Home_Pay. The value is only what was last set; it
    ''' is never derived from salary_netto or any other member.
    ''' </summary>
    Public Property take_home_pay() As Decimal
        Get
            Return m_Take_Home_Pay
        End Get
        Set(ByVal Value As Decimal)
            m_Take_Home_Pay = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text, so leading zeros and separators stay as given.
    ''' </summary>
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
    ''' Text with no parsing. Together with end_period, no order between the two is checked.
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
    ''' <summary>
    ''' A stored value only. Changing the individual allowance or benefit members does not update
    ''' it.
    ''' </summary>
    Public Property total_benefit() As Decimal
        Get
            Return m_total_benefit
        End Get
        Set(ByVal Value As Decimal)
            m_total_benefit = Value
        End Set
    End Property
    ''' <summary>
    ''' Accepts fractions and negatives, since it is Decimal with no check. Callers that need a
    ''' whole number must round it themselves.
    ''' </summary>
    Public Property jumlah_karyawan() As Decimal
        Get
            Return m_jumlah_karyawan
        End Get
        Set(ByVal Value As Decimal)
            m_jumlah_karyawan = Value
        End Set
    End Property
    ''' <summary>
    ''' Accepts fractional values because it is Decimal. Nothing here keeps it a whole number or
    ''' unique.
    ''' </summary>
    Public Property rowid() As Decimal
        Get
            Return m_rowid
        End Get
        Set(ByVal Value As Decimal)
            m_rowid = Value
        End Set
    End Property

    ''' <summary>
    ''' Gaji_Pokok through UML use mixed-case names, while the properties above are lower case.
    ''' Mapping by name must match that spelling when the mapping is case-sensitive.
    ''' </summary>
    Public Property Gaji_Pokok() As Decimal
        Get
            Return m_Gaji_Pokok
        End Get
        Set(ByVal Value As Decimal)
            m_Gaji_Pokok = Value
        End Set
    End Property
    Public Property Tunj_Jabatan() As Decimal
        Get
            Return m_Tunj_Jabatan
        End Get
        Set(ByVal Value As Decimal)
            m_Tunj_Jabatan = Value
        End Set
    End Property
    Public Property Tunjangan_Kemahalan() As Decimal
        Get
            Return m_Tunjangan_Kemahalan
        End Get
        Set(ByVal Value As Decimal)
            m_Tunjangan_Kemahalan = Value
        End Set
    End Property
    ''' <summary>
    ''' Independent of overtime. Setting one leaves the other at its previous value.
    ''' </summary>
    Public Property Uang_Lembur() As Decimal
        Get
            Return m_Uang_Lembur
        End Get
        Set(ByVal Value As Decimal)
            m_Uang_Lembur = Value
        End Set
    End Property
    Public Property Uang_makan() As Decimal
        Get
            Return m_Uang_makan
        End Get
        Set(ByVal Value As Decimal)
            m_Uang_makan = Value
        End Set
    End Property
    Public Property Uang_Transport() As Decimal
        Get
            Return m_Uang_Transport
        End Get
        Set(ByVal Value As Decimal)
            m_Uang_Transport = Value
        End Set
    End Property
    ''' <summary>
    ''' Like the other Decimal properties, it stores the value with no rounding, so 12.345 reads
    ''' back as 12.345.
    ''' </summary>
    Public Property UML() As Decimal
        Get
            Return m_UML
        End Get
        Set(ByVal Value As Decimal)
            m_UML = Value
        End Set
    End Property
End Class
#End Region

End Namespace
