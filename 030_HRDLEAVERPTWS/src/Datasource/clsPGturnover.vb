' Holds one employee row as a plain mutable object: identity, contact details, dates,
' organisational placement, status and bank account details. Each Public property reads and writes
' one private field, with no validation, formatting or link between fields, so values can be
' assigned in any order and are returned unchanged. No constructor is declared, so a fresh
' instance has Nothing in every String and Date? field and 0 in no.
Namespace Datasource
Public Class clsPGturnover

    ''' <summary>
    ''' no is an Integer that starts at 0. Nothing in the class assigns it, so any sequence it
    ''' carries comes from whoever fills the object.
    ''' </summary>
    Private m_no As Integer
    ''' <summary>
    ''' employee_id, employee_idno and employee_personalid are three separate Strings. None is
    ''' checked against another, and nothing here prevents duplicate values across instances.
    ''' </summary>
    Private m_employee_id As String
    Private m_employee_idno As String
    Private m_employee_personalid As String
    Private m_employee_name As String
    Private m_employee_gender As String
    ''' <summary>
    ''' Address and phone are each kept as two independent slots. A second slot left unset reads
    ''' back as Nothing, not as an empty string.
    ''' </summary>
    Private m_employee_address1 As String
    Private m_employee_address2 As String
    Private m_employee_notelp1 As String
    Private m_employee_notelp2 As String
    ''' <summary>
    ''' Both dates are Date?, so an unset out date reads as Nothing. An out date earlier than the
    ''' entry date is stored as given. Code that reads .Value must check HasValue first, or it
    ''' throws InvalidOperationException.
    ''' </summary>
    Private m_employee_entrydate As Date?
    Private m_employee_outdate As Date?
    Private m_position As String
    Private m_office As String
    Private m_division As String
    Private m_department As String
    Private m_unit As String
    Private m_status As String
    ''' <summary>
    ''' The account number is a String, so leading zeros are kept exactly as set.
    ''' </summary>
    Private m_employeerekening_no As String
    Private m_bank_name As String

    ''' <summary>
    ''' area is independent of office, division, department and unit. No field in this class is
    ''' derived from another.
    ''' </summary>
    Private m_area As String

    Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
        End Set
    End Property
    Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property
    Property employee_idno() As String
        Get
            Return m_employee_idno
        End Get
        Set(ByVal value As String)
            m_employee_idno = value
        End Set
    End Property
    Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal value As String)
            m_employee_personalid = value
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
    Property employee_gender() As String
        Get
            Return m_employee_gender
        End Get
        Set(ByVal value As String)
            m_employee_gender = value
        End Set
    End Property
    Property employee_address1() As String
        Get
            Return m_employee_address1
        End Get
        Set(ByVal value As String)
            m_employee_address1 = value
        End Set
    End Property
    Property employee_address2() As String
        Get
            Return m_employee_address2
        End Get
        Set(ByVal value As String)
            m_employee_address2 = value
        End Set
    End Property
    Property employee_notelp1() As String
        Get
            Return m_employee_notelp1
        End Get
        Set(ByVal value As String)
            m_employee_notelp1 = value
        End Set
    End Property
    Property employee_notelp2() As String
        Get
            Return m_employee_notelp2
        End Get
        Set(ByVal value As String)
            m_employee_notelp2 = value
        End Set
    End Property
    Property employee_entrydate() As Date?
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal value As Date?)
            m_employee_entrydate = value
        End Set
    End Property
    Property employee_outdate() As Date?
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal value As Date?)
            m_employee_outdate = value
        End Set
    End Property
    Property position() As String
        Get
            Return m_position
        End Get
        Set(ByVal value As String)
            m_position = value
        End Set
    End Property
    Property office() As String
        Get
            Return m_office
        End Get
        Set(ByVal value As String)
            m_office = value
        End Set
    End Property
    Property division() As String
        Get
            Return m_division
        End Get
        Set(ByVal value As String)
            m_division = value
        End Set
    End Property
    Property department() As String
        Get
            Return m_department
        End Get
        Set(ByVal value As String)
            m_department = value
        End Set
    End Property
    Property unit() As String
        Get
            Return m_unit
        End Get
        Set(ByVal value As String)
            m_unit = value
        End Set
    End Property
    Property status() As String
        Get
            Return m_status
        End Get
        Set(ByVal value As String)
            m_status = value
        End Set
    End Property
    Property area() As String
        Get
            Return m_area
        End Get
        Set(ByVal value As String)
            m_area = value
        End Set
    End Property
    Property employeerekening_no() As String
        Get
            Return m_employeerekening_no
        End Get
        Set(ByVal value As String)
            m_employeerekening_no = value
        End Set
    End Property
    Property bank_name() As String
        Get
            Return m_bank_name
        End Get
        Set(ByVal value As String)
            m_bank_name = value
        End Set
    End Property
End Class
End Namespace
