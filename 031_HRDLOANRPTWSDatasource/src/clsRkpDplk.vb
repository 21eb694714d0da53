''' <summary>
''' Holds one record of an employee's placement, identity and a set of Decimal amounts that includes
''' the DPLK pair, tagged with bulan and tahun. Each property is a direct pass-through to a private
''' field, with no checks, defaults beyond the language's own, or derived values. A fresh object
''' reads 0 for no and every amount and Nothing for every String until a caller assigns them.
''' Because the setters have no side effects, they can run in any order.
''' </summary>
Public Class clsRkpDplk
    ''' <summary>
    ''' Dim on a class-level field means Private, so this field is no more visible than the Private
    ''' ones that follow.
    ''' </summary>
    Dim m_no As Integer
    Private m_company_name, m_directorat_name, m_office_name, m_division_name, m_department_name As String
    Private m_employee_id, m_employee_name, m_employee_personalid As String
    ''' <summary>
    ''' The amounts here are Decimal, which holds currency values like 250000.75 exactly. Each reads
    ''' 0 until its setter is called.
    ''' </summary>
    Private m_Basic, m_T_Makan,m_T_Makan_Daily, m_DPLK_Karyawan, m_DPLK_Perusahaan, m_JHT, m_BPJS_Perusahaan, m_BPJS_Karyawan, m_PTKP_ASTEK, m_PTKP_BPJS As Decimal
    Private m_component_name As String
    Private m_component_amount As Decimal
    Private m_bulan As String
    Private m_tahun As String
    Private mLoan, mLain_Lain As Decimal
    Private m_npwp_area As String

    ''' <summary>
    ''' no is an Integer, so it keeps whole numbers only. A caller converting 7.5 into it gets 8
    ''' under Visual Basic's round-half-to-even rule, and 6.5 gives 6.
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
    ''' The String setters store Nothing or empty text as given. A reader of company_name,
    ''' directorat_name and the other names must decide how to show a missing value.
    ''' </summary>
    Public Property company_name() As String
        Get
            Return m_company_name
        End Get
        Set(ByVal Value As String)
            m_company_name = Value
        End Set
    End Property
    ''' <summary>
    ''' npwp_area is independent of the office and company fields; nothing fills it from them.
    ''' </summary>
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
    ''' Basic and the other Decimal properties accept negative numbers and zero without complaint. A
    ''' wrong sign from the data source passes straight through to whatever reads this object.
    ''' </summary>
    Public Property Basic() As Decimal
        Get
            Return m_Basic
        End Get
        Set(ByVal Value As Decimal)
            m_Basic = Value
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

    Public Property T_Makan_Daily() As Decimal
        Get
            Return m_T_Makan_Daily
        End Get
        Set(ByVal value As Decimal)
            m_T_Makan_Daily = value
        End Set
    End Property

    Public Property PTKP_BPJS() As Decimal
        Get
            Return m_PTKP_BPJS
        End Get
        Set(ByVal Value As Decimal)
            m_PTKP_BPJS = Value
        End Set
    End Property
    ''' <summary>
    ''' DPLK_Karyawan and DPLK_Perusahaan are two unrelated fields: neither setter touches the other
    ''' or any total. With 40 and 60 assigned, a total of 100 appears only if the caller computes
    ''' it.
    ''' </summary>
    Public Property DPLK_Karyawan() As Decimal
        Get
            Return m_DPLK_Karyawan
        End Get
        Set(ByVal Value As Decimal)
            m_DPLK_Karyawan = Value
        End Set
    End Property

    Public Property DPLK_Perusahaan() As Decimal
        Get
            Return m_DPLK_Perusahaan
        End Get
        Set(ByVal Value As Decimal)
            m_DPLK_Perusahaan = Value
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
    ''' BPJS_Perusahaan and BPJS_Karyawan sit beside the DPLK pair but are likewise stored as given,
    ''' with no cross-check between the four amounts.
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

    Public Property PTKP_ASTEK() As Decimal
        Get
            Return m_PTKP_ASTEK
        End Get
        Set(ByVal Value As Decimal)
            m_PTKP_ASTEK = Value
        End Set
    End Property

    ''' <summary>
    ''' bulan and tahun are text, so "2" and "02" are different values and "11" sorts before "3".
    ''' Keep one format when grouping or ordering these records.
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
