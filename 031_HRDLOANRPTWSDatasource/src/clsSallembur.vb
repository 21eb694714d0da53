''' <summary>
''' Holds one employee's record of overtime figures for a bulan and tahun, together with identity
''' and organisation text and a free-text keterangan. Every property reads or writes one private
''' field with no computation. Totals, hours and amounts therefore hold only what the caller stored,
''' and a new instance reads 0 for numbers and Nothing for Strings. Nothing requires the properties
''' to be set in a particular order.
''' </summary>
Public Class clsSallembur
    Private m_employee_personalid As String
    Private m_nik As String
    Private m_division_name As String
    Private m_bulan As String
    Private m_tahun As String
    ''' <summary>
    ''' lembur1 to lembur3 are Integer while overtime_hour is Decimal. A value of 1.5 is kept in
    ''' overtime_hour, but converting it into lembur1 yields 2 under round-half-to-even.
    ''' </summary>
    Private m_lembur1 As Integer
    Private m_lembur2 As Integer
    Private m_lembur3 As Integer
    ''' <summary>
    ''' total_lembur is not the sum of lembur1, lembur2 and lembur3: with those set to 2, 3 and 1,
    ''' it still reads 0 until a caller assigns 6 or another value.
    ''' </summary>
    Private m_total_lembur As Decimal
    Private m_overtime_hour As Decimal
    ''' <summary>
    ''' overtime_amount is not derived from overtime_hour or any other field, and Decimal keeps a
    ''' value such as 187500.50 exact.
    ''' </summary>
    Private m_overtime_amount As Decimal
    ''' <summary>
    ''' total_uang_makan is stored independently of every other field here.
    ''' </summary>
    Private m_total_uang_makan As Decimal
    Private m_employee_name As String
    Private m_department_name As String
    Private m_unit_name As String
    Private m_keterangan As String
    Private m_no As Integer


    ''' <summary>
    ''' no is an Integer reading 0 until assigned; it is not checked for uniqueness across records.
    ''' </summary>
    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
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

    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal value As String)
            m_division_name = value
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

    Public Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal value As String)
            m_unit_name = value
        End Set
    End Property

    Public Property lembur1() As Integer
        Get
            Return m_lembur1
        End Get
        Set(ByVal value As Integer)
            m_lembur1 = value
        End Set
    End Property

    Public Property lembur2() As Integer
        Get
            Return m_lembur2
        End Get
        Set(ByVal value As Integer)
            m_lembur2 = value
        End Set
    End Property

    Public Property lembur3() As Integer
        Get
            Return m_lembur3
        End Get
        Set(ByVal value As Integer)
            m_lembur3 = value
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

    ''' <summary>
    ''' nik and employee_personalid are separate Strings with no link or consistency check between
    ''' them.
    ''' </summary>
    Public Property nik() As String
        Get
            Return m_nik
        End Get
        Set(ByVal value As String)
            m_nik = value
        End Set
    End Property

    Public Property total_lembur() As Decimal
        Get
            Return m_total_lembur
        End Get
        Set(ByVal value As Decimal)
            m_total_lembur = value
        End Set
    End Property

    Public Property overtime_hour() As Decimal
        Get
            Return m_overtime_hour
        End Get
        Set(ByVal value As Decimal)
            m_overtime_hour = value
        End Set
    End Property

    Public Property overtime_amount() As Decimal
        Get
            Return m_overtime_amount
        End Get
        Set(ByVal value As Decimal)
            m_overtime_amount = value
        End Set
    End Property

    Public Property total_uang_makan() As Decimal
        Get
            Return m_total_uang_makan
        End Get
        Set(ByVal value As Decimal)
            m_total_uang_makan = value
        End Set
    End Property

    ''' <summary>
    ''' keterangan is free text and may be Nothing, empty or of any length.
    ''' </summary>
    Public Property keterangan() As String
        Get
            Return m_keterangan
        End Get
        Set(ByVal value As String)
            m_keterangan = value
        End Set
    End Property

    ''' <summary>
    ''' bulan and tahun are Strings, so matching and sorting are text-based: "05" differs from "5",
    ''' and "12" sorts before "5".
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
