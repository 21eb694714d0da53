Namespace Datasource
''' <summary>
''' One staffing-plan row per unit, with the division and department it sits under. The report binds
''' to these public properties by name, so renaming a property or this class breaks the fields that
''' refer to it.
''' </summary>
Public Class clsMpp
    Private m_mpp_id As String
    Private m_division_id As String
    Private m_department_id As String
    Private m_unit_id As String
    Private m_unit_name As String
    Private m_department_name As String
    Private m_division_name As String
    ''' <summary>
    ''' Headcounts are Decimal, not Integer, so fractional planned or actual figures pass through
    ''' unrounded.
    ''' </summary>
    Private m_mpp_now As Decimal
    Private m_mpp_real As Decimal
    ''' <summary>
    ''' kekurangan and kelebihan are stored as given. Nothing in this class derives them from
    ''' mpp_now and mpp_real, so whoever fills the row must keep the three figures consistent.
    ''' </summary>
    Private m_kekurangan As Decimal
    Private m_kelebihan As Decimal
    ''' <summary>
    ''' This class never assigns the row number. A row the filler skips reads 0.
    ''' </summary>
    Private m_no As Integer
    ''' <summary>
    ''' Month and year are text, so any comparison or ordering on them is textual unless the caller
    ''' converts them first.
    ''' </summary>
    Private m_bulan As String
    Private m_tahun As String


    ''' <summary>
    ''' Set by the code that builds the list. Unset rows all show 0, so numbering depends entirely
    ''' on the filler.
    ''' </summary>
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            ' The setter stores any Integer it is given, including 0, negative values and repeats,
            ' so two rows can carry the same number and nothing here raises an error or renumbers
            ' them.
            m_no = Value
        End Set
    End Property
    ''' <summary>
    ''' division_id and department_id are stored independently. Nothing checks that the department
    ''' belongs to the stated division, so a row can pair ids from different branches and any
    ''' grouping shows that pairing as given.
    ''' </summary>
    Public Property division_id() As String
        Get
            Return m_division_id
        End Get
        Set(ByVal Value As String)
            m_division_id = Value
        End Set
    End Property
    ''' <summary>
    ''' A name is not looked up from its id. Setting division_id leaves division_name untouched, so
    ''' the code filling the row must assign both to keep a label matching its key.
    ''' </summary>
    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal Value As String)
            m_division_name = Value
        End Set
    End Property
    ''' <summary>
    ''' Ids are kept exactly as assigned, with no trimming or case folding, so "D01" and "d01 "
    ''' count as different keys to any grouping or comparison done on them.
    ''' </summary>
    Public Property department_id() As String
        Get
            Return m_department_id
        End Get
        Set(ByVal Value As String)
            m_department_id = Value
        End Set
    End Property
    ''' <summary>
    ''' An unassigned name returns Nothing. VB's &amp; operator treats Nothing as an empty string,
    ''' but calling a String method such as Trim on the result throws NullReferenceException.
    ''' </summary>
    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal Value As String)
            m_department_name = Value
        End Set
    End Property

    ''' <summary>
    ''' The key is unit_id here and in clsRekapHOComplete, but unit in clsRekapComplete. A report
    ''' field written for one class does not bind to the other.
    ''' </summary>
    Public Property unit_id() As String
        Get
            ' clsRekapComplete also declares unit_id, next to its separate unit property. A
            ' binding to unit_id resolves on both recap classes, and on clsRekapComplete the two
            ' properties hold whatever each setter was given, independently of each other.
            Return m_unit_id
        End Get
        Set(ByVal Value As String)
            m_unit_id = Value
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


    ''' <summary>
    ''' A row built without these two values reads 0 for both, so a report cannot tell such a row
    ''' from a unit whose planned and actual headcounts really are zero.
    ''' </summary>
    Public Property mpp_now() As Decimal
        Get
            Return m_mpp_now
        End Get
        Set(ByVal Value As Decimal)
            m_mpp_now = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored value unchanged. Any comparison between planned and actual
    ''' figures happens outside this class, on whatever values were assigned.
    ''' </summary>
    Public Property mpp_real() As Decimal
        Get
            Return m_mpp_real
        End Get
        Set(ByVal Value As Decimal)
            m_mpp_real = Value
        End Set
    End Property
    ''' <summary>
    ''' Decimal addition is exact in base ten, so summing this column over rows such as 0.5, 1.5 and
    ''' 2 gives exactly 4, with none of the drift that Double addition can show.
    ''' </summary>
    Public Property kekurangan() As Decimal
        Get
            Return m_kekurangan
        End Get
        Set(ByVal Value As Decimal)
            m_kekurangan = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts negative values as readily as positive ones. Nothing here stops
    ''' kekurangan and kelebihan from both being non-zero on one row.
    ''' </summary>
    Public Property kelebihan() As Decimal
        Get
            Return m_kelebihan
        End Get
        Set(ByVal Value As Decimal)
            m_kelebihan = Value
        End Set
    End Property

    ''' <summary>
    ''' Under a text comparison "10" sorts before "2" and "12" before "9", because comparison stops
    ''' at the first character that differs. Storing months with a leading zero, such as "02", keeps
    ''' text order the same as numeric order for one- and two-digit months.
    ''' </summary>
    Public Property bulan() As String
        Get
            Return m_bulan
        End Get
        Set(ByVal Value As String)
            m_bulan = Value
        End Set
    End Property
    ''' <summary>
    ''' Years compare correctly as text only while every value has the same number of digits and no
    ''' surrounding spaces. A value stored with a trailing space is a different string from one
    ''' without it.
    ''' </summary>
    Public Property tahun() As String
        Get
            Return m_tahun
        End Get
        Set(ByVal Value As String)
            m_tahun = Value
        End Set
    End Property


End Class
''' <summary>
''' One health-insurance contribution row per employee and payroll. The period is carried in bulan
''' and tahun rather than in a date.
''' </summary>
Public Class clsBPJS
    ''' <summary>
    ''' The row number is stored only, as in clsMpp, and nothing here keeps it in step with the
    ''' order of rows in the list.
    ''' </summary>
    Private m_no As Integer
    ''' <summary>
    ''' Nothing ties one payroll_id to one employee_id. The same employee can appear under several
    ''' payroll ids, and each appearance is a separate row in the list.
    ''' </summary>
    Private m_payroll_id As String
    Private m_employee_id As String
    Private m_employee_name As String
    ''' <summary>
    ''' The personal id is held as text, so leading zeros and any separators in it are kept exactly
    ''' as supplied.
    ''' </summary>
    Private m_employee_personalid As String
    ''' <summary>
    ''' This class has names but no division, department or unit ids. Grouping on it can only be by
    ''' name, so two divisions that share a name fall into one group.
    ''' </summary>
    Private m_division_name As String
    Private m_position_name As String
    Private m_unit_name As String
    Private m_department_name As String
    ''' <summary>
    ''' Entry and exit dates are plain strings. Any formatting is whatever the filler supplied, and
    ''' sorting on them is textual, not chronological.
    ''' </summary>
    Private m_employee_entrydate As String
    ''' <summary>
    ''' Unlike the recap classes, an empty exit date here is just an empty or Nothing string, not a
    ''' null Date.
    ''' </summary>
    Private m_employee_outdate As String

    ''' <summary>
    ''' The five amounts are independent stored values. bpjs_total is not computed from bpjs_prsh
    ''' and bpjs_kryw, so a mismatch shows as-is in the report.
    ''' </summary>
    Private m_bpjs_gapok As Decimal
    ''' <summary>
    ''' Unset Decimal amounts read 0, so a missing figure cannot be told apart from a real zero.
    ''' </summary>
    Private m_bpjs_Calculate As Decimal
    ''' <summary>
    ''' Worked case: if bpjs_prsh is set to 400000 and bpjs_kryw to 100000 but bpjs_total is never
    ''' assigned, bpjs_total reads 0 while its two parts add up to 500000, and the report prints
    ''' both figures unchanged.
    ''' </summary>
    Private m_bpjs_prsh As Decimal
    Private m_bpjs_kryw As Decimal
    Private m_bpjs_total As Decimal
    ''' <summary>
    ''' Kept as text and passed through unchanged; this class validates nothing about it.
    ''' </summary>
    Private m_kelas_rawat As String
    ''' <summary>
    ''' Month and year are text here too. Filtering a list of these rows by period compares strings,
    ''' so "1" and "01" do not match each other.
    ''' </summary>
    Private m_bulan As String
    Private m_tahun As String

    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            m_no = Value
        End Set
    End Property
    Public Property payroll_id() As String
        Get
            Return m_payroll_id
        End Get
        Set(ByVal Value As String)
            m_payroll_id = Value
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
    ''' The getter hands back the string as supplied. Reading it as a date requires parsing it
    ''' first, and text that the parse cannot read fails at that point rather than when it is stored
    ''' here.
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
    ''' A still-employed person can show up either as Nothing or as "" here, so a test for "no exit
    ''' date" has to handle both, for example with String.IsNullOrEmpty.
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
    ''' No relation between bpjs_gapok and bpjs_Calculate is enforced here. Each getter returns only
    ''' what its own setter last stored.
    ''' </summary>
    Public Property bpjs_gapok() As Decimal
        Get
            Return m_bpjs_gapok
        End Get
        Set(ByVal Value As Decimal)
            m_bpjs_gapok = Value
        End Set
    End Property
    ''' <summary>
    ''' The capital C belongs to the declared name. VB code can reach the property in any casing,
    ''' but a report field that matches by exact name has to use bpjs_Calculate.
    ''' </summary>
    Public Property bpjs_Calculate() As Decimal
        Get
            Return m_bpjs_Calculate
        End Get
        Set(ByVal Value As Decimal)
            m_bpjs_Calculate = Value
        End Set
    End Property
    Public Property bpjs_prsh() As Decimal
        Get
            Return m_bpjs_prsh
        End Get
        Set(ByVal Value As Decimal)
            m_bpjs_prsh = Value
        End Set
    End Property
    Public Property bpjs_kryw() As Decimal
        Get
            Return m_bpjs_kryw
        End Get
        Set(ByVal Value As Decimal)
            m_bpjs_kryw = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter never derives the total from the two contribution parts. Changing bpjs_prsh after
    ''' bpjs_total has been set leaves the total at its old value.
    ''' </summary>
    Public Property bpjs_total() As Decimal
        Get
            Return m_bpjs_total
        End Get
        Set(ByVal Value As Decimal)
            m_bpjs_total = Value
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
    ''' <summary>
    ''' kelas_rawat is declared after bulan and tahun. Declaration order has no effect on binding by
    ''' property name, so a report can place it anywhere.
    ''' </summary>
    Public Property kelas_rawat() As String
        Get
            Return m_kelas_rawat
        End Get
        Set(ByVal Value As String)
            m_kelas_rawat = Value
        End Set
    End Property
End Class

''' <summary>
''' One social-security contribution row per employee and payroll. It has the same identifying
''' fields as clsBPJS, so both reports can share grouping on division, department and unit names.
''' </summary>
Public Class clsSalJms
    ''' <summary>
    ''' As in the other classes, the row number is plain stored data with a default of 0.
    ''' </summary>
    Private m_no As Integer
    Private m_payroll_id As String
    ''' <summary>
    ''' Several rows may share an employee_id, for example one for each payroll_id, and nothing here
    ''' merges or rejects them.
    ''' </summary>
    Private m_employee_id As String
    Private m_employee_name As String
    Private m_employee_personalid As String
    ''' <summary>
    ''' Only names are carried for division, department and unit, so grouping by these columns
    ''' merges any two units that share the same name.
    ''' </summary>
    Private m_division_name As String
    Private m_position_name As String
    Private m_unit_name As String
    Private m_department_name As String
    ''' <summary>
    ''' Dates are strings here as well, with the same textual-sort behaviour as in clsBPJS.
    ''' </summary>
    Private m_employee_entrydate As String
    Private m_employee_outdate As String

    ''' <summary>
    ''' Each premium is stored separately. jamsostek is not derived from jkk, jkm or the premi_
    ''' fields, so totals in the report are only as consistent as the values supplied.
    ''' </summary>
    Private m_Gaji_Pokok As Decimal
    ''' <summary>
    ''' Worked case: with jkk at 20000 and jkm at 15000, jamsostek still reads 0 unless it was
    ''' assigned. The report shows all three values exactly as stored.
    ''' </summary>
    Private m_jamsostek As Decimal
    Private m_premi_tl As Decimal
    Private m_jkk As Decimal
    Private m_premi_rapel As Decimal
    Private m_premi_pa As Decimal
    Private m_jkm As Decimal
    Private m_premi_asr As Decimal
    ''' <summary>
    ''' The period is text, matching clsBPJS, so rows from the two classes line up by period only
    ''' when their bulan and tahun strings are identical.
    ''' </summary>
    Private m_bulan As String
    Private m_tahun As String
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            ' The setter performs no range check on the value it is given.
            m_no = Value
        End Set
    End Property
    Public Property payroll_id() As String
        Get
            Return m_payroll_id
        End Get
        Set(ByVal Value As String)
            m_payroll_id = Value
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

    ''' <summary>
    ''' The property name's casing differs from the field's. VB treats them as the same identifier,
    ''' but report fields see the property name exactly as declared.
    ''' </summary>
    Public Property Gaji_pokok() As Decimal
        Get
            ' The getter returns m_Gaji_Pokok, which VB treats as the same identifier as any other
            ' casing of that name, so the field and the property cannot drift apart.
            Return m_Gaji_Pokok
        End Get
        Set(ByVal Value As Decimal)
            m_Gaji_Pokok = Value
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
    ''' <summary>
    ''' premi_tl, premi_rapel, premi_pa and premi_asr are four separate Decimals. A premium left
    ''' unset reads 0 and still adds into any sum taken over the columns.
    ''' </summary>
    Public Property premi_tl() As Decimal
        Get
            Return m_premi_tl
        End Get
        Set(ByVal Value As Decimal)
            m_premi_tl = Value
        End Set
    End Property

    ''' <summary>
    ''' jkk is stored apart from jamsostek, so changing it does not change the jamsostek value on
    ''' the same row.
    ''' </summary>
    Public Property jkk() As Decimal
        Get
            Return m_jkk
        End Get
        Set(ByVal Value As Decimal)
            m_jkk = Value
        End Set
    End Property
    Public Property premi_rapel() As Decimal
        Get
            Return m_premi_rapel
        End Get
        Set(ByVal Value As Decimal)
            m_premi_rapel = Value
        End Set
    End Property
    Public Property premi_pa() As Decimal
        Get
            Return m_premi_pa
        End Get
        Set(ByVal Value As Decimal)
            m_premi_pa = Value
        End Set
    End Property
    Public Property jkm() As Decimal
        Get
            Return m_jkm
        End Get
        Set(ByVal Value As Decimal)
            m_jkm = Value
        End Set
    End Property
    ''' <summary>
    ''' Like the other premiums, premi_asr accepts negative values, so any correction entered as a
    ''' negative amount passes through unchanged.
    ''' </summary>
    Public Property premi_asr() As Decimal
        Get
            Return m_premi_asr
        End Get
        Set(ByVal Value As Decimal)
            m_premi_asr = Value
        End Set
    End Property
    ''' <summary>
    ''' Period text is kept exactly as supplied, including any surrounding whitespace.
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
End Class
''' <summary>
''' One overtime row per employee. It has no payroll_id or employee_id, so rows are identified only
''' by employee_personalid and nik.
''' </summary>
Public Class clsSallembur
    ''' <summary>
    ''' Neither the personal id nor nik has to be unique. Two rows with the same nik are both kept
    ''' and both shown.
    ''' </summary>
    Private m_employee_personalid As String
    Private m_nik As String
    ''' <summary>
    ''' The five hour columns and jmljamlembur are separate stored values. Nothing here sums them,
    ''' so the total must be computed before the row is built.
    ''' </summary>
    Private m_hkx1 As Decimal
    ''' <summary>
    ''' Worked case: with hkx1 = 2, hkx2 = 1.5 and hlx2 = 3, the hour columns add up to 6.5, yet
    ''' jmljamlembur reads 0 until it is assigned, and the report shows both figures as stored.
    ''' </summary>
    Private m_hkx2 As Decimal
    Private m_hlx2 As Decimal
    Private m_hlx3 As Decimal
    Private m_hlx4 As Decimal
    Private m_jmljamlembur As Decimal
    ''' <summary>
    ''' Overtime pay and the meal allowance are stored, not calculated from the hours above.
    ''' </summary>
    Private m_rplembur As Decimal
    ''' <summary>
    ''' jamuml is another independent Decimal, 0 when unset, like the other amounts.
    ''' </summary>
    Private m_jamuml As Decimal
    ''' <summary>
    ''' uangmknlembur is independent of rplembur. Neither is added into the other here.
    ''' </summary>
    Private m_uangmknlembur As Decimal
    Private m_employee_name As String
    Private m_position_name As String
    Private m_department_name As String
    Private m_unit_name As String
    ''' <summary>
    ''' Free text passed straight through to the report.
    ''' </summary>
    Private m_keterangan As String
    ''' <summary>
    ''' The row number is declared after the other fields. Declaration order has no effect on what
    ''' the report can bind.
    ''' </summary>
    Private m_no As Integer
    Private m_bulan As String
    Private m_tahun As String
    

    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            ' The setter keeps any Integer, so numbering gaps or repeats come only from the code
            ' that assigns it.
            m_no = Value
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
    Public Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal Value As String)
            m_position_name = Value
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
    ''' <summary>
    ''' The getter does not add up hkx1, hkx2, hlx2, hlx3 or hlx4. It returns only the value stored
    ''' by its own setter.
    ''' </summary>
    Public Property jmljamlembur() As Decimal
        Get
            Return m_jmljamlembur
        End Get
        Set(ByVal Value As Decimal)
            m_jmljamlembur = Value
        End Set
    End Property
    ''' <summary>
    ''' Overtime pay is a Decimal, so amounts with fractional units keep their full precision
    ''' through this class.
    ''' </summary>
    Public Property rplembur() As Decimal
        Get
            Return m_rplembur
        End Get
        Set(ByVal Value As Decimal)
            m_rplembur = Value
        End Set
    End Property
    Public Property uangmknlembur() As Decimal
        Get
            Return m_uangmknlembur
        End Get
        Set(ByVal Value As Decimal)
            m_uangmknlembur = Value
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
    ''' nik is text, so a value such as "007" keeps its leading zeros, and ordering on nik is by
    ''' character, not by number.
    ''' </summary>
    Public Property nik() As String
        Get
            Return m_nik
        End Get
        Set(ByVal Value As String)
            m_nik = Value
        End Set
    End Property
    ''' <summary>
    ''' The hour columns accept fractional values such as 0.5, since they are Decimal and not
    ''' Integer.
    ''' </summary>
    Public Property hkx1() As Decimal
        Get
            Return m_hkx1
        End Get
        Set(ByVal Value As Decimal)
            m_hkx1 = Value
        End Set
    End Property
    Public Property hkx2() As Decimal
        Get
            Return m_hkx2
        End Get
        Set(ByVal Value As Decimal)
            m_hkx2 = Value
        End Set
    End Property
    Public Property hlx2() As Decimal
        Get
            Return m_hlx2
        End Get
        Set(ByVal Value As Decimal)
            m_hlx2 = Value
        End Set
    End Property
    Public Property hlx3() As Decimal
        Get
            Return m_hlx3
        End Get
        Set(ByVal Value As Decimal)
            m_hlx3 = Value
        End Set
    End Property
    Public Property hlx4() As Decimal
        Get
            Return m_hlx4
        End Get
        Set(ByVal Value As Decimal)
            m_hlx4 = Value
        End Set
    End Property
    ''' <summary>
    ''' jamuml is returned exactly as stored. It does not feed into jmljamlembur or any other field.
    ''' </summary>
    Public Property jamuml() As Decimal
        Get
            Return m_jamuml
        End Get
        Set(ByVal Value As Decimal)
            m_jamuml = Value
        End Set
    End Property
    ''' <summary>
    ''' Unset remarks read Nothing, not "". The report engine decides how Nothing is printed.
    ''' </summary>
    Public Property keterangan() As String
        Get
            Return m_keterangan
        End Get
        Set(ByVal Value As String)
            m_keterangan = Value
        End Set
    End Property
    ''' <summary>
    ''' Month is text, so a month number taken from a date has to be turned into the same string
    ''' form before rows can be compared with it.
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
End Class

''' <summary>
''' Full employee payroll recap row for head office. Each instance holds a single payroll component,
''' so an employee with several components needs several instances, each repeating the employee
''' fields.
''' </summary>
Public Class clsRekapHOComplete
    ''' <summary>
    ''' Each component instance holds its own copy of the employee fields. Editing employee_name on
    ''' one instance leaves the other instances for the same employee unchanged.
    ''' </summary>
    Private m_employee_id As String
    Private m_employee_name As String
    ''' <summary>
    ''' nik is stored as text next to employee_id, and nothing here checks that the two agree across
    ''' instances.
    ''' </summary>
    Private m_nik As String
    ''' <summary>
    ''' entrydate is a non-nullable Date. If it is never set, it reads as Date.MinValue rather than
    ''' empty, which prints as a real date.
    ''' </summary>
    Private m_entrydate As Date
    ''' <summary>
    ''' Exit date and birth date are Nullable(Of Date). They are Nothing when no value is set, so
    ''' report expressions must test HasValue before formatting them.
    ''' </summary>
    Private m_outdate As Nullable(Of Date)
    ''' <summary>
    ''' placeofbirth_id and placeofbirth_name are separate fields. Neither is filled in from the
    ''' other.
    ''' </summary>
    Private m_placeofbirth_id As String
    Private m_dateofbirth As Nullable(Of Date)
    ''' <summary>
    ''' gender, religion, maritalstatus, bloodtype and citizenship accept any string. No set of
    ''' allowed values is checked here.
    ''' </summary>
    Private m_gender As String
    Private m_religion As String
    Private m_maritalstatus As String
    Private m_bloodtype As String
    Private m_citizenship As String
    ''' <summary>
    ''' Height and weight read 0 when unknown, since Decimal has no empty state.
    ''' </summary>
    Private m_height As Decimal
    Private m_weight As Decimal
    ''' <summary>
    ''' Identity and contact numbers are kept as strings, so leading zeros and separators survive as
    ''' given.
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
    ''' The organisational ids and their matching names further down are independent pairs. The
    ''' filler has to set each id and each name.
    ''' </summary>
    Private m_company_id As String
    Private m_office_id As String
    Private m_division_id As String
    Private m_department_id As String
    Private m_unit_id As String
    Private m_employeetype_id As String
    Private m_employeetypedetail_id As String
    Private m_ptkp_id As String
    Private m_grade_id As String
    Private m_position_id As String
    Private m_race_id As String
    ''' <summary>
    ''' Carried as data only. This class does not exclude deleted employees, so any filtering
    ''' happens in the code that fills the list.
    ''' </summary>
    Private m_deleted As Boolean
    ''' <summary>
    ''' Defaults to False when the source leaves it unset.
    ''' </summary>
    Private m_jamsostekflag As Boolean
    ''' <summary>
    ''' costcenter is free text passed straight to the report.
    ''' </summary>
    Private m_costcenter As String

    Private m_company_name As String
    Private m_office_name As String
    Private m_division_name As String
    Private m_department_name As String
    Private m_unit_name As String
    Private m_grade_name As String
    Private m_position_name As String
    Private m_employeetype_name As String
    Private m_employeetypedetail_name As String
    Private m_ptkp_name As String
    Private m_placeofbirth_name As String
    Private m_race_name As String


    ''' <summary>
    ''' These five fields describe the one component this instance stands for. payroll_amount is
    ''' that component's amount alone, not an employee total.
    ''' </summary>
    Private m_no As Integer
    ''' <summary>
    ''' component_name and component_id are separate. Renaming a component changes only the rows
    ''' whose name the filler sets.
    ''' </summary>
    Private m_component_name As String
    Private m_payroll_id As String
    ''' <summary>
    ''' Worked case: one employee with components of 5000000, 750000 and 250000 becomes three
    ''' instances, and adding payroll_amount across them gives the employee's 6000000.
    ''' </summary>
    Private m_payroll_amount As Decimal
    Private m_component_id As String

    ''' <summary>
    ''' rowid, payroll_type and jumlah_employee exist only in the head-office recap. A report
    ''' written against clsRekapComplete cannot use them.
    ''' </summary>
    Private m_rowid As Integer
    ''' <summary>
    ''' payroll_type is a bare Integer with a default of 0. This class attaches no meaning to its
    ''' values.
    ''' </summary>
    Private m_payroll_type As Integer
    ''' <summary>
    ''' jumlah_employee is stored per row. Nothing here counts instances, so any count must be
    ''' computed by the filler and repeated on each row it applies to.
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
    ''' <summary>
    ''' Assigning Nothing to this property stores the default Date and not an empty value, because
    ''' VB turns Nothing into a value type's default.
    ''' </summary>
    Public Property entrydate() As Date
        Get
            Return m_entrydate
        End Get
        Set(ByVal Value As Date)
            m_entrydate = Value
        End Set
    End Property
    ''' <summary>
    ''' Reading .Value when HasValue is False throws InvalidOperationException. GetValueOrDefault
    ''' returns the default Date instead.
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
    ''' <summary>
    ''' A comparison with a Nothing Nullable(Of Date) gives Nothing and not False, and an If
    ''' statement treats that result as False and takes the Else branch.
    ''' </summary>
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
    ''' <summary>
    ''' Height and weight are returned exactly as stored, with no unit conversion or rounding.
    ''' </summary>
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
    ''' The identity number is kept as text, so its full length and any leading zeros survive
    ''' exactly.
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
    ''' The getter only reports the flag. Rows with deleted set to True still count in any total
    ''' taken over the list unless the filler drops them.
    ''' </summary>
    Public Property deleted() As Boolean
        Get
            Return m_deleted
        End Get
        Set(ByVal Value As Boolean)
            m_deleted = Value
        End Set
    End Property
    ''' <summary>
    ''' jamsostekflag is independent of jamsostek_no, so the flag can be True while the number is
    ''' empty, or False while a number is present.
    ''' </summary>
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
        Set(ByVal Value As String)
            m_payroll_id = Value
        End Set
    End Property
    ''' <summary>
    ''' Because each instance holds one component, summing this property over all instances for one
    ''' employee_id gives that employee's total across the listed components.
    ''' </summary>
    Public Property payroll_amount() As Decimal
        Get
            Return m_payroll_amount
        End Get
        Set(ByVal Value As Decimal)
            m_payroll_amount = Value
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

    ''' <summary>
    ''' rowid is stored apart from no. Nothing here keeps the two in step or makes either one
    ''' unique.
    ''' </summary>
    Public Property rowid() As Integer
        Get
            Return m_rowid
        End Get
        Set(ByVal Value As Integer)
            m_rowid = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored Integer. Any check on which values are allowed happens outside
    ''' this class.
    ''' </summary>
    Public Property payroll_type() As Integer
        Get
            Return m_payroll_type
        End Get
        Set(ByVal Value As Integer)
            m_payroll_type = Value
        End Set
    End Property

    ''' <summary>
    ''' Worked case: three employees with four components each give twelve instances. If each
    ''' carries jumlah_employee = 3, summing that column returns 36, not 3.
    ''' </summary>
    Public Property jumlah_employee() As Integer
        Get
            Return m_jumlah_employee
        End Get
        Set(ByVal Value As Integer)
            m_jumlah_employee = Value
        End Set
    End Property

End Class

''' <summary>
''' Branch counterpart of clsRekapHOComplete, again holding one component per instance. It differs
''' by exposing unit instead of unit_id, adding employee_rekeningno, and lacking rowid, payroll_type
''' and jumlah_employee.
''' </summary>
Public Class clsRekapComplete
    ''' <summary>
    ''' The employee fields repeat on every component instance, just as in the head-office class,
    ''' and each instance holds its own copy.
    ''' </summary>
    Private m_employee_id As String
    Private m_employee_name As String
    Private m_nik As String
    ''' <summary>
    ''' Same date rule as the head-office class: entrydate cannot be empty, while outdate and
    ''' dateofbirth may be Nothing.
    ''' </summary>
    Private m_entrydate As Date
    Private m_outdate As Nullable(Of Date)
    Private m_placeofbirth_id As String
    Private m_dateofbirth As Nullable(Of Date)
    Private m_gender As String
    Private m_religion As String
    Private m_maritalstatus As String
    Private m_bloodtype As String
    Private m_citizenship As String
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
    Private m_company_id As String
    Private m_office_id As String
    Private m_division_id As String
    Private m_department_id As String
    ''' <summary>
    ''' Named unit, without the _id suffix used elsewhere. Report fields for this class must use the
    ''' name unit.
    ''' </summary>
    Private m_unit As String
    ''' <summary>
    ''' unit_id is kept next to unit, and the two are separate fields. Setting one leaves the other
    ''' at whatever it held before.
    ''' </summary>
    Private m_unit_id As String
    Private m_employeetype_id As String
    Private m_employeetypedetail_id As String
    Private m_ptkp_id As String
    Private m_grade_id As String
    Private m_position_id As String
    Private m_race_id As String
    ''' <summary>
    ''' Not used as a filter here; deleted rows reach the report unless the filler drops them.
    ''' </summary>
    Private m_deleted As Boolean
    Private m_jamsostekflag As Boolean
    Private m_costcenter As String

    Private m_company_name As String
    Private m_office_name As String
    Private m_division_name As String
    Private m_department_name As String
    Private m_unit_name As String
    Private m_grade_name As String
    Private m_position_name As String
    Private m_employeetype_name As String
    Private m_employeetypedetail_name As String
    Private m_ptkp_name As String
    Private m_placeofbirth_name As String
    Private m_race_name As String


    ''' <summary>
    ''' The row number is stored only and defaults to 0 on any instance where it is not assigned.
    ''' </summary>
    Private m_no As Integer
    Private m_component_name As String
    Private m_payroll_id As String
    ''' <summary>
    ''' Amount of the single component named by component_id and component_name on this instance.
    ''' </summary>
    Private m_payroll_amount As Decimal
    ''' <summary>
    ''' component_id is not checked against component_name, so a mismatched pair prints exactly as
    ''' supplied.
    ''' </summary>
    Private m_component_id As String
    ''' <summary>
    ''' The account number is a string, so leading zeros are kept. It appears only in this class,
    ''' not in the head-office recap.
    ''' </summary>
    Private m_employee_rekeningno As String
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
    ''' <summary>
    ''' Nothing assigned here becomes the default Date, because Date is a value type. It never
    ''' becomes an empty value.
    ''' </summary>
    Public Property entrydate() As Date
        Get
            Return m_entrydate
        End Get
        Set(ByVal Value As Date)
            m_entrydate = Value
        End Set
    End Property
    ''' <summary>
    ''' outdate returns Nothing for an employee with no exit date, so code that reads it should
    ''' check HasValue or use GetValueOrDefault.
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
    ''' <summary>
    ''' dateofbirth follows the same Nullable rules as outdate, so reading .Value without checking
    ''' HasValue throws when no date is set.
    ''' </summary>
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
    ''' <summary>
    ''' Exposed as unit, so bindings copied from clsRekapHOComplete's unit_id field will not resolve
    ''' here.
    ''' </summary>
    Public Property unit() As String
        Get
            ' unit is separate from both unit_id and unit_name. Assigning it changes neither of
            ' them.
            Return m_unit
        End Get
        Set(ByVal Value As String)
            m_unit = Value
        End Set
    End Property
    Public Property unit_id() As String
        Get
            ' unit_id exists on this class as well, so a binding to unit_id resolves here. It
            ' reads whatever the filler stored, which may differ from unit.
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
    ''' deleted is stored as data only and defaults to False, so rows whose source leaves it unset
    ''' count as not deleted.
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
        Set(ByVal Value As String)
            m_payroll_id = Value
        End Set
    End Property
    ''' <summary>
    ''' Summing this property over all instances that share an employee_id gives that employee's
    ''' total across the listed components, as in the head-office class.
    ''' </summary>
    Public Property payroll_amount() As Decimal
        Get
            Return m_payroll_amount
        End Get
        Set(ByVal Value As Decimal)
            m_payroll_amount = Value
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

    ''' <summary>
    ''' Only clsRekapComplete carries this property. A shared report layout for both recap classes
    ''' cannot bind it.
    ''' </summary>
    Public Property employee_rekeningno() As String
        Get
            ' An unset account number returns Nothing. Because it is text, no numeric formatting
            ' applies to it, and its digits print exactly as stored.
            Return m_employee_rekeningno
        End Get
        Set(ByVal Value As String)
            m_employee_rekeningno = Value
        End Set
    End Property

End Class
End Namespace
