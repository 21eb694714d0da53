Imports HRDABSRPTWS.Datasource

Namespace Datasource
''' <summary>
''' One attendance row per employee and day, for the detail report.
''' </summary>
Public Class clsAbsensiDetil
    Private m_NIK As String
    Private m_employee_name As String
    Private m_position As String
    ''' <summary>
    ''' Date is a value type, so this field holds its own copy and the setter copies the caller's
    ''' value; changing the caller's variable later does not change the row.
    ''' </summary>
    Private m_tgl_absen As Date
    Private m_jam_masuk As String
    Private m_jam_keluar As String
    Private m_terlambat As Integer
    ''' <summary>
    ''' jam_lembur is a Date while jam_masuk and jam_keluar are Strings, so comparing these times
    ''' needs a conversion on one side.
    ''' </summary>
    Private m_jam_lembur As Date
    Private m_status_hari As String
    Private m_status_absen As String
    Private m_reason As String
    Private m_departemen As String
    Private m_division As String
    Private m_shift_in As String
    Private m_shift_out As String

    ''' <summary>
    ''' No uniqueness is enforced: one employee can have many rows with the same NIK, and nothing
    ''' here prevents two rows with the same NIK and tgl_absen.
    ''' </summary>
    Public Property NIK() As String
        Get
            Return m_NIK
        End Get
        Set(ByVal value As String)
            m_NIK = value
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

    Public Property position() As String
        Get
            Return m_position
        End Get
        Set(ByVal value As String)
            m_position = value
        End Set
    End Property

    ''' <summary>
    ''' tgl_absen and jam_lembur are Date values, so an unset one reads as Date.MinValue instead of
    ''' Nothing.
    ''' </summary>
    Public Property tgl_absen() As Date
        Get
            Return m_tgl_absen
        End Get
        Set(ByVal value As Date)
            m_tgl_absen = value
        End Set
    End Property

    ''' <summary>
    ''' jam_masuk, jam_keluar, shift_in and shift_out are plain strings; no time format is enforced
    ''' here.
    ''' </summary>
    Public Property jam_masuk() As String
        Get
            Return m_jam_masuk
        End Get
        Set(ByVal value As String)
            ' The setter stores the text unchanged, so "08:00" and "8:00" are kept as different
            ' strings and compare unequal.
            m_jam_masuk = value
        End Set
    End Property

    Public Property jam_keluar() As String
        Get
            Return m_jam_keluar
        End Get
        Set(ByVal value As String)
            m_jam_keluar = value
        End Set
    End Property

    ''' <summary>
    ''' terlambat is an Integer that defaults to 0, so an unset value looks the same as a row with
    ''' zero lateness.
    ''' </summary>
    Public Property terlambat() As Integer
        Get
            Return m_terlambat
        End Get
        Set(ByVal value As Integer)
            ' The setter accepts any Integer, including negative values; no range is checked.
            m_terlambat = value
        End Set
    End Property

    ''' <summary>
    ''' shift_in and shift_out are independent of jam_masuk, jam_keluar and terlambat; nothing here
    ''' computes lateness from them, so terlambat is whatever a caller sets.
    ''' </summary>
    Public Property shift_in() As String
        Get
            Return m_shift_in
        End Get
        Set(ByVal value As String)
            m_shift_in = value
        End Set
    End Property

    Public Property shift_out() As String
        Get
            Return m_shift_out
        End Get
        Set(ByVal value As String)
            m_shift_out = value
        End Set
    End Property

    Public Property jam_lembur() As Date
        Get
            Return m_jam_lembur
        End Get
        Set(ByVal value As Date)
            m_jam_lembur = value
        End Set
    End Property


    ''' <summary>
    ''' status_hari, status_absen and reason take any string; no list of allowed values is enforced,
    ''' and none of them is checked against the others.
    ''' </summary>
    Public Property status_hari() As String
        Get
            Return m_status_hari
        End Get
        Set(ByVal value As String)
            m_status_hari = value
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

    Public Property reason() As String
        Get
            Return m_reason
        End Get
        Set(ByVal value As String)
            m_reason = value
        End Set
    End Property


    ''' <summary>
    ''' departemen and division are stored on each row, so two rows with the same NIK can hold
    ''' different values, and nothing here reconciles them.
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

End Class
End Namespace
