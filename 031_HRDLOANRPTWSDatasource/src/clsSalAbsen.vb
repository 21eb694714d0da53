''' <summary>
''' Holds one employee's record of Integer day counts and Decimal amounts for a bulan and tahun,
''' alongside identity, department and position text. Every property copies a value in or out of its
''' private field with no check, total or conversion. Counts therefore stay exactly as assigned, and
''' a fresh object shows 0 for every number and Nothing for every String. No property relies on
''' another, so they can be filled in any order.
''' </summary>
Public Class clsSalAbsen
    ''' <summary>
    ''' bulan and tahun share a declaration with the identity Strings and, like them, are text: "3"
    ''' and "03" are different values, and "12" sorts before "3".
    ''' </summary>
    Private m_employee_id, m_employee_name, m_employee_personalid, m_department_name, m_position_name, m_bulan, m_tahun As String
    ''' <summary>
    ''' These counts are Integer, so they hold whole numbers only. If a fraction is converted into
    ''' one, Visual Basic rounds half to even, so 2.5 becomes 2. Negative counts are not rejected.
    ''' </summary>
    Private m_sakit, m_ijin, m_alpa, m_libur, m_terlambat, m_dinas, m_cuti_tahunan, m_cuti_khusus, m_cdt, m_jml_hdr_transport, m_jml_hdr_makan, m_jml_hdr_implant As Integer
    ''' <summary>
    ''' The three allowance and deduction amounts are Decimal and stored independently; none is
    ''' computed from the day counts above.
    ''' </summary>
    Private m_tunj_makan, m_tunj_transport, m_pot_tunj_hadir As Decimal
    ''' <summary>
    ''' m_no is Private like the other fields and reads 0 until no is set.
    ''' </summary>
    Private m_no As Integer

    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
        End Set
    End Property

    ''' <summary>
    ''' employee_id and employee_personalid are separate Strings. Nothing here keeps them consistent
    ''' or checks either for uniqueness across records.
    ''' </summary>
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

    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal value As String)
            m_department_name = value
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

    Public Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal value As String)
            m_position_name = value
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

    ''' <summary>
    ''' sakit, ijin, alpa and the other day counts are not summed or checked against any number of
    ''' days. Values such as 20 and 15 in the same record are stored without complaint.
    ''' </summary>
    Public Property sakit() As Integer
        Get
            Return m_sakit
        End Get
        Set(ByVal value As Integer)
            m_sakit = value
        End Set
    End Property

    Public Property ijin() As Integer
        Get
            Return m_ijin
        End Get
        Set(ByVal value As Integer)
            m_ijin = value
        End Set
    End Property

    Public Property alpa() As Integer
        Get
            Return m_alpa
        End Get
        Set(ByVal value As Integer)
            m_alpa = value
        End Set
    End Property

    Public Property libur() As Integer
        Get
            Return m_libur
        End Get
        Set(ByVal value As Integer)
            m_libur = value
        End Set
    End Property

    Public Property terlambat() As Integer
        Get
            Return m_terlambat
        End Get
        Set(ByVal value As Integer)
            m_terlambat = value
        End Set
    End Property

    Public Property dinas() As Integer
        Get
            Return m_dinas
        End Get
        Set(ByVal value As Integer)
            m_dinas = value
        End Set
    End Property

    Public Property cuti_tahunan() As Integer
        Get
            Return m_cuti_tahunan
        End Get
        Set(ByVal value As Integer)
            m_cuti_tahunan = value
        End Set
    End Property

    Public Property cuti_khusus() As Integer
        Get
            Return m_cuti_khusus
        End Get
        Set(ByVal value As Integer)
            m_cuti_khusus = value
        End Set
    End Property

    ''' <summary>
    ''' cdt is an Integer count like its neighbours and is kept apart from cuti_tahunan and
    ''' cuti_khusus.
    ''' </summary>
    Public Property cdt() As Integer
        Get
            Return m_cdt
        End Get
        Set(ByVal value As Integer)
            m_cdt = value
        End Set
    End Property

    ''' <summary>
    ''' jml_hdr_makan and tunj_makan are not linked. A product such as 20 times 15000 giving 300000
    ''' must be computed by the caller, and changing one leaves the other as it was.
    ''' </summary>
    Public Property jml_hdr_makan() As Integer
        Get
            Return m_jml_hdr_makan
        End Get
        Set(ByVal value As Integer)
            m_jml_hdr_makan = value
        End Set
    End Property

    ''' <summary>
    ''' jml_hdr_transport is likewise independent of tunj_transport; setting the count does not
    ''' change the amount.
    ''' </summary>
    Public Property jml_hdr_transport() As Integer
        Get
            Return m_jml_hdr_transport
        End Get
        Set(ByVal value As Integer)
            m_jml_hdr_transport = value
        End Set
    End Property

    Public Property jml_hdr_implant() As Integer
        Get
            Return m_jml_hdr_implant
        End Get
        Set(ByVal value As Integer)
            m_jml_hdr_implant = value
        End Set
    End Property

    Public Property tunj_makan() As Decimal
        Get
            Return m_tunj_makan
        End Get
        Set(ByVal value As Decimal)
            m_tunj_makan = value
        End Set
    End Property

    Public Property tunj_transport() As Decimal
        Get
            Return m_tunj_transport
        End Get
        Set(ByVal value As Decimal)
            m_tunj_transport = value
        End Set
    End Property

    ''' <summary>
    ''' pot_tunj_hadir is stored as given. It is not subtracted from tunj_makan or tunj_transport
    ''' anywhere in this class.
    ''' </summary>
    Public Property pot_tunj_hadir() As Decimal
        Get
            Return m_pot_tunj_hadir
        End Get
        Set(ByVal value As Decimal)
            m_pot_tunj_hadir = value
        End Set
    End Property
   
End Class
