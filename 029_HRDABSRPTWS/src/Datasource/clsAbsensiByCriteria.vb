' Carries one row of report data as 28 read/write properties, each a plain get and set over its
' own private field, with no checks, conversion or change notice. Values come out exactly as they
' were stored. The properties share no state, so setting an id never changes the matching name,
' and setting absence_date never changes the day, month or year text. Only absence_date is typed
' as a date; every other value is kept as text, counts and times included.
Imports HRDABSRPTWS.Datasource

Namespace Datasource
''' <summary>
''' A new instance holds Nothing in every String property and the Date default in absence_date, and
''' any property the filling code skips stays at that default.
''' </summary>
Public Class clsAbsensiByCriteria
    Private m_employee_id As String
    Private m_personalid As String
    Private m_employee_name As String
    ''' <summary>
    ''' Date is a value type, so an unset absence_date reads as Date.MinValue rather than Nothing; a
    ''' caller that needs to detect "no date" has to test for that value.
    ''' </summary>
    Private m_absence_date As Date
    ''' <summary>
    ''' absence_tin and absence_tout are text, not times, like the shift start and end times below.
    ''' Comparing them, or working out a duration, needs a parse by the caller. Text order matches
    ''' time order only when every value has the same fixed width: "9:05" sorts after "10:00" as
    ''' text.
    ''' </summary>
    Private m_absence_tin As String
    Private m_absence_tout As String
    Private m_absence_code As String
    ''' <summary>
    ''' absence_count is text, so summing it or sorting it by number needs a conversion first; as
    ''' text, "10" sorts before "9".
    ''' </summary>
    Private m_absence_count As String
    Private m_shift_id As String
    Private m_shift_name As String
    Private m_shift_starttime As String
    Private m_shift_endtime As String
    ''' <summary>
    ''' telat is plain stored text; nothing in this class derives it from absence_tin or
    ''' shift_starttime.
    ''' </summary>
    Private m_telat As String
    Private m_department_name As String
    Private m_division_name As String
    Private m_position_name As String
    Private m_grade_name As String
    ''' <summary>
    ''' tgl, bln and thn are three separate strings with no tie to absence_date, so keeping them in
    ''' line with it is up to whoever sets them.
    ''' </summary>
    Private m_tgl As String
    Private m_bln As String
    Private m_thn As String
    ''' <summary>
    ''' The id fields and the name fields are independent: setting division_id leaves division_name
    ''' as it was, so both must be set to keep a row consistent.
    ''' </summary>
    Private m_division_id As String
    Private m_department_id As String
    Private m_position_id As String
    Private m_unit_id As String
    Private m_grade_id As String
    Private m_status_absen As String
    Private m_unit_name As String
    Private m_reason As String

    ''' <summary>
    ''' Every property below only reads or writes its own field, and a setter stores Nothing, "" or
    ''' padded text unchanged, with no trimming.
    ''' </summary>
    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property

    Public Property personalid() As String
        Get
            Return m_personalid
        End Get
        Set(ByVal value As String)
            m_personalid = value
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

    ''' <summary>
    ''' Assigning Nothing here stores Date.MinValue, because VB converts Nothing to the default of a
    ''' value type.
    ''' </summary>
    Public Property absence_date() As Date
        Get
            Return m_absence_date
        End Get
        Set(ByVal value As Date)
            m_absence_date = value
        End Set
    End Property

    Public Property absence_tin() As String
        Get
            Return m_absence_tin
        End Get
        Set(ByVal value As String)
            m_absence_tin = value
        End Set
    End Property

    Public Property absence_tout() As String
        Get
            Return m_absence_tout
        End Get
        Set(ByVal value As String)
            m_absence_tout = value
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

    Public Property absence_count() As String
        Get
            Return m_absence_count
        End Get
        Set(ByVal value As String)
            m_absence_count = value
        End Set
    End Property

    Public Property shift_id() As String
        Get
            Return m_shift_id
        End Get
        Set(ByVal value As String)
            m_shift_id = value
        End Set
    End Property

    Public Property shift_name() As String
        Get
            Return m_shift_name
        End Get
        Set(ByVal value As String)
            m_shift_name = value
        End Set
    End Property

    Public Property shift_starttime() As String
        Get
            Return m_shift_starttime
        End Get
        Set(ByVal value As String)
            m_shift_starttime = value
        End Set
    End Property

    Public Property shift_endtime() As String
        Get
            Return m_shift_endtime
        End Get
        Set(ByVal value As String)
            m_shift_endtime = value
        End Set
    End Property

    Public Property telat() As String
        Get
            Return m_telat
        End Get
        Set(ByVal value As String)
            m_telat = value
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

    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal value As String)
            m_division_name = value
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

    Public Property grade_name() As String
        Get
            Return m_grade_name
        End Get
        Set(ByVal value As String)
            m_grade_name = value
        End Set
    End Property

    Public Property tgl() As String
        Get
            Return m_tgl
        End Get
        Set(ByVal value As String)
            m_tgl = value
        End Set
    End Property

    Public Property bln() As String
        Get
            Return m_bln
        End Get
        Set(ByVal value As String)
            m_bln = value
        End Set
    End Property

    Public Property thn() As String
        Get
            Return m_thn
        End Get
        Set(ByVal value As String)
            m_thn = value
        End Set
    End Property

    Public Property division_id() As String
        Get
            Return m_division_id
        End Get
        Set(ByVal value As String)
            m_division_id = value
        End Set
    End Property

    Public Property department_id() As String
        Get
            Return m_department_id
        End Get
        Set(ByVal value As String)
            m_department_id = value
        End Set
    End Property

    Public Property position_id() As String
        Get
            Return m_position_id
        End Get
        Set(ByVal value As String)
            m_position_id = value
        End Set
    End Property

    Public Property unit_id() As String
        Get
            Return m_unit_id
        End Get
        Set(ByVal value As String)
            m_unit_id = value
        End Set
    End Property

    Public Property grade_id() As String
        Get
            Return m_grade_id
        End Get
        Set(ByVal value As String)
            m_grade_id = value
        End Set
    End Property

    Public Property status_absen() As String
        Get
            Return m_status_absen
        End Get
        Set(ByVal value As String)
            m_status_absen = value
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

    Public Property reason() As String
        Get
            Return m_reason
        End Get
        Set(ByVal value As String)
            m_reason = value
        End Set
    End Property

End Class
End Namespace
