''' <summary>
''' Cooperative deduction row per employee for a month. It adds location fields to the company
''' hierarchy. The two savings amounts are kept separately and no total is stored, so any sum is
''' left to whoever reads the row.
''' </summary>
Public Class clsRkpKop
    ''' <summary>
    ''' no defaults to 0. Rows built without calling its setter all share that 0, so it cannot be
    ''' used to tell them apart.
    ''' </summary>
    Private m_no As Integer
    ''' <summary>
    ''' Each hierarchy name is independent; setting one never fills or clears another, and each
    ''' returns Nothing until it is set.
    ''' </summary>
    Private m_company_name, m_directorat_name, m_office_name, m_division_name, m_department_name As String
    Private m_employee_id, m_employee_name, m_employee_personalid As String
    ''' <summary>
    ''' Both savings amounts default to 0 when never set.
    ''' </summary>
    Private m_simpanan_sukarela, m_simpanan_wajib As Decimal
    Private m_component_name As String
    Private m_component_amount As Decimal
    Private m_bulan As String
    Private m_tahun As String
    Private mLoan, mLain_Lain As Decimal
    ''' <summary>
    ''' npwp_area is free text with no format check, and nothing ties it to company_name or
    ''' office_name.
    ''' </summary>
    Private m_npwp_area As String
    ''' <summary>
    ''' location_name and unit_location_name are independent strings, each Nothing until set.
    ''' </summary>
    Private m_location_name, m_unit_location_name As String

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

    ''' <summary>
    ''' npwp_area sits among the hierarchy properties but is not derived from them; changing
    ''' office_name leaves it as it was.
    ''' </summary>
    Public Property npwp_area() As String
        Get
            Return m_npwp_area
        End Get
        Set(ByVal Value As String)
            m_npwp_area = Value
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
    ''' simpanan_sukarela is stored exactly as given, with no sign or range check. If a reader
    ''' totals the savings, sukarela 50,000 plus wajib 25,000 gives 75,000.
    ''' </summary>
    Public Property simpanan_sukarela() As Decimal
        Get
            Return m_simpanan_sukarela
        End Get
        Set(ByVal Value As Decimal)
            m_simpanan_sukarela = Value
        End Set
    End Property
    ''' <summary>
    ''' simpanan_wajib is a Decimal, so summing monthly values keeps exact base-10 results.
    ''' </summary>
    Public Property simpanan_wajib() As Decimal
        Get
            Return m_simpanan_wajib
        End Get
        Set(ByVal Value As Decimal)
            m_simpanan_wajib = Value
        End Set
    End Property
    ''' <summary>
    ''' bulan and tahun compare as text: "10" sorts before "9" unless padded.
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
    ''' tahun is free text; "24" and a four-digit year are different strings, so filtering on one
    ''' never matches the other.
    ''' </summary>
    Public Property tahun() As String
        Get
            Return m_tahun
        End Get
        Set(ByVal Value As String)
            m_tahun = Value
        End Set
    End Property

    ''' <summary>
    ''' location_name is separate from office_name; the two may hold different values, and neither
    ''' is checked against the other.
    ''' </summary>
    Public Property location_name() As String
        Get
            Return m_location_name
        End Get
        Set(ByVal Value As String)
            m_location_name = Value
        End Set
    End Property

    ''' <summary>
    ''' The unit_location_name setter accepts Nothing, which puts the field back to its unset state.
    ''' </summary>
    Public Property unit_location_name() As String
        Get
            Return m_unit_location_name
        End Get
        Set(ByVal Value As String)
            m_unit_location_name = Value
        End Set
    End Property

End Class
