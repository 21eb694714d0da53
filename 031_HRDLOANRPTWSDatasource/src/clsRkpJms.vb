''' <summary>
''' Holds one summary row of Decimal counts and amounts for a bulan and tahun, each exposed as a
''' plain read-write property. The class performs no arithmetic, so any relation between the values
''' is kept only by the code that fills the object.
''' </summary>
Public Class clsRkpJms
    ''' <summary>
    ''' The three jml_kry_ values are Decimal rather than Integer, so they accept fractions such as
    ''' 2.5 and are never forced to whole numbers here. None of the upah fields is computed from the
    ''' others: upah stays 0 until it is assigned, even after the other three are set.
    ''' </summary>
    Private m_jml_kry_lalu, m_jml_kry_baru, m_jml_kry_resign, m_upah_bln_lalu, m_upah_tambah, m_upah_resign, m_upah As Decimal
    Private m_no As Integer
    Private m_bulan, m_tahun As String


    ''' <summary>
    ''' no is the only Integer here, so it is the one value a caller converting from a fraction
    ''' would see rounded half to even.
    ''' </summary>
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
        End Set
    End Property

    Public Property jml_kry_lalu() As Decimal
        Get
            Return m_jml_kry_lalu
        End Get
        Set(ByVal value As Decimal)
            m_jml_kry_lalu = value
        End Set
    End Property
    Public Property jml_kry_baru() As Decimal
        Get
            Return m_jml_kry_baru
        End Get
        Set(ByVal value As Decimal)
            m_jml_kry_baru = value
        End Set
    End Property

    Public Property jml_kry_resign() As Decimal
        Get
            Return m_jml_kry_resign
        End Get
        Set(ByVal value As Decimal)
            m_jml_kry_resign = value
        End Set
    End Property

    Public Property upah_bln_lalu() As Decimal
        Get
            Return m_upah_bln_lalu
        End Get
        Set(ByVal value As Decimal)
            m_upah_bln_lalu = value
        End Set
    End Property

    Public Property upah_tambah() As Decimal
        Get
            Return m_upah_tambah
        End Get
        Set(ByVal value As Decimal)
            m_upah_tambah = value
        End Set
    End Property

    Public Property upah_resign() As Decimal
        Get
            Return m_upah_resign
        End Get
        Set(ByVal value As Decimal)
            m_upah_resign = value
        End Set
    End Property

    Public Property upah() As Decimal
        Get
            Return m_upah
        End Get
        Set(ByVal value As Decimal)
            m_upah = value
        End Set
    End Property

    ''' <summary>
    ''' bulan and tahun are stored as Strings, so "12" compared with "2" as text sorts first.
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

End Class
