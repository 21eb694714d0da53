''' <summary>
''' Holds one row of employee identity text and twelve Decimal figures for a bulan and tahun, each
''' reachable through a plain get/set property. No figure is worked out from another: every value,
''' including any that look like totals, is whatever the caller stored. A new instance reads 0 for
''' every amount and for no, and Nothing for every String. Setting the properties in any order gives
''' the same result.
''' </summary>
Public Class clsRkpPjk
    ''' <summary>
    ''' employee_gender and jns_kelamin have separate fields and separate properties. Setting one
    ''' never changes the other, so they can disagree unless the caller fills both alike.
    ''' </summary>
    Private m_employee_name, m_employee_npwp, m_jns_kelamin, m_division_name, m_ptkp_name, m_employee_gender, m_smk As String
    ''' <summary>
    ''' None of these Decimals is derived from another here. After Salary_Bruto is set to 5000 and
    ''' Biaya_Jabatan to 250, Salary_Netto still reads 0 until it is assigned. Decimal keeps such
    ''' amounts exact, and negative values are accepted.
    ''' </summary>
    Private m_Basic_Tax, m_Addition_Tax, m_jkk, m_Salary_Bruto, m_Biaya_Jabatan, m_Jamsostek, m_Salary_Netto, m_Netto_Year, m_PTKP, m_PKP, m_Pajak_Tahunan, m_Pajak As Decimal
    Private m_no As Integer
    Private m_bulan As String
    Private m_tahun As String


    ''' <summary>
    ''' The String properties store Nothing and empty text unchanged, so readers of employee_name,
    ''' employee_npwp and the rest must handle a missing value.
    ''' </summary>
    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal Value As String)
            m_employee_name = Value
        End Set
    End Property

    Public Property employee_npwp() As String
        Get
            Return m_employee_npwp
        End Get
        Set(ByVal Value As String)
            m_employee_npwp = Value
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

    Public Property jns_kelamin() As String
        Get
            Return m_jns_kelamin
        End Get
        Set(ByVal Value As String)
            m_jns_kelamin = Value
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

    Public Property ptkp_name() As String
        Get
            Return m_ptkp_name
        End Get
        Set(ByVal Value As String)
            m_ptkp_name = Value
        End Set
    End Property

    ''' <summary>
    ''' smk is stored as free text with no checks on its content.
    ''' </summary>
    Public Property smk() As String
        Get
            Return m_smk
        End Get
        Set(ByVal Value As String)
            m_smk = Value
        End Set
    End Property

    ''' <summary>
    ''' no is an Integer, so a fractional value converted into it is rounded half to even, and one
    ''' outside the Int32 range raises an OverflowException during conversion.
    ''' </summary>
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            m_no = Value
        End Set
    End Property

    Public Property Basic_Tax() As Decimal
        Get
            Return m_Basic_Tax
        End Get
        Set(ByVal Value As Decimal)
            m_Basic_Tax = Value
        End Set
    End Property

    Public Property Addition_Tax() As Decimal
        Get
            Return m_Addition_Tax
        End Get
        Set(ByVal Value As Decimal)
            m_Addition_Tax = Value
        End Set
    End Property

    Public Property jkk() As Decimal
        Get
            Return m_jkk
        End Get
        Set(ByVal Value As Decimal)
            m_jkk = Value
        End Set
    End Property

    Public Property Salary_Bruto() As Decimal
        Get
            Return m_Salary_Bruto
        End Get
        Set(ByVal Value As Decimal)
            m_Salary_Bruto = Value
        End Set
    End Property
    Public Property Biaya_Jabatan() As Decimal
        Get
            Return m_Biaya_Jabatan
        End Get
        Set(ByVal Value As Decimal)
            m_Biaya_Jabatan = Value
        End Set
    End Property

    Public Property Jamsostek() As Decimal
        Get
            Return m_Jamsostek
        End Get
        Set(ByVal Value As Decimal)
            m_Jamsostek = Value
        End Set
    End Property

    Public Property Salary_Netto() As Decimal
        Get
            Return m_Salary_Netto
        End Get
        Set(ByVal Value As Decimal)
            m_Salary_Netto = Value
        End Set
    End Property
    ''' <summary>
    ''' Netto_Year is a separate field. It is not Salary_Netto multiplied by any number of months
    ''' unless the caller stores that product.
    ''' </summary>
    Public Property Netto_Year() As Decimal
        Get
            Return m_Netto_Year
        End Get
        Set(ByVal Value As Decimal)
            m_Netto_Year = Value
        End Set
    End Property

    Public Property PTKP() As Decimal
        Get
            Return m_PTKP
        End Get
        Set(ByVal Value As Decimal)
            m_PTKP = Value
        End Set
    End Property

    Public Property PKP() As Decimal
        Get
            Return m_PKP
        End Get
        Set(ByVal Value As Decimal)
            m_PKP = Value
        End Set
    End Property

    ''' <summary>
    ''' Pajak_Tahunan and Pajak are independent. Setting one to 1200 leaves the other at its
    ''' previous value, or at 0 if it was never set.
    ''' </summary>
    Public Property Pajak_Tahunan() As Decimal
        Get
            Return m_Pajak_Tahunan
        End Get
        Set(ByVal Value As Decimal)
            m_Pajak_Tahunan = Value
        End Set
    End Property
    Public Property Pajak() As Decimal
        Get
            Return m_Pajak
        End Get
        Set(ByVal Value As Decimal)
            m_Pajak = Value
        End Set
    End Property

    ''' <summary>
    ''' bulan and tahun are Strings, so text comparison applies: "11" sorts before "2".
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
