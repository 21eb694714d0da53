' Holds one employee's exit details as a plain mutable object. It pairs identity fields and two
' Date? values with grouping fields and two Integer counters. Its first seven fields match
' clsGender field for field, and its properties only store and return values, with no checks or
' derived results.
Namespace Datasource
Public Class clsEmployeeExit
    Private m_employee_name As String
    Private m_employee_personalid As String
    Private m_departemen As String
    Private m_division As String
    Private m_gender As String
    ''' <summary>
    ''' male and female are independent Integers that default to 0. Setting gender does not update
    ''' either one, so setting gender alone leaves both counts at 0.
    ''' </summary>
    Private m_male As Integer
    Private m_female As Integer

    Private m_employee_NIK As String
    Private m_employee_ID As String
    ''' <summary>
    ''' Both dates are Date? and stay Nothing until assigned. An out date earlier than the birth
    ''' date is stored without complaint.
    ''' </summary>
    Private m_employee_OutDate As Date?
    Private m_employee_BirthDate As Date?

    Property employee_ID() As String
        Get
            Return m_employee_ID
        End Get
        Set(ByVal value As String)
            m_employee_ID = value
        End Set
    End Property

    Property employee_NIK() As String
        Get
            Return m_employee_NIK
        End Get
        Set(ByVal value As String)
            m_employee_NIK = value
        End Set
    End Property

    ''' <summary>
    ''' The property is spelled emloyee_name while its field is m_employee_name. Outside code,
    ''' including anything that matches by property name, must use emloyee_name.
    ''' </summary>
    Property emloyee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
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
    Property employee_OutDate() As Date?
        Get
            Return m_employee_OutDate
        End Get
        Set(ByVal value As Date?)
            m_employee_OutDate = value
        End Set
    End Property
    Property employee_BirthDate() As Date?
        Get
            Return m_employee_BirthDate
        End Get
        Set(ByVal value As Date?)
            m_employee_BirthDate = value
        End Set
    End Property

    Property departemen() As String
        Get
            Return m_departemen
        End Get
        Set(ByVal value As String)
            m_departemen = value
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
    Property gender() As String
        Get
            Return m_gender
        End Get
        Set(ByVal value As String)
            m_gender = value
        End Set
    End Property
    Property male() As Integer
        Get
            Return m_male
        End Get
        Set(ByVal value As Integer)
            m_male = value
        End Set
    End Property
    Property female() As Integer
        Get
            Return m_female
        End Get
        Set(ByVal value As Integer)
            m_female = value
        End Set
    End Property
End Class
End Namespace
