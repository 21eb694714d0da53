Imports HRDABSRPTWS.Datasource

Namespace Datasource
''' <summary>
''' One summary row per employee. Every value is a String, including the properties from A to PH and
''' the two totals. A report that adds them up must convert each one, and an unset column is Nothing
''' rather than zero.
''' </summary>
Public Class clsAbsensi
    ''' <summary>
    ''' Every property below is a plain pass-through to one of these fields. The getter returns the
    ''' field and the setter overwrites it, with no trimming, validation or conversion. A caller
    ''' therefore gets back exactly the string it set, including "" or text that is not a number.
    ''' </summary>
    Private m_employee_name As String
    Private m_NIK As String
    Private m_departemen As String
    Private m_division As String
    Private m_grade As String
    Private m_position As String
    Private m_absence_code As String
    ''' <summary>
    ''' absence_count is text, so comparing or sorting it as a string puts "10" before "9"; a report
    ''' must convert it before any numeric comparison.
    ''' </summary>
    Private m_absence_count As String
    Private m_absence_status As String
    Private m_A As String
    Private m_I As String
    Private m_HK As String
    Private m_S As String
    Private m_L As String
    Private m_LP As String
    Private m_LS As String
    Private m_CT As String
    Private m_CB As String
    Private m_C As String
    Private m_T As String
    Private m_TA As String
    Private m_TK As String
    Private m_PC As String
    Private m_OT As String
    Private m_DL As String
    Private m_IP As String
    Private m_PH As String
    Private m_TotalHariKerja As String
    Private m_TotalHariLibur As String

    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            ' String is immutable in .NET, so storing the caller's reference is enough; the stored
            ' value can only change through this setter.
            m_employee_name = value
        End Set
    End Property

    ''' <summary>
    ''' No uniqueness is enforced on NIK: two instances can carry the same value, and nothing here
    ''' merges or rejects them.
    ''' </summary>
    Public Property NIK() As String
        Get
            Return m_NIK
        End Get
        Set(ByVal value As String)
            m_NIK = value
        End Set
    End Property

    ''' <summary>
    ''' departemen and division are independent strings; nothing checks that the division set on a
    ''' row belongs to the department set with it.
    ''' </summary>
    Public Property departemen() As String
        Get
            Return m_departemen
        End Get
        Set(ByVal value As String)
            m_departemen = value
        End Set
    End Property

    Public Property division() As String
        Get
            Return m_division
        End Get
        Set(ByVal value As String)
            m_division = value
        End Set
    End Property

    ''' <summary>
    ''' The getter and setter use m_grade with a lowercase g; Visual Basic names are
    ''' case-insensitive, so Grade and grade refer to this same member in code.
    ''' </summary>
    Public Property Grade() As String
        Get
            Return m_grade
        End Get
        Set(ByVal value As String)
            m_grade = value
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

    ''' <summary>
    ''' absence_code, absence_count and absence_status are three separate values; setting one
    ''' neither checks nor changes the other two.
    ''' </summary>
    Public Property absence_code() As String
        Get
            Return m_absence_code
        End Get
        Set(ByVal value As String)
            m_absence_code = value
        End Set
    End Property

    Public Property absence_count() As String
        Get
            Return m_absence_count
        End Get
        Set(ByVal value As String)
            m_absence_count = value
        End Set
    End Property

    Public Property absence_status() As String
        Get
            Return m_absence_status
        End Get
        Set(ByVal value As String)
            m_absence_status = value
        End Set
    End Property

    ''' <summary>
    ''' The properties from A to PH are independent strings; nothing here links them to
    ''' absence_code, absence_count or absence_status.
    ''' </summary>
    Public Property A() As String
        Get
            Return m_A
        End Get
        Set(ByVal value As String)
            m_A = value
        End Set
    End Property

    Public Property I() As String
        Get
            Return m_I
        End Get
        Set(ByVal value As String)
            m_I = value
        End Set
    End Property

    Public Property S() As String
        Get
            Return m_S
        End Get
        Set(ByVal value As String)
            m_S = value
        End Set
    End Property

    Public Property HK() As String
        Get
            Return m_HK
        End Get
        Set(ByVal value As String)
            m_HK = value
        End Set
    End Property

    Public Property IP() As String
        Get
            Return m_IP
        End Get
        Set(ByVal value As String)
            m_IP = value
        End Set
    End Property

    ''' <summary>
    ''' C, CT and CB each have their own field; C is not a total of CT and CB and is not recomputed
    ''' when they change.
    ''' </summary>
    Public Property C() As String
        Get
            Return m_C
        End Get
        Set(ByVal value As String)
            m_C = value
        End Set
    End Property

    Public Property CT() As String
        Get
            Return m_CT
        End Get
        Set(ByVal value As String)
            m_CT = value
        End Set
    End Property

    Public Property CB() As String
        Get
            Return m_CB
        End Get
        Set(ByVal value As String)
            m_CB = value
        End Set
    End Property

    Public Property L() As String
        Get
            Return m_L
        End Get
        Set(ByVal value As String)
            m_L = value
        End Set
    End Property

    Public Property LP() As String
        Get
            Return m_LP
        End Get
        Set(ByVal value As String)
            m_LP = value
        End Set
    End Property

    Public Property LS() As String
        Get
            Return m_LS
        End Get
        Set(ByVal value As String)
            m_LS = value
        End Set
    End Property

    Public Property T() As String
        Get
            Return m_T
        End Get
        Set(ByVal value As String)
            m_T = value
        End Set
    End Property

    Public Property TA() As String
        Get
            Return m_TA
        End Get
        Set(ByVal value As String)
            m_TA = value
        End Set
    End Property

    Public Property TK() As String
        Get
            Return m_TK
        End Get
        Set(ByVal value As String)
            m_TK = value
        End Set
    End Property

    Public Property PC() As String
        Get
            Return m_PC
        End Get
        Set(ByVal value As String)
            m_PC = value
        End Set
    End Property

    Public Property OT() As String
        Get
            Return m_OT
        End Get
        Set(ByVal value As String)
            m_OT = value
        End Set
    End Property

    Public Property DL() As String
        Get
            Return m_DL
        End Get
        Set(ByVal value As String)
            m_DL = value
        End Set
    End Property

    ''' <summary>
    ''' Properties A through PH can be set in any order, since no setter reads another field.
    ''' </summary>
    Public Property PH() As String
        Get
            Return m_PH
        End Get
        Set(ByVal value As String)
            m_PH = value
        End Set
    End Property

    ''' <summary>
    ''' TotalHariKerja and TotalHariLibur are stored as given, not derived from the other columns,
    ''' so a caller must keep them consistent.
    ''' </summary>
    Public Property TotalHariKerja() As String
        Get
            ' The total is returned as stored. When both operands are Strings, + concatenates
            ' rather than sums, so "5" + "3" yields "53". Integer.Parse turns "5" into 5 but
            ' throws on Nothing or on "".
            Return m_TotalHariKerja
        End Get
        Set(ByVal value As String)
            m_TotalHariKerja = value
        End Set
    End Property

    Public Property TotalHariLibur() As String
        Get
            Return m_TotalHariLibur
        End Get
        Set(ByVal value As String)
            m_TotalHariLibur = value
        End Set
    End Property
    
End Class
End Namespace
