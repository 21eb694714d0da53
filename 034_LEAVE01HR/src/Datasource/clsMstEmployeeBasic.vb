' Holds one salary component row for an employee: the employee, the period as month and year, the
' component's id and display name, and the amount. Each property is a plain getter and setter over
' its own private field, so values pass through unchanged and no property reads or changes
' another.
Imports Microsoft.VisualBasic
Imports System

Namespace Datasource
Public Class clsMstEmployeeBasic
    Private mEmployee_id As String
    ''' <summary>
    ''' Month and year are kept as text, so "03" and "3" are two different values; nothing here
    ''' parses or range-checks them.
    ''' </summary>
    Private mEmployeesalary_month As String
    Private mEmployeesalary_year As String
    Private mcomponent_id As String
    Private mcomponent_name As String
    ''' <summary>
    ''' The amount is a whole-number Integer: fractions cannot be held, the ceiling is
    ''' Integer.MaxValue (2,147,483,647), and an unset amount reads 0.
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
