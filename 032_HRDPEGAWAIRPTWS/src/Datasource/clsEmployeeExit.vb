' Holds one employee exit row with read/write properties for identity, out date and birth date. It
' also carries the same name, personal id, department, division, gender, male and female
' properties as clsGender. Each property simply stores and returns its private field.
Imports System
Namespace Datasource
Public Class clsEmployeeExit
    ''' <summary>
    ''' These seven fields back the properties further down. m_employee_name is exposed through the
    ''' property spelled emloyee_name, so binding by name must use that spelling.
    ''' </summary>
    Private m_employee_name As String
    Private m_employee_personalid As String
    Private m_departemen As String
    Private m_division As String
    Private m_gender As String
    ''' <summary>
    ''' male and female are Integers defaulting to 0. The class sets neither from gender, so both
    ''' stay 0 unless the caller assigns them.
    ''' </summary>
    Private m_male As Integer
    Private m_female As Integer

    Private m_employee_NIK As String
    Public Property employee_NIK() As String
        Get
            Return m_employee_NIK
        End Get
        Set(ByVal value As String)
            m_employee_NIK = value
        End Set
    End Property

    Private m_employee_ID As String
    Public Property employee_ID() As String
        Get
            Return m_employee_ID
        End Get
        Set(ByVal value As String)
            m_employee_ID = value
        End Set
    End Property

    Private m_employee_OutDate As Date
    ''' <summary>
    ''' employee_OutDate and employee_BirthDate are plain Date, not nullable, so an unset value
    ''' reads back as Date.MinValue rather than as missing.
    ''' </summary>
    Public Property employee_OutDate() As Date
        Get
            Return m_employee_OutDate
        End Get
        Set(ByVal value As Date)
            m_employee_OutDate = value
        End Set
    End Property

    Private m_employee_BirthDate As Date
    Public Property employee_BirthDate() As Date
        Get
            Return m_employee_BirthDate
        End Get
        Set(ByVal value As Date)
            m_employee_BirthDate = value
        End Set
    End Property


    Public Property emloyee_name() As String
        Get
            Return m_employee_name
        End Get
        Set(ByVal value As String)
            m_employee_name = value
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

    Public Property departemen() As String
        Get
            Return m_departemen
        End Get
        Set(ByVal value As String)
            m_departemen = value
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

    Public Property gender() As String
        Get
            Return m_gender
        End Get
        Set(ByVal value As String)
            m_gender = value
        End Set
    End Property

    Public Property male() As Integer
        Get
            Return m_male
        End Get
        Set(ByVal value As Integer)
            m_male = value
        End Set
    End Property

    Public Property female() As Integer
        Get
            Return m_female
        End Get
        Set(ByVal value As Integer)
            m_female = value
        End Set
    End Property
End Class
End Namespace
