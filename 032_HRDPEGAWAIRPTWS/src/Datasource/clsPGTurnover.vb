' Holds one employee row as a flat set of read/write properties, with every backing field declared
' first in the same order as the properties. Every field except no is a String, including
' employee_entrydate and employee_outdate, so dates arrive already formatted as text and are
' returned unchanged. The class uses only built-in types, so it needs no Imports line.
Namespace Datasource
''' <summary>
''' No constructor is declared: no starts at 0 and every string starts as Nothing until set.
''' </summary>
Public Class clsPGturnover
    ''' <summary>
    ''' m_no is the only numeric field. The class never assigns or increments it, so any sequence
    ''' numbering comes from whatever fills a list of these rows.
    ''' </summary>
    Private m_no As Integer
    ''' <summary>
    ''' employee_id, employee_idno and employee_personalid are three separate strings. Setting one
    ''' does not fill the others, and nothing checks that they belong to the same person.
    ''' </summary>
    Private m_employee_id As String
    Private m_employee_idno As String
    Private m_employee_personalid As String
    Private m_employee_name As String
    Private m_employee_gender As String
    Private m_employee_address1 As String
    Private m_employee_address2 As String
    Private m_employee_notelp1 As String
    Private m_employee_notelp2 As String
    ''' <summary>
    ''' Entry and out dates are strings, so comparing them compares text. For example, "2/1" sorts
    ''' after "10/1" because '2' comes after '1'. A row with no out date may hold Nothing or an
    ''' empty string here.
    ''' </summary>
    Private m_employee_entrydate As String
    Private m_employee_outdate As String
    ''' <summary>
    ''' position, office, division, department and unit hold names as text, not ids.
    ''' </summary>
    Private m_position As String
    Private m_office As String
    Private m_division As String
    Private m_department As String
    Private m_unit As String
    ''' <summary>
    ''' status and area are free text; no list of allowed values is applied.
    ''' </summary>
    Private m_status As String
    Private m_area As String
    ''' <summary>
    ''' employeeexit_reason may be Nothing when no reason was assigned.
    ''' </summary>
    Private m_employeeexit_reason As String

    Public Property no() As Integer
        Get
            Return m_no
        End Get
        Set(ByVal value As Integer)
            m_no = value
        End Set
    End Property
    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal value As String)
            m_employee_id = value
        End Set
    End Property
    Public Property employee_idno() As String
        Get
            Return m_employee_idno
        End Get
        Set(ByVal value As String)
            m_employee_idno = value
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
    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property
    ''' <summary>
    ''' employee_gender is stored as text, and this class derives nothing from it.
    ''' </summary>
    Public Property employee_gender() As String
        Get
            Return m_employee_gender
        End Get
        Set(ByVal value As String)
            m_employee_gender = value
        End Set
    End Property
    Public Property employee_address1() As String
        Get
            Return m_employee_address1
        End Get
        Set(ByVal value As String)
            m_employee_address1 = value
        End Set
    End Property
    Public Property employee_address2() As String
        Get
            Return m_employee_address2
        End Get
        Set(ByVal value As String)
            m_employee_address2 = value
        End Set
    End Property
    ''' <summary>
    ''' The two telephone fields are independent, so the second may hold a value while the first is
    ''' Nothing.
    ''' </summary>
    Public Property employee_notelp1() As String
        Get
            Return m_employee_notelp1
        End Get
        Set(ByVal value As String)
            m_employee_notelp1 = value
        End Set
    End Property
    Public Property employee_notelp2() As String
        Get
            Return m_employee_notelp2
        End Get
        Set(ByVal value As String)
            m_employee_notelp2 = value
        End Set
    End Property
    Public Property employee_entrydate() As String
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal value As String)
            m_employee_entrydate = value
        End Set
    End Property
    Public Property employee_outdate() As String
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal value As String)
            m_employee_outdate = value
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
    Public Property office() As String
        Get
            Return m_office
        End Get
        Set(ByVal value As String)
            m_office = value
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
    Public Property department() As String
        Get
            Return m_department
        End Get
        Set(ByVal value As String)
            m_department = value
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
    Public Property status() As String
        Get
            Return m_status
        End Get
        Set(ByVal value As String)
            m_status = value
        End Set
    End Property
    Public Property area() As String
        Get
            Return m_area
        End Get
        Set(ByVal value As String)
            m_area = value
        End Set
    End Property
    Public Property employeeexit_reason() As String
        Get
            Return m_employeeexit_reason
        End Get
        Set(ByVal value As String)
            m_employeeexit_reason = value
        End Set
    End Property
End Class
End Namespace
