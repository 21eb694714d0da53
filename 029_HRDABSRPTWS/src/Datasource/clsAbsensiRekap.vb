' Carries one summary row as 10 read/write properties, each a plain get and set over its own
' private field, with no checks or computation. Three of them (total_hari, count_code and jumlah)
' are Integer and read 0 until set; the other seven are text and read Nothing until set.
Imports HRDABSRPTWS.Datasource

Namespace Datasource
''' <summary>
''' Nothing here links count_code, total_hari or jumlah to each other or to absence_code, so the
''' code that fills the row must set each one.
''' </summary>
Public Class clsAbsensiRekap
    Private m_employee_name As String
    Private m_NIK As String
    Private m_fingerid As String
    ''' <summary>
    ''' An Integer holds no null, so a count that was never set cannot be told apart from a real 0.
    ''' </summary>
    Private m_total_hari As Integer
    Private m_count_code As Integer
    Private m_absence_code As String

    ''' <summary>
    ''' department, position and unit hold display text only; this class has no matching id
    ''' properties.
    ''' </summary>
    Private m_department As String
    Private m_position As String
    Private m_unit As String

    Private m_jumlah As Integer

    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property

    Public Property NIK() As String
        Get
            Return m_NIK
        End Get
        Set(ByVal value As String)
            m_NIK = value
        End Set
    End Property

    Public Property fingerid() As String
        Get
            Return m_fingerid
        End Get
        Set(ByVal value As String)
            m_fingerid = value
        End Set
    End Property

    Public Property total_hari() As Integer
        Get
            Return m_total_hari
        End Get
        Set(ByVal value As Integer)
            m_total_hari = value
        End Set
    End Property

    Public Property count_code() As Integer
        Get
            Return m_count_code
        End Get
        Set(ByVal value As Integer)
            m_count_code = value
        End Set
    End Property

    Public Property absence_code() As String
        Get
            Return m_absence_code
        End Get
        Set(ByVal value As String)
            m_absence_code = value
        End Set
    End Property

    Public Property department() As String
        Get
            Return m_department
        End Get
        Set(ByVal value As String)
            m_department = value
        End Set
    End Property

    Public Property position() As String
        Get
            Return m_position
        End Get
        Set(ByVal value As String)
            m_position = value
        End Set
    End Property

    Public Property unit() As String
        Get
            Return m_unit
        End Get
        Set(ByVal value As String)
            m_unit = value
        End Set
    End Property

    Public Property jumlah() As Integer
        Get
            Return m_jumlah
        End Get
        Set(ByVal value As Integer)
            m_jumlah = value
        End Set
    End Property

End Class
End Namespace
