' Holds one employee mutation row as read/write properties over private fields, with no logic of
' its own. It pairs the employee's name and personal id with a position name, three dates, and
' office, division, department and unit names. All of these are set and read independently.
Imports System
Namespace Datasource
''' <summary>
''' No constructor is declared: strings start as Nothing and the three Date fields start at
''' Date.MinValue.
''' </summary>
Public Class clsEmployeeMutation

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

    Private m_position_name As String
    Public Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal value As String)
            m_position_name = value
        End Set
    End Property

    Private m_employeemutation_date As Date
    ''' <summary>
    ''' The three dates are non-nullable Date, so an absent end date can only appear as
    ''' Date.MinValue. Nothing here checks that the effective date falls between the mutation date
    ''' and the end date.
    ''' </summary>
    Public Property employeemutation_date() As Date
        Get
            Return m_employeemutation_date
        End Get
        Set(ByVal value As Date)
            m_employeemutation_date = value
        End Set
    End Property

    Private m_employeemutation_effectivedate As Date
    Public Property employeemutation_effectivedate() As Date
        Get
            Return m_employeemutation_effectivedate
        End Get
        Set(ByVal value As Date)
            m_employeemutation_effectivedate = value
        End Set
    End Property

    Private m_employeemutation_enddate As Date
    Public Property employeemutation_enddate() As Date
        Get
            Return m_employeemutation_enddate
        End Get
        Set(ByVal value As Date)
            m_employeemutation_enddate = value
        End Set
    End Property

    Private m_office_name As String
    ''' <summary>
    ''' The organisation fields hold names rather than ids, so they carry display text only and are
    ''' not looked up from anything.
    ''' </summary>
    Public Property office_name() As String
        Get
            Return m_office_name
        End Get
        Set(ByVal value As String)
            m_office_name = value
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

    Private m_department_name As String
    Public Property department_name() As String
        Get
            Return m_department_name
        End Get
        Set(ByVal value As String)
            m_department_name = value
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
