' Represents one salary component line for an employee: the employee id, the period as month and
' year strings, the component id and name, and the amount. The properties pass values straight to
' private fields and back, with no checks and no dependence on one another.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployeekasir
    Private mEmployee_id As String
    ''' <summary>
    ''' Because the period is text, any string fits here, including empty ones; callers that need a
    ''' real month must parse and check it themselves.
    ''' </summary>
    Private mEmployeesalary_month As String
    Private mEmployeesalary_year As String
    Private mcomponent_id As String
    Private mcomponent_name As String
    ''' <summary>
    ''' The amount is a whole-number Integer capped at 2,147,483,647, and it reads 0 if never
    ''' assigned.
    ''' </summary>
    Private mEmployeesalary_amount As Integer

    Public Property employee_id() As String
        Get
            Return mEmployee_id
        End Get
        Set(ByVal Value As String)
            mEmployee_id = Value
        End Set
    End Property
    Public Property Employeesalary_month() As String
        Get
            Return mEmployeesalary_month
        End Get
        Set(ByVal Value As String)
            mEmployeesalary_month = Value
        End Set
    End Property
    Public Property Employeesalary_year() As String
        Get
            Return mEmployeesalary_year
        End Get
        Set(ByVal Value As String)
            mEmployeesalary_year = Value
        End Set
    End Property
    Public Property component_id() As String
        Get
            Return mcomponent_id
        End Get
        Set(ByVal Value As String)
            mcomponent_id = Value
        End Set
    End Property
    Public Property Employeesalary_amount() As Integer
        Get
            Return mEmployeesalary_amount
        End Get
        Set(ByVal Value As Integer)
            mEmployeesalary_amount = Value
        End Set
    End Property
    Public Property component_name() As String
        Get
            Return mcomponent_name
        End Get
        Set(ByVal value As String)
            mcomponent_name = value
        End Set
    End Property
End Class
End Namespace
