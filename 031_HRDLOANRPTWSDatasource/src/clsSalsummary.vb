''' <summary>
''' Carries one employee summary record: identity, organisation and bank strings, a set of Decimal
''' earning, deduction and tax amounts, and a period held as Strings, each exposed as a public
''' read-write property over a private field. Like clsSalSlip it performs no arithmetic, so
''' take_home_pay, salary_netto, pajak and the other totals are only what the filling code assigns,
''' and nothing keeps them in agreement. The two classes share many property names but no base type,
''' so moving data between them means copying property by property. A new instance reads 0 for
''' numbers and Nothing for Strings.
''' </summary>
Public Class clsSalsummary
    Private m_no As Integer
    ''' <summary>
    ''' These String fields start as Nothing; callers that read an unassigned property and call a
    ''' method on it will get a NullReferenceException.
    ''' </summary>
    Private m_payroll_id, m_employee_id, m_employee_name, m_employee_personalid, m_division_name As String
    Private m_position_name, m_unit_name, m_department_name, m_rekening_no As String
    ''' <summary>
    ''' Entry and out values are plain Strings, so no date parsing or ordering check takes place in
    ''' this class.
    ''' </summary>
    Private m_bank_name, m_employee_entrydate, m_employee_outdate As String
    ''' <summary>
    ''' Pass-through over m_no with no range check; 0 until assigned.
    ''' </summary>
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
    ''' Kept as a String, so leading zeros such as in "0012345" survive unchanged.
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
    ''' Decimal keeps exact base-10 values; 7250000.75 reads back unchanged, and an unassigned
    ''' amount reads as 0.
    ''' </summary>
    Private m_Basic As Decimal
    Public Property Basic() As Decimal
        Get
            Return m_Basic
        End Get
        Set(ByVal Value As Decimal)
            m_Basic = Value
        End Set
    End Property

    Private m_Adjusment_Plus As Decimal
    ''' <summary>
    ''' Adjusment_Plus and Adjusment_Min are separate fields that nothing nets against each other;
    ''' the misspelled name is public, so renaming it affects callers.
    ''' </summary>
    Public Property Adjusment_Plus() As Decimal
        Get
            Return m_Adjusment_Plus
        End Get
        Set(ByVal Value As Decimal)
            m_Adjusment_Plus = Value
        End Set
    End Property

    Private m_Medical_Reimburshment As Decimal
    Public Property Medical_Reimburshment() As Decimal
        Get
            Return m_Medical_Reimburshment
        End Get
        Set(ByVal Value As Decimal)
            m_Medical_Reimburshment = Value
        End Set
    End Property

    Private m_Transportation_Allowance As Decimal
    Public Property Transportation_Allowance() As Decimal
        Get
            Return m_Transportation_Allowance
        End Get
        Set(ByVal Value As Decimal)
            m_Transportation_Allowance = Value
        End Set
    End Property

    Private m_Hot_Skill_Allowance As Decimal
    Public Property Hot_Skill_Allowance() As Decimal
        Get
            Return m_Hot_Skill_Allowance
        End Get
        Set(ByVal Value As Decimal)
            m_Hot_Skill_Allowance = Value
        End Set
    End Property

    Private m_Tunj_Jabatan As Decimal
    Public Property Tunj_Jabatan() As Decimal
        Get
            Return m_Tunj_Jabatan
        End Get
        Set(ByVal Value As Decimal)
            m_Tunj_Jabatan = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no sign rule enforced; a caller may pass a positive or negative
    ''' amount.
    ''' </summary>
    Private m_Adjusment_Min As Decimal
    Public Property Adjusment_Min() As Decimal
        Get
            Return m_Adjusment_Min
        End Get
        Set(ByVal Value As Decimal)
            m_Adjusment_Min = Value
        End Set
    End Property
    Private m_Performance_Allowance As Decimal
    Public Property Performance_Allowance() As Decimal
        Get
            Return m_Performance_Allowance
        End Get
        Set(ByVal Value As Decimal)
            m_Performance_Allowance = Value
        End Set
    End Property
    Private m_Retention_Allowance As Decimal
    Public Property Retention_Allowance() As Decimal
        Get
            Return m_Retention_Allowance
        End Get
        Set(ByVal Value As Decimal)
            m_Retention_Allowance = Value
        End Set
    End Property
    ''' <summary>
    ''' Visual Basic is case-insensitive, so this Overtime property answers to obj.overtime just as
    ''' the similar property in clsSalSlip does.
    ''' </summary>
    Private m_Overtime As Decimal
    Public Property Overtime() As Decimal
        Get
            Return m_Overtime
        End Get
        Set(ByVal Value As Decimal)
            m_Overtime = Value
        End Set
    End Property

    Private m_Iuran_Koperasi_Karyawan As Decimal
    Public Property Iuran_Koperasi_Karyawan() As Decimal
        Get
            Return m_Iuran_Koperasi_Karyawan
        End Get
        Set(ByVal Value As Decimal)
            m_Iuran_Koperasi_Karyawan = Value
        End Set
    End Property

    Private m_Pembayaran_TelkomVision As Decimal
    Public Property Pembayaran_TelkomVision() As Decimal
        Get
            Return m_Pembayaran_TelkomVision
        End Get
        Set(ByVal Value As Decimal)
            m_Pembayaran_TelkomVision = Value
        End Set
    End Property

    Private m_Take_Home_Pay As Decimal
    ''' <summary>
    ''' The property name is lowercase while its field is m_Take_Home_Pay; the value is not computed
    ''' from earnings minus deductions and stays 0 unless assigned.
    ''' </summary>
    Public Property take_home_pay() As Decimal
        Get
            Return m_Take_Home_Pay
        End Get
        Set(ByVal Value As Decimal)
            m_Take_Home_Pay = Value
        End Set
    End Property

    Private m_pkp As Decimal
    Public Property pkp() As Decimal
        Get
            Return m_pkp
        End Get
        Set(ByVal Value As Decimal)
            m_pkp = Value
        End Set
    End Property

    ''' <summary>
    ''' Not summed from Basic and the allowances; it must be assigned directly, and it is not
    ''' checked against salary_netto or biaya_jabatan.
    ''' </summary>
    Private m_salary_bruto As Decimal
    Public Property salary_bruto() As Decimal
        Get
            Return m_salary_bruto
        End Get
        Set(ByVal Value As Decimal)
            m_salary_bruto = Value
        End Set
    End Property

    Private m_pajak_tahunan As Decimal
    ''' <summary>
    ''' Independent of pajak below; nothing derives one from the other.
    ''' </summary>
    Public Property pajak_tahunan() As Decimal
        Get
            Return m_pajak_tahunan
        End Get
        Set(ByVal Value As Decimal)
            m_pajak_tahunan = Value
        End Set
    End Property

    Private m_salary_netto As Decimal
    Public Property salary_netto() As Decimal
        Get
            Return m_salary_netto
        End Get
        Set(ByVal Value As Decimal)
            m_salary_netto = Value
        End Set
    End Property

    Private m_pajak As Decimal
    Public Property pajak() As Decimal
        Get
            Return m_pajak
        End Get
        Set(ByVal Value As Decimal)
            m_pajak = Value
        End Set
    End Property

    Private m_tunjangan_pajak As Decimal
    ''' <summary>
    ''' Stored apart from pajak; setting one leaves the other unchanged.
    ''' </summary>
    Public Property tunjangan_pajak() As Decimal
        Get
            Return m_tunjangan_pajak
        End Get
        Set(ByVal Value As Decimal)
            m_tunjangan_pajak = Value
        End Set
    End Property

    Private m_THR As Decimal
    Public Property THR() As Decimal
        Get
            Return m_THR
        End Get
        Set(ByVal Value As Decimal)
            m_THR = Value
        End Set
    End Property
    
    Private m_biaya_jabatan As Decimal
    ''' <summary>
    ''' Plain stored figure; no subtraction from salary_bruto happens in this class.
    ''' </summary>
    Public Property biaya_jabatan() As Decimal
        Get
            Return m_biaya_jabatan
        End Get
        Set(ByVal Value As Decimal)
            m_biaya_jabatan = Value
        End Set
    End Property

    Private m_component_name As String
    Private m_component_amount As Decimal
    Private m_bulan As String
    ''' <summary>
    ''' Period held as a String with no range check, so any text is accepted.
    ''' </summary>
    Public Property bulan() As String
        Get
            Return m_bulan
        End Get
        Set(ByVal Value As String)
            m_bulan = Value
        End Set
    End Property

    Private m_tahun As String
    ''' <summary>
    ''' Also a String; the value is stored without conversion or validation.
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
