' Holds one employee's contract record as a plain mutable object. Every property is a Public
' read-write wrapper over its own private field, with no checks, conversion or cross-field logic,
' so values can be set in any order and come back exactly as stored. No constructor is declared,
' so a new instance starts with Nothing in every String and Date? field.
Namespace Datasource
Public Class clsEmployeeContract
    Private m_employee_name As String
    Private m_employee_personalid As String
    ''' <summary>
    ''' The Date? fields stay Nothing until assigned. Reading .Value on an unset one throws
    ''' InvalidOperationException, so callers should test HasValue first.
    ''' </summary>
    Private m_employee_entrydate As Date?
    Private m_employee_dateofbirth As Date?
    Private m_employee_gender As String
    ''' <summary>
    ''' Start and end dates are stored independently. Nothing here checks that the end falls on or
    ''' after the start, so an earlier end date, or a start with no end, is kept as given.
    ''' </summary>
    Private m_employeecontract_startdate As Date?
    Private m_employeecontract_enddate As Date?
    Private m_employeecontract_description As String
    Private m_employeecontract_no As String
    ''' <summary>
    ''' String fields default to Nothing rather than an empty string, so code that calls methods on
    ''' them needs a null check first.
    ''' </summary>
    Private m_employeetypedetail_name As String
    Private m_departemen_name As String
    Private m_division_name As String
    Private m_unit_name As String

    Property employee_name() As String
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
    Property employee_entrydate() As Date?
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal value As Date?)
            m_employee_entrydate = value
        End Set
    End Property
    Property employee_dateofbirth() As Date?
        Get
            Return m_employee_dateofbirth
        End Get
        Set(ByVal value As Date?)
            m_employee_dateofbirth = value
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
    Property employeecontract_startdate() As Date?
        Get
            Return m_employeecontract_startdate
        End Get
        Set(ByVal value As Date?)
            m_employeecontract_startdate = value
        End Set
    End Property
    Property employeecontract_enddate() As Date?
        Get
            Return m_employeecontract_enddate
        End Get
        Set(ByVal value As Date?)
            m_employeecontract_enddate = value
        End Set
    End Property
    Property employeecontract_description() As String
        Get
            Return m_employeecontract_description
        End Get
        Set(ByVal value As String)
            m_employeecontract_description = value
        End Set
    End Property
    Property employeecontract_no() As String
        Get
            Return m_employeecontract_no
        End Get
        Set(ByVal value As String)
            m_employeecontract_no = value
        End Set
    End Property
    Property employeetypedetail_name() As String
        Get
            Return m_employeetypedetail_name
        End Get
        Set(ByVal value As String)
            m_employeetypedetail_name = value
        End Set
    End Property
    ''' <summary>
    ''' This class spells the property departemen_name, while the mutation and leave-detail classes
    ''' use department_name. Code that maps by property name must use this spelling for this class.
    ''' </summary>
    Property departemen_name() As String
        Get
            Return m_departemen_name
        End Get
        Set(ByVal value As String)
            m_departemen_name = value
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
    Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal value As String)
            m_unit_name = value
        End Set
    End Property
End Class
End Namespace
