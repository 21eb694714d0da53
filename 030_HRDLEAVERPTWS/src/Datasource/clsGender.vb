' Holds one employee's name, id, grouping and gender with two Integer counters, as a plain mutable
' object whose Public properties only store and return their fields. Its seven members match the
' first seven of clsEmployeeExit by name and type, so code that reads either class by property
' name sees the same shape.
Namespace Datasource
Public Class clsGender
    Private m_employee_name As String
    Private m_employee_personalid As String
    Private m_departemen As String
    Private m_division As String
    Private m_gender As String
    ''' <summary>
    ''' male and female start at 0 and are not derived from gender. They stay 0 until a caller sets
    ''' them explicitly.
    ''' </summary>
    Private m_male As Integer
    Private m_female As Integer

    ''' <summary>
    ''' The property is spelled emloyee_name over the field m_employee_name, the same as in
    ''' clsEmployeeExit.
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
