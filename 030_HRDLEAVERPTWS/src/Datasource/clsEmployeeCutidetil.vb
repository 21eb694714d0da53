' Holds one employee's leave-detail row as a plain mutable object. Each Public property reads and
' writes one private field with no validation, so nothing ties the three Integer counts to each
' other or to the entry date. Fields start at their type defaults, Nothing for the Strings and
' zero for the Integers, and can be filled in any order.
Namespace Datasource
Public Class clsEmployeeCutidetil
    Private m_employee_id As String
    Private m_employee_name As String
    Private m_nik As String

    ''' <summary>
    ''' This is a Date?, like the property over it. An unset value reads back as Nothing, and the
    ''' setter accepts Nothing.
    ''' </summary>
    Private m_entrydate As Date?
    Private m_company_name As String
    Private m_office_name As String
    Private m_division_name As String
    Private m_department_name As String
    Private m_unit_name As String
    Private m_grade_name As String
    Private m_directorat_name As String
    ''' <summary>
    ''' The three Integer counts are independent fields, and no property computes one from the
    ''' others. For example, setting total_leave to 12 and cuti_pakai to 5 leaves sisa_cuti at 0
    ''' until it is assigned too.
    ''' </summary>
    Private m_leave_total As Integer
    Private m_cuti_pakai As Integer
    Private m_sisa_cuti As Integer
    ''' <summary>
    ''' leave_year is a String rather than a number, so any sorting or comparison on it is textual.
    ''' A value of 9 sorts after 10 unless every value has the same digit count.
    ''' </summary>
    Private m_leave_year As String
    Private m_cuti_name As String

    ''' <summary>
    ''' m_no is an Integer that defaults to 0. An instance whose no was never set cannot be told
    ''' apart from one explicitly set to 0.
    ''' </summary>
    Private m_no As Integer


    Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property
    Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property
    Property nik() As String
        Get
            Return m_nik
        End Get
        Set(ByVal value As String)
            m_nik = value
        End Set
    End Property
    Property entrydate() As Date?
        Get
            Return m_entrydate
        End Get
        Set(ByVal value As Date?)
            m_entrydate = value
        End Set
    End Property
    Property company_name() As String
        Get
            Return m_company_name
        End Get
        Set(ByVal value As String)
            m_company_name = value
        End Set
    End Property
    Property office_name() As String
        Get
            Return m_office_name
        End Get
        Set(ByVal value As String)
            m_office_name = value
        End Set
    End Property
    Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal value As String)
            m_division_name = value
        End Set
    End Property
    Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal value As String)
            m_department_name = value
        End Set
    End Property
    Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal value As String)
            m_unit_name = value
        End Set
    End Property
    Property grade_name() As String
        Get
            Return m_grade_name
        End Get
        Set(ByVal value As String)
            m_grade_name = value
        End Set
    End Property
    Property directorat_name() As String
        Get
            Return m_directorat_name
        End Get
        Set(ByVal value As String)
            m_directorat_name = value
        End Set
    End Property
    ''' <summary>
    ''' The public name total_leave does not match its field m_leave_total. Callers and any
    ''' name-based mapping must use total_leave.
    ''' </summary>
    Property total_leave() As Integer
        Get
            Return m_leave_total
        End Get
        Set(ByVal value As Integer)
            m_leave_total = value
        End Set
    End Property
    Property cuti_pakai() As Integer
        Get
            Return m_cuti_pakai
        End Get
        Set(ByVal value As Integer)
            m_cuti_pakai = value
        End Set
    End Property
    ''' <summary>
    ''' A negative value is accepted here, because the setter stores whatever Integer it is given.
    ''' </summary>
    Property sisa_cuti() As Integer
        Get
            Return m_sisa_cuti
        End Get
        Set(ByVal value As Integer)
            m_sisa_cuti = value
        End Set
    End Property
    Property leave_year() As String
        Get
            Return m_leave_year
        End Get
        Set(ByVal value As String)
            m_leave_year = value
        End Set
    End Property
    Property cuti_name() As String
        Get
            Return m_cuti_name
        End Get
        Set(ByVal value As String)
            m_cuti_name = value
        End Set
    End Property
    Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
        End Set
    End Property
End Class
End Namespace
