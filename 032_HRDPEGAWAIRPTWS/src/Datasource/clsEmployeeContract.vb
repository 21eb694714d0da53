' Holds one employee contract row as read/write properties that only store and return their
' backing fields. employee_entrydate is the only property typed as Date. The birth, contract
' start, contract end and out dates are strings, so whatever fills the object decides their
' format, and no parsing or ordering check happens here.
Imports System
Namespace Datasource
''' <summary>
''' No constructor is declared: the string fields start as Nothing and employee_entrydate starts at
''' Date.MinValue until set.
''' </summary>
Public Class clsEmployeeContract

    Private m_employee_name As String
    Public Property employee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property

    Private m_employee_personalid As String
    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal value As String)
            m_employee_personalid = value
        End Set
    End Property

    Private m_employee_entrydate As Date
    Public Property employee_entrydate() As Date
        Get
            Return m_employee_entrydate
        End Get
        Set(ByVal value As Date)
            m_employee_entrydate = value
        End Set
    End Property

    Private m_employee_dateofbirth As String
    ''' <summary>
    ''' A String date is compared as text, not as a date. For example, "10/01/1990" sorts before
    ''' "9/01/1990" because '1' comes before '9', whatever dates the two describe.
    ''' </summary>
    Public Property employee_dateofbirth() As String
        Get
            Return m_employee_dateofbirth
        End Get
        Set(ByVal value As String)
            m_employee_dateofbirth = value
        End Set
    End Property

    Private m_employee_gender As String
    Public Property employee_gender() As String
        Get
            Return m_employee_gender
        End Get
        Set(ByVal value As String)
            m_employee_gender = value
        End Set
    End Property

    Private m_employeecontract_startdate As String
    ''' <summary>
    ''' employeecontract_startdate and employeecontract_enddate are independent strings; nothing
    ''' checks that either is set or that the end comes after the start.
    ''' </summary>
    Public Property employeecontract_startdate() As String
        Get
            Return m_employeecontract_startdate
        End Get
        Set(ByVal value As String)
            m_employeecontract_startdate = value
        End Set
    End Property

    Private m_employeecontract_enddate As String
    Public Property employeecontract_enddate() As String
        Get
            Return m_employeecontract_enddate
        End Get
        Set(ByVal value As String)
            m_employeecontract_enddate = value
        End Set
    End Property

    Private m_employee_outdate As String
    ''' <summary>
    ''' Because employee_outdate is text, either an empty string or Nothing may stand for no out
    ''' date; this class treats neither specially.
    ''' </summary>
    Public Property employee_outdate() As String
        Get
            Return m_employee_outdate
        End Get
        Set(ByVal value As String)
            m_employee_outdate = value
        End Set
    End Property

    Private m_employeecontract_description As String
    Public Property employeecontract_description() As String
        Get
            Return m_employeecontract_description
        End Get
        Set(ByVal value As String)
            m_employeecontract_description = value
        End Set
    End Property

    Private m_employeecontract_no As String
    ''' <summary>
    ''' The contract number is kept as text, so any leading zeros or separators are preserved.
    ''' </summary>
    Public Property employeecontract_no() As String
        Get
            Return m_employeecontract_no
        End Get
        Set(ByVal value As String)
            m_employeecontract_no = value
        End Set
    End Property

    Private m_employeetypedetail_name As String
    Public Property employeetypedetail_name() As String
        Get
            Return m_employeetypedetail_name
        End Get
        Set(ByVal value As String)
            m_employeetypedetail_name = value
        End Set
    End Property

    Private m_departemen_name As String
    ''' <summary>
    ''' The property is spelled departemen_name, and any binding by property name must use that
    ''' exact spelling.
    ''' </summary>
    Public Property departemen_name() As String
        Get
            Return m_departemen_name
        End Get
        Set(ByVal value As String)
            m_departemen_name = value
        End Set
    End Property

    Private m_division_name As String
    Public Property division_name() As String
        Get
            Return m_division_name
        End Get
        Set(ByVal value As String)
            m_division_name = value
        End Set
    End Property

    Private m_unit_name As String
    Public Property unit_name() As String
        Get
            Return m_unit_name
        End Get
        Set(ByVal value As String)
            m_unit_name = value
        End Set
    End Property
End Class
End Namespace
