''' <summary>
''' Same fields and properties as clsRkpBpjsKes, but a separate type, so edits to one do not
''' carry over to the other.
''' </summary>
Public Class clsRkpBpjsTK
    ''' <summary>
    ''' Dim at class level is Private in VB, like the other fields.
    ''' </summary>
    Dim m_no As Integer
    ''' <summary>
    ''' The organisation names start as Nothing and stay that way until their setters run, so any
    ''' code that joins, compares or groups rows by them must allow for Nothing.
    ''' </summary>
    Private m_company_name, m_directorat_name, m_office_name, m_division_name, m_department_name As String
    ''' <summary>
    ''' employee_id and employee_personalid are held as text, so leading zeros are kept and values
    ''' compare character by character, not as numbers.
    ''' </summary>
    Private m_employee_id, m_employee_name, m_employee_personalid As String
    ''' <summary>
    ''' Amounts start at 0 and are never computed from one another here. JKK, JKM and JHT are
    ''' not derived from Basic.
    ''' </summary>
    Private m_Basic, m_T_Makan,m_T_Makan_Daily, m_JKK, m_JKM, m_JHT, m_BPJS_Perusahaan, m_BPJS_Karyawan, m_PTKP_ASTEK, m_PTKP_BPJS As Decimal
    Private m_component_name As String
    Private m_component_amount As Decimal
    Private m_bulan As String
    Private m_tahun As String
    Private mLoan, mLain_Lain As Decimal
    ''' <summary>
    ''' npwp_area is plain text with no format check; whatever the caller passes is returned
    ''' unchanged.
    ''' </summary>
    Private m_npwp_area As String

    ''' <summary>
    ''' no starts at 0 and nothing in this class assigns it, so each caller must set its own row
    ''' number; rows that skip the setter all report 0.
    ''' </summary>
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal Value As Integer)
            m_no = Value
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
    Public Property npwp_area() As String
        Get
            Return m_npwp_area
        End Get
        Set(ByVal Value As String)
            m_npwp_area = Value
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

    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal Value As String)
            m_department_name = Value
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

    ''' <summary>
    ''' Basic accepts any Decimal, including zero or a negative value, with no range check, and its
    ''' getter returns exactly what was last set.
    ''' </summary>
    Public Property Basic() As Decimal
        Get
            Return m_Basic
        End Get
        Set(ByVal Value As Decimal)
            m_Basic = Value
        End Set
    End Property

    ''' <summary>
    ''' The amounts are Decimal, so adding currency values keeps exact base-10 results: 0.1 + 0.2
    ''' gives exactly 0.3, with no binary rounding drift.
    ''' </summary>
    Public Property T_Makan() As Decimal
        Get
            Return m_T_Makan
        End Get
        Set(ByVal Value As Decimal)
            m_T_Makan = Value
        End Set
    End Property

    ''' <summary>
    ''' T_Makan_Daily is stored apart from T_Makan; nothing here multiplies it by a day count.
    ''' </summary>
    Public Property T_Makan_Daily() As Decimal
        Get
            Return m_T_Makan_Daily
        End Get
        Set(ByVal Value As Decimal)
            m_T_Makan_Daily = Value
        End Set
    End Property
    ''' <summary>
    ''' PTKP_BPJS and PTKP_ASTEK are separate amounts; setting one does not touch the other.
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
    ''' JKK, JKM and JHT are three independent amounts with no stored total. A reader that needs the
    ''' sum adds them itself, for example 100 + 30 + 370 = 500.
    ''' </summary>
    Public Property JKK() As Decimal
        Get
            Return m_JKK
        End Get
        Set(ByVal Value As Decimal)
            m_JKK = Value
        End Set
    End Property

    Public Property JKM() As Decimal
        Get
            Return m_JKM
        End Get
        Set(ByVal Value As Decimal)
            m_JKM = Value
        End Set
    End Property

    Public Property JHT() As Decimal
        Get
            Return m_JHT
        End Get
        Set(ByVal Value As Decimal)
            m_JHT = Value
        End Set
    End Property

    ''' <summary>
    ''' BPJS_Perusahaan and BPJS_Karyawan are set separately, and no check links either of them to
    ''' the other or to Basic.
    ''' </summary>
    Public Property BPJS_Perusahaan() As Decimal
        Get
            Return m_BPJS_Perusahaan
        End Get
        Set(ByVal Value As Decimal)
            m_BPJS_Perusahaan = Value
        End Set
    End Property

    Public Property BPJS_Karyawan() As Decimal
        Get
            Return m_BPJS_Karyawan
        End Get
        Set(ByVal Value As Decimal)
            m_BPJS_Karyawan = Value
        End Set
    End Property

    ''' <summary>
    ''' A row where PTKP_ASTEK was never set returns 0, which cannot be told apart from a value
    ''' explicitly set to 0.
    ''' </summary>
    Public Property PTKP_ASTEK() As Decimal
        Get
            Return m_PTKP_ASTEK
        End Get
        Set(ByVal Value As Decimal)
            m_PTKP_ASTEK = Value
        End Set
    End Property

    ''' <summary>
    ''' bulan and tahun are strings, so "10" sorts before "9" unless padded.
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
    ''' tahun takes any text without validation, so a two-digit year and a four-digit year are both
    ''' stored as given and compare as unequal strings.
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
