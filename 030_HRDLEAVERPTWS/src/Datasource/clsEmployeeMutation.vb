' Holds one employee's mutation record as a plain mutable object. It keeps position and
' organisational names alongside three Date? values for the record, effective and end dates. Each
' value is reached through a Public property that stores and returns its own field with no checks.
Namespace Datasource
Public Class clsEmployeeMutation
    Private m_employee_name As String
    Private m_employee_personalid As String
    ''' <summary>
    ''' position_name is a plain String with no lookup behind it. Any text, including Nothing, is
    ''' kept exactly as set.
    ''' </summary>
    Private m_position_name As String
    ''' <summary>
    ''' The three dates are independent Date? values that stay Nothing until set. Nothing orders
    ''' them, so an effective date after the end date is stored as given.
    ''' </summary>
    Private m_employeemutation_date As Date?
    Private m_employeemutation_effectivedate As Date?
    Private m_employeemutation_enddate As Date?
    ''' <summary>
    ''' Office, division, department and unit are separate Strings, and none is derived from
    ''' another. A caller must set every level it needs: unset ones stay Nothing, and a reused
    ''' instance keeps its earlier values.
    ''' </summary>
    Private m_office_name As String
    Private m_division_name As String
    Private m_department_name As String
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
    Property position_name() As String
        Get
            Return m_position_name
        End Get
        Set(ByVal value As String)
            m_position_name = value
        End Set
    End Property

    Property employeemutation_date() As Date?
        Get
            Return m_employeemutation_date
        End Get
        Set(ByVal value As Date?)
            m_employeemutation_date = value
        End Set
    End Property

    Property employeemutation_effectivedate() As Date?
        Get
            Return m_employeemutation_effectivedate
        End Get
        Set(ByVal value As Date?)
            m_employeemutation_effectivedate = value
        End Set
    End Property

    Property employeemutation_enddate() As Date?
        Get
            Return m_employeemutation_enddate
        End Get
        Set(ByVal value As Date?)
            m_employeemutation_enddate = value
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
End Class
End Namespace
