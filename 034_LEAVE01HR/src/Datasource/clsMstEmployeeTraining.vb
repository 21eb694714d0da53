' Carries one employee training record: employee and training ids, training name, the employee's
' personal id and position, hours, material, place, location, start and end dates, points and a
' description. The properties are getter/setter pairs over private fields with no checks between
' them. The hours property stores its value in a field of a different type, so reads and writes go
' through Visual Basic's implicit conversions.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployeeTraining

    Private m_employee_id As String
    Private m_employeetraining_id As String
    Private m_employee_name As String
    Private m_employeetraining_name As String
    ''' <summary>
    ''' The personal id and position are stored on the training record itself, separate from
    ''' employee_id, and nothing keeps them in step with the employee's current data.
    ''' </summary>
    Private m_employee_personalid As String
    Private m_position_id As String
    Private m_employeetraining_hour As Integer
    Private m_employeetraining_vendor As String
    Private m_employeetraining_trainer As String
    Private m_employeetraining_materitraining As String
    Private m_employeetraining_place As String
    Private m_employeetraining_location As String
    Private m_employeetraining_startdate As Date
    Private m_employeetraining_enddate As Date
    ''' <summary>
    ''' Points are held as text, so no arithmetic or range applies to them here.
    ''' </summary>
    Private m_employeetraining_point As String
    Private m_employeetraining_description As String

    Public Property employee_id() As String
        Get
            Return m_employee_id
        End Get
        Set(ByVal Value As String)
            m_employee_id = Value
        End Set
    End Property
    ''' <summary>
    ''' Neither the employee id nor the training id is generated or checked here; both are free
    ''' strings.
    ''' </summary>
    Public Property employeetraining_id() As String
        Get
            Return m_employeetraining_id
        End Get
        Set(ByVal Value As String)
            m_employeetraining_id = Value
        End Set
    End Property

    Public Property employeetraining_name() As String
        Get
            Return m_employeetraining_name
        End Get
        Set(ByVal Value As String)
            m_employeetraining_name = Value
        End Set
    End Property

    Public Property employee_personalid() As String
        Get
            Return m_employee_personalid
        End Get
        Set(ByVal Value As String)
            m_employee_personalid = Value
        End Set
    End Property
    Public Property position_id() As String
        Get
            Return m_position_id
        End Get
        Set(ByVal Value As String)
            m_position_id = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is a String but its field is an Integer, so the setter converts. "12" is stored
    ''' as 12, "12.7" is rounded to 13, and empty or non-numeric text raises InvalidCastException
    ''' when assigned. The getter turns the Integer back into text, so an unset value reads "0", not
    ''' an empty string.
    ''' </summary>
    Public Property employeetraining_hour() As String
        Get
            Return m_employeetraining_hour
        End Get
        Set(ByVal Value As String)
            m_employeetraining_hour = Value
        End Set
    End Property


    Public Property employeetraining_materitraining() As String
        Get
            Return m_employeetraining_materitraining
        End Get
        Set(ByVal Value As String)
            m_employeetraining_materitraining = Value
        End Set
    End Property

    Public Property employeetraining_place() As String
        Get
            Return m_employeetraining_place
        End Get
        Set(ByVal Value As String)
            m_employeetraining_place = Value
        End Set
    End Property

    Public Property employeetraining_location() As String
        Get
            Return m_employeetraining_location
        End Get
        Set(ByVal Value As String)
            m_employeetraining_location = Value
        End Set
    End Property

    ''' <summary>
    ''' Start and end dates are never compared, and an unset one reads Date.MinValue.
    ''' </summary>
    Public Property employeetraining_startdate() As Date
        Get
            Return m_employeetraining_startdate
        End Get
        Set(ByVal Value As Date)
            m_employeetraining_startdate = Value
        End Set
    End Property
    Public Property employeetraining_enddate() As Date
        Get
            Return m_employeetraining_enddate
        End Get
        Set(ByVal Value As Date)
            m_employeetraining_enddate = Value
        End Set
    End Property

    Public Property employeetraining_point() As String
        Get
            Return m_employeetraining_point
        End Get
        Set(ByVal Value As String)
            m_employeetraining_point = Value
        End Set
    End Property

    Public Property employeetraining_description() As String
        Get
            Return m_employeetraining_description
        End Get
        Set(ByVal Value As String)
            m_employeetraining_description = Value
        End Set
    End Property
End Class
End Namespace
