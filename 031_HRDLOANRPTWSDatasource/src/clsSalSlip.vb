''' <summary>
''' Holds one record made of employee identity, organisation placement and bank strings, a long run
''' of Decimal amounts, and a period plus a free-text field, each as a public read-write property
''' over a private field. No member computes anything: each getter returns its field and each setter
''' stores the value unchanged, with no validation, rounding or change notification. Related figures
''' such as Salary_Bruto, Biaya_Jabatan, Salary_Netto, Netto_Year, Pajak_Tahunan and Pajak are
''' therefore only as consistent as the code that assigns them. No order of assignment is required,
''' and a fresh instance reads 0 in every numeric property and Nothing in every String property
''' until set.
''' </summary>
Public Class clsSalSlip
    ''' <summary>
    ''' Integer field behind the no property; it starts at 0, and any value, including negatives or
    ''' a number already used by another instance, is stored as given.
    ''' </summary>
    Private m_no As Integer
    ''' <summary>
    ''' These String fields start as Nothing, not as an empty string, so a caller that reads a
    ''' property never assigned and then calls a method such as Trim or Length on it will get a
    ''' NullReferenceException.
    ''' </summary>
    Private m_payroll_id, m_company_name, m_employee_id, m_employee_name, m_employee_personalid, m_office_name, m_directorat_name, m_division_name As String
    Private m_grade_name, m_position_name, m_unit_name, m_department_name, m_location_name, m_location_unit_name, m_section_name, m_rekening_no As String
    ''' <summary>
    ''' The entry and out values are held as plain Strings, so nothing here parses or checks them;
    ''' their format, and whether a blank means none, are set by whoever fills and reads the object.
    ''' </summary>
    Private m_bank_name, m_employee_entrydate, m_employee_outdate As String
    ''' <summary>
    ''' Decimal keeps base-10 digits exactly, so an amount like 1500000.50 reads back as 1500000.50
    ''' with no binary rounding drift. Because unassigned Decimals read as 0, an amount that was
    ''' never set cannot be told apart from an explicit zero.
    ''' </summary>
    Private m_Basic, m_T_Transport, m_T_Makan, m_T_Jabatan, m_T_Kesehatan, m_T_Kasir, m_T_Lain, m_T_Makan_lembur As Decimal
    Private m_T_Transport_Daily, m_T_Makan_Daily, m_T_Implant_Daily, m_T_Lain_daily, m_overtime, m_Potongan_Jam_Kerja As Decimal
    Private m_Pot_Tunj_Kehadiran, m_Potongan_Transport_Harian, m_Potongan_Makan_Harian, m_Potongan_Implant, m_Potongan_Lain As Decimal
    ''' <summary>
    ''' Decimals declared here get no range check in their setters, so negative values are accepted
    ''' and kept exactly as passed.
    ''' </summary>
    Private m_Angsuran_Pinjaman, m_Angsuran_karyawan, m_PTKP_BPJS As Decimal
    Private m_component_name As String
    Private m_component_amount As Decimal
    ''' <summary>
    ''' Plain pass-through over m_no; reading before any assignment returns 0.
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
    ''' Returns Nothing until assigned; the setter stores whatever reference it receives, including
    ''' Nothing or an empty string.
    ''' </summary>
    Public Property location_name() As String
        Get
            Return m_location_name
        End Get
        Set(ByVal Value As String)
            m_location_name = Value
        End Set
    End Property

    Public Property section_name() As String
        Get
            Return m_section_name
        End Get
        Set(ByVal Value As String)
            m_section_name = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a String, so an identifier with leading zeros or letters is kept exactly as
    ''' passed, without numeric conversion.
    ''' </summary>
    Public Property payroll_id() As String
        Get
            Return m_payroll_id
        End Get
        Set(ByVal Value As String)
            m_payroll_id = Value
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

    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal Value As String)
            m_employee_personalid = Value
        End Set
    End Property

    Public Property directorat_name() As String
        Get
            Return m_directorat_name
        End Get
        Set(ByVal Value As String)
            m_directorat_name = Value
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

    Public Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal Value As String)
            m_position_name = Value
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

    Public Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal Value As String)
            m_unit_name = Value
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

    ''' <summary>
    ''' Kept as a String rather than a number, so a value such as "0012345" keeps its two leading
    ''' zeros, which an Integer or Decimal field would drop.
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
    ''' The setter accepts any text; a value that is not a valid date is stored without error, and
    ''' no comparison with employee_outdate is made.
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
    ''' Independent of employee_entrydate; nothing checks that the two values are in order or that
    ''' either is present.
    ''' </summary>
    Public Property employee_outdate() As String
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal Value As String)
            m_employee_outdate = Value
        End Set
    End Property

    ''' <summary>
    ''' Basic and the Decimal properties after it each store their value directly; nothing sums them
    ''' into Salary_Bruto or any other total.
    ''' </summary>
    Public Property Basic() As Decimal
        Get
            Return m_Basic
        End Get
        Set(ByVal Value As Decimal)
            m_Basic = Value
        End Set
    End Property

    Public Property T_Transport() As Decimal
        Get
            Return m_T_Transport
        End Get
        Set(ByVal Value As Decimal)
            m_T_Transport = Value
        End Set
    End Property

    Public Property T_Makan() As Decimal
        Get
            Return m_T_Makan
        End Get
        Set(ByVal Value As Decimal)
            m_T_Makan = Value
        End Set
    End Property

    Public Property T_Jabatan() As Decimal
        Get
            Return m_T_Jabatan
        End Get
        Set(ByVal Value As Decimal)
            m_T_Jabatan = Value
        End Set
    End Property

    Public Property T_Kesehatan() As Decimal
        Get
            Return m_T_Kesehatan
        End Get
        Set(ByVal Value As Decimal)
            m_T_Kesehatan = Value
        End Set
    End Property

    Public Property T_Kasir() As Decimal
        Get
            Return m_T_Kasir
        End Get
        Set(ByVal Value As Decimal)
            m_T_Kasir = Value
        End Set
    End Property

    Public Property T_Lain() As Decimal
        Get
            Return m_T_Lain
        End Get
        Set(ByVal Value As Decimal)
            m_T_Lain = Value
        End Set
    End Property

    Public Property T_Makan_lembur() As Decimal
        Get
            Return m_T_Makan_lembur
        End Get
        Set(ByVal Value As Decimal)
            m_T_Makan_lembur = Value
        End Set
    End Property

    ''' <summary>
    ''' The Daily properties are separate fields from T_Transport, T_Makan and T_Lain; assigning one
    ''' does not change its similarly named counterpart.
    ''' </summary>
    Public Property T_Transport_Daily() As Decimal
        Get
            Return m_T_Transport_Daily
        End Get
        Set(ByVal Value As Decimal)
            m_T_Transport_Daily = Value
        End Set
    End Property

    Public Property T_Makan_Daily() As Decimal
        Get
            Return m_T_Makan_Daily
        End Get
        Set(ByVal Value As Decimal)
            m_T_Makan_Daily = Value
        End Set
    End Property

    Public Property T_Implant_Daily() As Decimal
        Get
            Return m_T_Implant_Daily
        End Get
        Set(ByVal Value As Decimal)
            m_T_Implant_Daily = Value
        End Set
    End Property

    Public Property T_Lain_daily() As Decimal
        Get
            Return m_T_Lain_daily
        End Get
        Set(ByVal Value As Decimal)
            m_T_Lain_daily = Value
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
    ''' Accepts any Decimal; the sign convention for this and the other Potongan amounts is not
    ''' enforced here, so a caller may store them as positive or negative.
    ''' </summary>
    Public Property Potongan_Jam_Kerja() As Decimal
        Get
            Return m_Potongan_Jam_Kerja
        End Get
        Set(ByVal Value As Decimal)
            m_Potongan_Jam_Kerja = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored apart from PTKP_Keluarga, PTKP_ASTEK, PTKP_PENSIUN and TOAL_PTKP; none of these
    ''' properties reads or updates another.
    ''' </summary>
    Public Property PTKP_BPJS() As Decimal
        Get
            Return m_PTKP_BPJS
        End Get
        Set(ByVal Value As Decimal)
            m_PTKP_BPJS = Value
        End Set
    End Property

    ''' <summary>
    ''' Field declared next to its property rather than with the grouped fields above; the behaviour
    ''' is the same plain storage.
    ''' </summary>
    Private m_PKP As Decimal
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so a caller writing obj.PKP reaches this pkp
    ''' property; a second property differing only by case could not be added to this class.
    ''' </summary>
    Public Property pkp() As Decimal
        Get
            Return m_PKP
        End Get
        Set(ByVal Value As Decimal)
            m_PKP = Value
        End Set
    End Property

    Public Property Pot_Tunj_Kehadiran() As Decimal
        Get
            Return m_Pot_Tunj_Kehadiran
        End Get
        Set(ByVal Value As Decimal)
            m_Pot_Tunj_Kehadiran = Value
        End Set
    End Property

    Public Property Potongan_Transport_Harian() As Decimal
        Get
            Return m_Potongan_Transport_Harian
        End Get
        Set(ByVal Value As Decimal)
            m_Potongan_Transport_Harian = Value
        End Set
    End Property

    Public Property Potongan_Makan_Harian() As Decimal
        Get
            Return m_Potongan_Makan_Harian
        End Get
        Set(ByVal Value As Decimal)
            m_Potongan_Makan_Harian = Value
        End Set
    End Property

    Public Property Potongan_Implant() As Decimal
        Get
            Return m_Potongan_Implant
        End Get
        Set(ByVal Value As Decimal)
            m_Potongan_Implant = Value
        End Set
    End Property

    Public Property Potongan_Lain() As Decimal
        Get
            Return m_Potongan_Lain
        End Get
        Set(ByVal Value As Decimal)
            m_Potongan_Lain = Value
        End Set
    End Property

    ''' <summary>
    ''' Angsuran_Pinjaman and Angsuran_karyawan are two separate fields; setting one leaves the
    ''' other at its previous value.
    ''' </summary>
    Public Property Angsuran_Pinjaman() As Decimal
        Get
            Return m_Angsuran_Pinjaman
        End Get
        Set(ByVal Value As Decimal)
            m_Angsuran_Pinjaman = Value
        End Set
    End Property

    Public Property Angsuran_karyawan() As Decimal
        Get
            Return m_Angsuran_karyawan
        End Get
        Set(ByVal Value As Decimal)
            m_Angsuran_karyawan = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the mName field style instead of m_Name, but behaves like the other fields: default 0,
    ''' stored unchanged.
    ''' </summary>
    Private mInsentif As Decimal
    Public Property Insentif() As Decimal
        Get
            Return mInsentif
        End Get
        Set(ByVal Value As Decimal)
            mInsentif = Value
        End Set
    End Property

    Private mLain_Lain As Decimal
    Public Property Lain_Lain() As Decimal
        Get
            Return mLain_Lain
        End Get
        Set(ByVal Value As Decimal)
            mLain_Lain = Value
        End Set
    End Property

    ''' <summary>
    ''' Loan and Pot_Loan below are distinct stores; assigning Loan does not fill Pot_Loan.
    ''' </summary>
    Private mLoan As Decimal
    Public Property Loan() As Decimal
        Get
            Return mLoan
        End Get
        Set(ByVal Value As Decimal)
            mLoan = Value
        End Set
    End Property

    Private mPot_Makan As Decimal
    Public Property Pot_Makan() As Decimal
        Get
            Return mPot_Makan
        End Get
        Set(ByVal Value As Decimal)
            mPot_Makan = Value
        End Set
    End Property

    Private mPot_Langsung As Decimal
    Public Property Pot_Langsung() As Decimal
        Get
            Return mPot_Langsung
        End Get
        Set(ByVal Value As Decimal)
            mPot_Langsung = Value
        End Set
    End Property

    Private mPot_Lain_Lain As Decimal
    Public Property Pot_Lain_Lain() As Decimal
        Get
            Return mPot_Lain_Lain
        End Get
        Set(ByVal Value As Decimal)
            mPot_Lain_Lain = Value
        End Set
    End Property

    Private mPot_Undercollect As Decimal
    Public Property Pot_Undercollect() As Decimal
        Get
            Return mPot_Undercollect
        End Get
        Set(ByVal Value As Decimal)
            mPot_Undercollect = Value
        End Set
    End Property

    Private mPot_Loan As Decimal
    Public Property Pot_Loan() As Decimal
        Get
            Return mPot_Loan
        End Get
        Set(ByVal Value As Decimal)
            mPot_Loan = Value
        End Set
    End Property

    ''' <summary>
    ''' JKK, JKM and JHT are kept as separate figures, and no property here adds them or compares
    ''' them with BPJS_Perusahaan or BPJS_Karyawan.
    ''' </summary>
    Private m_JKK As Decimal
    Public Property JKK() As Decimal
        Get
            Return m_JKK
        End Get
        Set(ByVal Value As Decimal)
            m_JKK = Value
        End Set
    End Property

    Private m_JKM As Decimal
    Public Property JKM() As Decimal
        Get
            Return m_JKM
        End Get
        Set(ByVal Value As Decimal)
            m_JKM = Value
        End Set
    End Property

    Private m_JHT As Decimal
    Public Property JHT() As Decimal
        Get
            Return m_JHT
        End Get
        Set(ByVal Value As Decimal)
            m_JHT = Value
        End Set
    End Property

    ''' <summary>
    ''' BPJS_Perusahaan and BPJS_Karyawan are independent; neither is derived from Basic or from any
    ''' other amount in the class.
    ''' </summary>
    Private m_BPJS_Perusahaan As Decimal
    Public Property BPJS_Perusahaan() As Decimal
        Get
            Return m_BPJS_Perusahaan
        End Get
        Set(ByVal Value As Decimal)
            m_BPJS_Perusahaan = Value
        End Set
    End Property

    Private m_BPJS_Karyawan As Decimal
    Public Property BPJS_Karyawan() As Decimal
        Get
            Return m_BPJS_Karyawan
        End Get
        Set(ByVal Value As Decimal)
            m_BPJS_Karyawan = Value
        End Set
    End Property

    ''' <summary>
    ''' DPLK_Perusahaan and DPLK_Karyawan are likewise plain values with no link to each other.
    ''' </summary>
    Private m_DPLK_Perusahaan As Decimal
    Public Property DPLK_Perusahaan() As Decimal
        Get
            Return m_DPLK_Perusahaan
        End Get
        Set(ByVal Value As Decimal)
            m_DPLK_Perusahaan = Value
        End Set
    End Property

    Private m_DPLK_Karyawan As Decimal
    Public Property DPLK_Karyawan() As Decimal
        Get
            Return m_DPLK_Karyawan
        End Get
        Set(ByVal Value As Decimal)
            m_DPLK_Karyawan = Value
        End Set
    End Property

    Private m_PTKP_Keluarga As Decimal
    Public Property PTKP_Keluarga() As Decimal
        Get
            Return m_PTKP_Keluarga
        End Get
        Set(ByVal Value As Decimal)
            m_PTKP_Keluarga = Value
        End Set
    End Property

    Private m_PTKP_ASTEK As Decimal
    Public Property PTKP_ASTEK() As Decimal
        Get
            Return m_PTKP_ASTEK
        End Get
        Set(ByVal Value As Decimal)
            m_PTKP_ASTEK = Value
        End Set
    End Property

    ''' <summary>
    ''' Not computed from Basic and the allowance properties; if a caller sets only the parts,
    ''' Salary_Bruto still reads 0.
    ''' </summary>
    Private m_Salary_Bruto As Decimal
    Public Property Salary_Bruto() As Decimal
        Get
            Return m_Salary_Bruto
        End Get
        Set(ByVal Value As Decimal)
            m_Salary_Bruto = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given and not applied to Salary_Bruto; the class does no subtraction between these
    ''' two properties.
    ''' </summary>
    Private m_Biaya_Jabatan As Decimal
    Public Property Biaya_Jabatan() As Decimal
        Get
            Return m_Biaya_Jabatan
        End Get
        Set(ByVal Value As Decimal)
            m_Biaya_Jabatan = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds only what was assigned. For example, after setting Salary_Bruto to 10000000 and
    ''' Biaya_Jabatan to 500000 without assigning this property, Salary_Netto still reads 0.
    ''' </summary>
    Private m_Salary_Netto As Decimal
    Public Property Salary_Netto() As Decimal
        Get
            Return m_Salary_Netto
        End Get
        Set(ByVal Value As Decimal)
            m_Salary_Netto = Value
        End Set
    End Property

    ''' <summary>
    ''' Independent of Salary_Netto; no annualising multiplication happens here, so both must be
    ''' assigned by the caller.
    ''' </summary>
    Private m_Netto_Year As Decimal
    Public Property Netto_Year() As Decimal
        Get
            Return m_Netto_Year
        End Get
        Set(ByVal Value As Decimal)
            m_Netto_Year = Value
        End Set
    End Property

    Private m_PTKP_PENSIUN As Decimal
    Public Property PTKP_PENSIUN() As Decimal
        Get
            Return m_PTKP_PENSIUN
        End Get
        Set(ByVal Value As Decimal)
            m_PTKP_PENSIUN = Value
        End Set
    End Property

    ''' <summary>
    ''' Not derived from the individual PTKP properties, so it can disagree with their sum. The
    ''' spelling TOAL is part of the public name, and renaming it breaks any caller that refers to
    ''' it.
    ''' </summary>
    Private m_TOAL_PTKP As Decimal
    Public Property TOAL_PTKP() As Decimal
        Get
            Return m_TOAL_PTKP
        End Get
        Set(ByVal Value As Decimal)
            m_TOAL_PTKP = Value
        End Set
    End Property

    ''' <summary>
    ''' Pajak_Tahunan and Pajak below are stored separately; nothing divides the yearly figure to
    ''' produce Pajak or checks that they agree.
    ''' </summary>
    Private m_Pajak_Tahunan As Decimal
    Public Property Pajak_Tahunan() As Decimal
        Get
            Return m_Pajak_Tahunan
        End Get
        Set(ByVal Value As Decimal)
            m_Pajak_Tahunan = Value
        End Set
    End Property

    Private m_Pajak As Decimal
    Public Property Pajak() As Decimal
        Get
            Return m_Pajak
        End Get
        Set(ByVal Value As Decimal)
            m_Pajak = Value
        End Set
    End Property

    Private miuran_koperasi As Decimal
    Public Property iuran_koperasi() As Decimal
        Get
            Return miuran_koperasi
        End Get
        Set(ByVal Value As Decimal)
            miuran_koperasi = Value
        End Set
    End Property

    ''' <summary>
    ''' A separate store from the JHT property above; Visual Basic case-insensitivity does not merge
    ''' them because the names differ by more than case.
    ''' </summary>
    Private mjht_karyawan As Decimal
    Public Property jht_karyawan() As Decimal
        Get
            Return mjht_karyawan
        End Get
        Set(ByVal Value As Decimal)
            mjht_karyawan = Value
        End Set
    End Property

    ''' <summary>
    ''' Period value held as a String with no range check, so a month outside 1 to 12 or any other
    ''' text is stored as passed.
    ''' </summary>
    Private m_bulan As String
    Public Property bulan() As String
        Get
            Return m_bulan
        End Get
        Set(ByVal Value As String)
            m_bulan = Value
        End Set
    End Property

    ''' <summary>
    ''' The year is also a String; no conversion happens, so "2O24"-style typos or blanks are kept
    ''' unchanged.
    ''' </summary>
    Private m_tahun As String
    Public Property tahun() As String
        Get
            Return m_tahun
        End Get
        Set(ByVal Value As String)
            m_tahun = Value
        End Set
    End Property

    ''' <summary>
    ''' Free text stored independently of every amount; changing an amount does not regenerate or
    ''' clear it.
    ''' </summary>
    Private m_terbilang As String
    Public Property terbilang() As String
        Get
            Return m_terbilang
        End Get
        Set(ByVal Value As String)
            m_terbilang = Value
        End Set
    End Property

End Class
