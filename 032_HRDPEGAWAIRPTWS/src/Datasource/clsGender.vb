' Holds one row with an employee name, personal id, department, division, gender text and two
' Integer properties, male and female, all read/write. Each backing field is declared after the
' property that uses it, which VB allows because member order within a class does not matter.
Imports System
Namespace Datasource
Public Class clsGender
    ''' <summary>
    ''' Spelled emloyee_name and stored in m_employee_name, matching clsEmployeeExit; binding by
    ''' name must use this spelling.
    ''' </summary>
    Public Property emloyee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
        End Set
    End Property
    Private m_employee_name As String
    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal value As String)
            m_employee_personalid = value
        End Set
    End Property
    Private m_employee_personalid As String
    Public Property departemen() As String
        Get
            Return m_departemen
        End Get
        Set(ByVal value As String)
            m_departemen = value
        End Set
    End Property
    Private m_departemen As String
    Public Property division() As String
        Get
            Return m_division
        End Get
        Set(ByVal value As String)
            m_division = value
        End Set
    End Property
    Private m_division As String
    Public Property gender() As String
        Get
            Return m_gender
        End Get
        Set(ByVal value As String)
            m_gender = value
        End Set
    End Property
    Private m_gender As String
    ''' <summary>
    ''' male and female default to 0 and are not derived from gender; setting gender leaves both
    ''' values unchanged.
    ''' </summary>
    Public Property male() As Integer
        Get
            Return m_male
        End Get
        Set(ByVal value As Integer)
            m_male = value
        End Set
    End Property
    Private m_male As Integer
    Public Property female() As Integer
        Get
            Return m_female
        End Get
        Set(ByVal value As Integer)
            m_female = value
        End Set
    End Property
    Private m_female As Integer
End Class
End Namespace
